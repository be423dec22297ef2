<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class doviz_bil
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(doviz_bil))
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.FIYAT = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.S_ADI = New System.Windows.Forms.Label()
        Me.S_KODU = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KURTARIHI = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Button17
        '
        Me.Button17.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button17.Appearance.Options.UseFont = True
        Me.Button17.Appearance.Options.UseForeColor = True
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.Location = New System.Drawing.Point(180, 212)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(74, 24)
        Me.Button17.TabIndex = 73
        Me.Button17.Text = "Kapat"
        '
        'Button16
        '
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(92, 212)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(78, 24)
        Me.Button16.TabIndex = 72
        Me.Button16.Text = "Seç"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(92, 104)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(164, 21)
        Me.ComboBox4.TabIndex = 68
        '
        'FIYAT
        '
        Me.FIYAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FIYAT.Location = New System.Drawing.Point(92, 184)
        Me.FIYAT.MaxLength = 10
        Me.FIYAT.Name = "FIYAT"
        Me.FIYAT.Size = New System.Drawing.Size(162, 20)
        Me.FIYAT.TabIndex = 71
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(92, 158)
        Me.TextBox16.MaxLength = 10
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(124, 20)
        Me.TextBox16.TabIndex = 70
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(92, 132)
        Me.TextBox15.MaxLength = 10
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(162, 20)
        Me.TextBox15.TabIndex = 69
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(12, 184)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 20)
        Me.Label40.TabIndex = 64
        Me.Label40.Text = "TL Tutar"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(12, 160)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(78, 20)
        Me.Label39.TabIndex = 63
        Me.Label39.Text = "Döviz Kuru"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(12, 132)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(78, 20)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Döviz Tutarı"
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(12, 108)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(78, 20)
        Me.Label37.TabIndex = 61
        Me.Label37.Text = "Döviz Cinsi"
        '
        'S_ADI
        '
        Me.S_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_ADI.Location = New System.Drawing.Point(92, 29)
        Me.S_ADI.Name = "S_ADI"
        Me.S_ADI.Size = New System.Drawing.Size(164, 23)
        Me.S_ADI.TabIndex = 76
        '
        'S_KODU
        '
        Me.S_KODU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.S_KODU.Location = New System.Drawing.Point(92, 4)
        Me.S_KODU.Name = "S_KODU"
        Me.S_KODU.Size = New System.Drawing.Size(164, 23)
        Me.S_KODU.TabIndex = 75
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Stok kodu"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Stok adı"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "Tarih"
        '
        'KURTARIHI
        '
        Me.KURTARIHI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KURTARIHI.Location = New System.Drawing.Point(92, 56)
        Me.KURTARIHI.Name = "KURTARIHI"
        Me.KURTARIHI.Size = New System.Drawing.Size(88, 23)
        Me.KURTARIHI.TabIndex = 79
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(220, 156)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 24)
        Me.Button1.TabIndex = 80
        Me.Button1.Text = "..."
        '
        'doviz_bil
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(258, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.KURTARIHI)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.S_ADI)
        Me.Controls.Add(Me.S_KODU)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.FIYAT)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "doviz_bil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Döviz Bilgisi"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents FIYAT As System.Windows.Forms.TextBox
    Friend WithEvents S_ADI As System.Windows.Forms.Label
    Friend WithEvents S_KODU As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KURTARIHI As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
End Class
