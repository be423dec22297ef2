<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AFATFiy_Duz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AFATFiy_Duz))
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TNsayi14 = New eyaz.TNsayi()
        Me.TNsayi13 = New eyaz.TNsayi()
        Me.TNsayi12 = New eyaz.TNsayi()
        Me.TNsayi11 = New eyaz.TNsayi()
        Me.TNsayi10 = New eyaz.TNsayi()
        Me.TNsayi9 = New eyaz.TNsayi()
        Me.TNsayi8 = New eyaz.TNsayi()
        Me.TNsayi7 = New eyaz.TNsayi()
        Me.TNsayi6 = New eyaz.TNsayi()
        Me.TNsayi5 = New eyaz.TNsayi()
        Me.TNsayi4 = New eyaz.TNsayi()
        Me.TNsayi3 = New eyaz.TNsayi()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DG3 = New eyaz.XGrid()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(573, 4)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(84, 42)
        Me.Button6.TabIndex = 13
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(14, 5)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(84, 42)
        Me.B_KAYIT.TabIndex = 15
        Me.B_KAYIT.Text = "&Kaydet"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(671, 72)
        Me.Panel1.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(94, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(572, 22)
        Me.Label12.TabIndex = 86
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(94, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(572, 22)
        Me.Label11.TabIndex = 85
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 20)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Stok Adı"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(11, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 20)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "Stok Kodu"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.B_KAYIT)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 567)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(671, 51)
        Me.Panel3.TabIndex = 18
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.DG3)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.RadioButton3)
        Me.Panel2.Controls.Add(Me.RadioButton2)
        Me.Panel2.Controls.Add(Me.RadioButton1)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.TNsayi14)
        Me.Panel2.Controls.Add(Me.TNsayi13)
        Me.Panel2.Controls.Add(Me.TNsayi12)
        Me.Panel2.Controls.Add(Me.TNsayi11)
        Me.Panel2.Controls.Add(Me.TNsayi10)
        Me.Panel2.Controls.Add(Me.TNsayi9)
        Me.Panel2.Controls.Add(Me.TNsayi8)
        Me.Panel2.Controls.Add(Me.TNsayi7)
        Me.Panel2.Controls.Add(Me.TNsayi6)
        Me.Panel2.Controls.Add(Me.TNsayi5)
        Me.Panel2.Controls.Add(Me.TNsayi4)
        Me.Panel2.Controls.Add(Me.TNsayi3)
        Me.Panel2.Controls.Add(Me.TNsayi2)
        Me.Panel2.Controls.Add(Me.TNsayi1)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 72)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(671, 495)
        Me.Panel2.TabIndex = 19
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(214, 215)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(102, 21)
        Me.ComboBox2.TabIndex = 104
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(106, 215)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(102, 21)
        Me.ComboBox1.TabIndex = 103
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(-1, 213)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(104, 22)
        Me.Label26.TabIndex = 101
        Me.Label26.Text = "Kuruş Hassasiyeti"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(488, 183)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(169, 22)
        Me.Label25.TabIndex = 100
        Me.Label25.Text = "0"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(488, 159)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(169, 22)
        Me.Label24.TabIndex = 99
        Me.Label24.Text = "0"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(488, 135)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(169, 22)
        Me.Label23.TabIndex = 98
        Me.Label23.Text = "0"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(488, 111)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(169, 22)
        Me.Label22.TabIndex = 97
        Me.Label22.Text = "0"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(353, 183)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(82, 22)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "Üretim Mal."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(353, 157)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(82, 22)
        Me.Label20.TabIndex = 95
        Me.Label20.Text = "Yür.Ağ.Ort."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(353, 135)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 22)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "LİFO"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(353, 111)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(82, 22)
        Me.Label18.TabIndex = 93
        Me.Label18.Text = "FİFO"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(356, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(301, 22)
        Me.Label17.TabIndex = 92
        Me.Label17.Text = "Stok Kartı Maliyet Bilgileri"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(488, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(169, 22)
        Me.Label15.TabIndex = 91
        Me.Label15.Text = "0"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(488, 28)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(169, 22)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "0"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(488, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(169, 22)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "0"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(356, 51)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(121, 17)
        Me.RadioButton3.TabIndex = 88
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Fatura Alış Net Fiyatı"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(356, 31)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(117, 17)
        Me.RadioButton2.TabIndex = 87
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Stok Kartı Alış Fiyatı"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(356, 11)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(101, 17)
        Me.RadioButton1.TabIndex = 86
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Fatura Alış Fiyatı"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(214, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 22)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "(%) Kar"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(106, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(102, 22)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "Fiyatı"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TNsayi14
        '
        Me.TNsayi14.BackColor = System.Drawing.Color.White
        Me.TNsayi14.Location = New System.Drawing.Point(214, 187)
        Me.TNsayi14.Name = "TNsayi14"
        Me.TNsayi14.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi14.TabIndex = 83
        '
        'TNsayi13
        '
        Me.TNsayi13.BackColor = System.Drawing.Color.White
        Me.TNsayi13.Location = New System.Drawing.Point(214, 161)
        Me.TNsayi13.Name = "TNsayi13"
        Me.TNsayi13.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi13.TabIndex = 82
        '
        'TNsayi12
        '
        Me.TNsayi12.BackColor = System.Drawing.Color.White
        Me.TNsayi12.Location = New System.Drawing.Point(214, 135)
        Me.TNsayi12.Name = "TNsayi12"
        Me.TNsayi12.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi12.TabIndex = 81
        '
        'TNsayi11
        '
        Me.TNsayi11.BackColor = System.Drawing.Color.White
        Me.TNsayi11.Location = New System.Drawing.Point(214, 109)
        Me.TNsayi11.Name = "TNsayi11"
        Me.TNsayi11.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi11.TabIndex = 80
        '
        'TNsayi10
        '
        Me.TNsayi10.BackColor = System.Drawing.Color.White
        Me.TNsayi10.Location = New System.Drawing.Point(214, 82)
        Me.TNsayi10.Name = "TNsayi10"
        Me.TNsayi10.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi10.TabIndex = 79
        '
        'TNsayi9
        '
        Me.TNsayi9.BackColor = System.Drawing.Color.White
        Me.TNsayi9.Location = New System.Drawing.Point(214, 55)
        Me.TNsayi9.Name = "TNsayi9"
        Me.TNsayi9.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi9.TabIndex = 78
        '
        'TNsayi8
        '
        Me.TNsayi8.BackColor = System.Drawing.Color.White
        Me.TNsayi8.Location = New System.Drawing.Point(214, 28)
        Me.TNsayi8.Name = "TNsayi8"
        Me.TNsayi8.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi8.TabIndex = 77
        '
        'TNsayi7
        '
        Me.TNsayi7.BackColor = System.Drawing.Color.White
        Me.TNsayi7.Location = New System.Drawing.Point(106, 187)
        Me.TNsayi7.Name = "TNsayi7"
        Me.TNsayi7.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi7.TabIndex = 76
        '
        'TNsayi6
        '
        Me.TNsayi6.BackColor = System.Drawing.Color.White
        Me.TNsayi6.Location = New System.Drawing.Point(106, 161)
        Me.TNsayi6.Name = "TNsayi6"
        Me.TNsayi6.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi6.TabIndex = 75
        '
        'TNsayi5
        '
        Me.TNsayi5.BackColor = System.Drawing.Color.White
        Me.TNsayi5.Location = New System.Drawing.Point(106, 135)
        Me.TNsayi5.Name = "TNsayi5"
        Me.TNsayi5.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi5.TabIndex = 74
        '
        'TNsayi4
        '
        Me.TNsayi4.BackColor = System.Drawing.Color.White
        Me.TNsayi4.Location = New System.Drawing.Point(106, 109)
        Me.TNsayi4.Name = "TNsayi4"
        Me.TNsayi4.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi4.TabIndex = 73
        '
        'TNsayi3
        '
        Me.TNsayi3.BackColor = System.Drawing.Color.White
        Me.TNsayi3.Location = New System.Drawing.Point(106, 82)
        Me.TNsayi3.Name = "TNsayi3"
        Me.TNsayi3.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi3.TabIndex = 72
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.Location = New System.Drawing.Point(106, 55)
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi2.TabIndex = 71
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Location = New System.Drawing.Point(106, 28)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(102, 24)
        Me.TNsayi1.TabIndex = 102
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(21, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 22)
        Me.Label8.TabIndex = 69
        Me.Label8.Text = "Özel Fiyat (6)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(21, 159)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 22)
        Me.Label7.TabIndex = 68
        Me.Label7.Text = "Özel Fiyat (5)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(21, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 22)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Özel Fiyat (4)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(21, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 22)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "Özel Fiyat (3)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(21, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 22)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Özel Fiyat (2)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(21, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 22)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Özel Fiyat (1)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(21, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 22)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "Satış Fiyatı"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DG3
        '
        Me.DG3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.DataSource = Nothing
        Me.DG3.Location = New System.Drawing.Point(12, 243)
        Me.DG3.Margin = New System.Windows.Forms.Padding(4)
        Me.DG3.Name = "DG3"
        Me.DG3.RowCount = 0
        Me.DG3.Size = New System.Drawing.Size(645, 244)
        Me.DG3.TabIndex = 105
        Me.DG3.X_RowCount = 0
        Me.DG3.X_Secili_Satir = 0
        Me.DG3.X_Secili_Sutun = ""
        '
        'AFATFiy_Duz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(671, 618)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AFATFiy_Duz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fiyat Güncelleme"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TNsayi14 As eyaz.TNsayi
    Friend WithEvents TNsayi13 As eyaz.TNsayi
    Friend WithEvents TNsayi12 As eyaz.TNsayi
    Friend WithEvents TNsayi11 As eyaz.TNsayi
    Friend WithEvents TNsayi10 As eyaz.TNsayi
    Friend WithEvents TNsayi9 As eyaz.TNsayi
    Friend WithEvents TNsayi8 As eyaz.TNsayi
    Friend WithEvents TNsayi7 As eyaz.TNsayi
    Friend WithEvents TNsayi6 As eyaz.TNsayi
    Friend WithEvents TNsayi5 As eyaz.TNsayi
    Friend WithEvents TNsayi4 As eyaz.TNsayi
    Friend WithEvents TNsayi3 As eyaz.TNsayi
    Friend WithEvents TNsayi2 As eyaz.TNsayi
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DG3 As eyaz.XGrid
End Class
