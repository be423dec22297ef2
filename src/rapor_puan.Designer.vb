<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapor_puan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_puan))
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.C_RAPORLAR = New System.Windows.Forms.ComboBox()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ALTAR2 = New eyaz.TbTarih()
        Me.ALTAR1 = New eyaz.TbTarih()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.C_DEPO = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.C_BELGETUR = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(629, 193)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 48)
        Me.Button1.TabIndex = 108
        Me.Button1.Text = "&Yazdır"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox3.Controls.Add(Me.C_RAPORLAR)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(-1, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(230, 177)
        Me.GroupBox3.TabIndex = 106
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rapor Türleri"
        '
        'C_RAPORLAR
        '
        Me.C_RAPORLAR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.C_RAPORLAR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_RAPORLAR.DropDownWidth = 214
        Me.C_RAPORLAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.C_RAPORLAR.ItemHeight = 15
        Me.C_RAPORLAR.Location = New System.Drawing.Point(8, 23)
        Me.C_RAPORLAR.MaxDropDownItems = 30
        Me.C_RAPORLAR.Name = "C_RAPORLAR"
        Me.C_RAPORLAR.Size = New System.Drawing.Size(214, 23)
        Me.C_RAPORLAR.TabIndex = 0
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
        Me.B_CIK.Location = New System.Drawing.Point(720, 193)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(72, 48)
        Me.B_CIK.TabIndex = 109
        Me.B_CIK.Text = "Ka&pat"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox2.Controls.Add(Me.ALTAR2)
        Me.GroupBox2.Controls.Add(Me.ALTAR1)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.C_DEPO)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.C_BELGETUR)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(227, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(579, 175)
        Me.GroupBox2.TabIndex = 107
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kriterler"
        '
        'ALTAR2
        '
        Me.ALTAR2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.ALTAR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ALTAR2.BackColor = System.Drawing.Color.White
        Me.ALTAR2.ForeColor = System.Drawing.Color.DimGray
        Me.ALTAR2.Location = New System.Drawing.Point(382, 21)
        Me.ALTAR2.Name = "ALTAR2"
        Me.ALTAR2.Size = New System.Drawing.Size(179, 24)
        Me.ALTAR2.TabIndex = 88
        '
        'ALTAR1
        '
        Me.ALTAR1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.ALTAR1.BackColor = System.Drawing.Color.White
        Me.ALTAR1.ForeColor = System.Drawing.Color.DimGray
        Me.ALTAR1.Location = New System.Drawing.Point(114, 21)
        Me.ALTAR1.Name = "ALTAR1"
        Me.ALTAR1.Size = New System.Drawing.Size(154, 24)
        Me.ALTAR1.TabIndex = 87
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(286, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 24)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "Bitiş Tarihi"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(6, 19)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 24)
        Me.Label13.TabIndex = 83
        Me.Label13.Text = "Başlanğıç Tarihi"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(761, 394)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(192, 34)
        Me.CheckBox1.TabIndex = 78
        Me.CheckBox1.Text = "Çıkış adetleri Giriş adetlerinden büyük olmasın"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(715, 398)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(38, 22)
        Me.TextBox1.TabIndex = 77
        '
        'C_DEPO
        '
        Me.C_DEPO.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.C_DEPO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_DEPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.C_DEPO.ItemHeight = 15
        Me.C_DEPO.Location = New System.Drawing.Point(114, 87)
        Me.C_DEPO.Name = "C_DEPO"
        Me.C_DEPO.Size = New System.Drawing.Size(447, 23)
        Me.C_DEPO.TabIndex = 69
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(8, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 24)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Depo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_BELGETUR
        '
        Me.C_BELGETUR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.C_BELGETUR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_BELGETUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.C_BELGETUR.ItemHeight = 15
        Me.C_BELGETUR.Location = New System.Drawing.Point(114, 57)
        Me.C_BELGETUR.Name = "C_BELGETUR"
        Me.C_BELGETUR.Size = New System.Drawing.Size(447, 23)
        Me.C_BELGETUR.TabIndex = 67
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 26)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Belge Türü"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rapor_puan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(804, 247)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.GroupBox2)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.MinimumSize = New System.Drawing.Size(820, 283)
        Me.Name = "rapor_puan"
        Me.Text = "Puan Raporları"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents C_RAPORLAR As System.Windows.Forms.ComboBox
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents C_DEPO As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents C_BELGETUR As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ALTAR2 As eyaz.TbTarih
    Friend WithEvents ALTAR1 As eyaz.TbTarih
End Class
