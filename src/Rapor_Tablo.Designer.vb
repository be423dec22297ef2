<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rapor_Tablo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rapor_Tablo))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(916, 19)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.B_CIK)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 517)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(916, 56)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.XGrid1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(916, 498)
        Me.Panel3.TabIndex = 3
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(914, 496)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = -2147483648
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(839, 3)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(72, 48)
        Me.B_CIK.TabIndex = 12
        Me.B_CIK.Text = "Ka&pat"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(3, 3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(158, 18)
        Me.Label9.TabIndex = 82
        Me.Label9.Text = "Stok Kodu"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(173, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 18)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Miktar"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox1.ItemHeight = 15
        Me.ComboBox1.Location = New System.Drawing.Point(6, 24)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(164, 23)
        Me.ComboBox1.TabIndex = 84
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox2.ItemHeight = 15
        Me.ComboBox2.Location = New System.Drawing.Point(176, 24)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(164, 23)
        Me.ComboBox2.TabIndex = 85
        '
        'Button16
        '
        Me.Button16.Appearance.Options.UseTextOptions = True
        Me.Button16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button16.Location = New System.Drawing.Point(346, 3)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(79, 48)
        Me.Button16.TabIndex = 86
        Me.Button16.Text = "Seçilenleri Kopyala"
        '
        'Rapor_Tablo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(916, 573)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Rapor_Tablo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rapor Tablo Görünümü"
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Public WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Label1 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
End Class
