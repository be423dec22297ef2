<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SIPARIS_AV
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SIPARIS_AV))
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.D_Combo = New System.Windows.Forms.ComboBox()
        Me.D_Label = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CHK_ILET = New System.Windows.Forms.CheckBox()
        Me.Cmb_ILET = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.B_GRUP6 = New DevExpress.XtraEditors.SimpleButton()
        Me.T_GRUP6 = New System.Windows.Forms.TextBox()
        Me.B_GRUP5 = New DevExpress.XtraEditors.SimpleButton()
        Me.T_GRUP5 = New System.Windows.Forms.TextBox()
        Me.CHK_BAGIMSIZ = New System.Windows.Forms.CheckBox()
        Me.SGruplar1 = New GALBEREX.SGruplar()
        Me.CHK_GRP = New System.Windows.Forms.CheckBox()
        Me.XDG2 = New eyaz.XGrid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XDG1 = New eyaz.XGrid()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(851, 5)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(104, 43)
        Me.Button6.TabIndex = 25
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Baş.Tar."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Bit.Tar."
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(95, 9)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 22)
        Me.TextBox1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(95, 33)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 22)
        Me.TextBox2.TabIndex = 2
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(890, 9)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 120)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "&Bul"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(703, 4)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 43)
        Me.Button1.TabIndex = 24
        Me.Button1.Text = "Verilen Sipariş Oluştur"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(143, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Sipariş Yeri"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(318, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(230, 21)
        Me.Label9.TabIndex = 83
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Location = New System.Drawing.Point(290, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 22)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "..."
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(219, 4)
        Me.TextBox14.MaxLength = 30
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(69, 20)
        Me.TextBox14.TabIndex = 22
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Appearance.Options.UseTextOptions = True
        Me.Button4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(873, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 49)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "Seçilenleri Listeye At"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Appearance.Options.UseTextOptions = True
        Me.Button5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(4, 4)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(133, 44)
        Me.Button5.TabIndex = 19
        Me.Button5.Text = "Seçileni Listeden Kaldır"
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(407, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(479, 21)
        Me.Label24.TabIndex = 90
        '
        'Button15
        '
        Me.Button15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.Location = New System.Drawing.Point(375, 9)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(24, 22)
        Me.Button15.TabIndex = 4
        Me.Button15.Text = "..."
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(279, 9)
        Me.TextBox6.MaxLength = 30
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(92, 20)
        Me.TextBox6.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(191, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 20)
        Me.Label25.TabIndex = 88
        Me.Label25.Text = "Stok Kodu"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(407, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(479, 21)
        Me.Label4.TabIndex = 94
        '
        'Button7
        '
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Location = New System.Drawing.Point(375, 33)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(24, 22)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "..."
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(279, 33)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(92, 20)
        Me.TextBox3.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(191, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "Cari Hesap"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 20)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "Satır Açıklama"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(95, 109)
        Me.TextBox4.MaxLength = 100
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(276, 20)
        Me.TextBox4.TabIndex = 12
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Appearance.Options.UseTextOptions = True
        Me.Button8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button8.Location = New System.Drawing.Point(873, 54)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(85, 49)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = " (+) Tümünü Seç"
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Appearance.Options.UseTextOptions = True
        Me.Button9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button9.Location = New System.Drawing.Point(873, 105)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(85, 49)
        Me.Button9.TabIndex = 17
        Me.Button9.Text = " (-) Tümünü Bırak"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(407, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(479, 21)
        Me.Label7.TabIndex = 110
        '
        'Button12
        '
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Location = New System.Drawing.Point(375, 81)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(24, 22)
        Me.Button12.TabIndex = 10
        Me.Button12.Text = "..."
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(279, 81)
        Me.TextBox5.MaxLength = 30
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(92, 20)
        Me.TextBox5.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(191, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 20)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Satıcı Firma"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(407, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(479, 21)
        Me.Label10.TabIndex = 108
        '
        'Button13
        '
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.Location = New System.Drawing.Point(375, 57)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(24, 22)
        Me.Button13.TabIndex = 8
        Me.Button13.Text = "..."
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(279, 57)
        Me.TextBox7.MaxLength = 30
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(92, 20)
        Me.TextBox7.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(191, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 20)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "Eser Sahibi"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(7, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "Sipariş Durumu"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(7, 85)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox1.TabIndex = 11
        '
        'D_Combo
        '
        Me.D_Combo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.D_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_Combo.Location = New System.Drawing.Point(451, 107)
        Me.D_Combo.Name = "D_Combo"
        Me.D_Combo.Size = New System.Drawing.Size(435, 21)
        Me.D_Combo.TabIndex = 162
        '
        'D_Label
        '
        Me.D_Label.Location = New System.Drawing.Point(407, 109)
        Me.D_Label.Name = "D_Label"
        Me.D_Label.Size = New System.Drawing.Size(44, 20)
        Me.D_Label.TabIndex = 161
        Me.D_Label.Text = "Depo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 588)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(961, 52)
        Me.Panel1.TabIndex = 163
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox3.Location = New System.Drawing.Point(219, 27)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(329, 21)
        Me.ComboBox3.TabIndex = 164
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(143, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 17)
        Me.Label15.TabIndex = 163
        Me.Label15.Text = "Depo"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = My.Resources.Resources.devam
        Me.SimpleButton1.Location = New System.Drawing.Point(553, 4)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(144, 43)
        Me.SimpleButton1.TabIndex = 84
        Me.SimpleButton1.Text = "Otomatik Sipariş Oluştur"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.CHK_ILET)
        Me.Panel2.Controls.Add(Me.Cmb_ILET)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.B_GRUP6)
        Me.Panel2.Controls.Add(Me.T_GRUP6)
        Me.Panel2.Controls.Add(Me.B_GRUP5)
        Me.Panel2.Controls.Add(Me.T_GRUP5)
        Me.Panel2.Controls.Add(Me.CHK_BAGIMSIZ)
        Me.Panel2.Controls.Add(Me.SGruplar1)
        Me.Panel2.Controls.Add(Me.CHK_GRP)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.D_Combo)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.D_Label)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.Button12)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.Button13)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(961, 243)
        Me.Panel2.TabIndex = 164
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(564, 211)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(91, 24)
        Me.CheckBox1.TabIndex = 215
        Me.CheckBox1.Text = "Sipariş Yeri"
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.Location = New System.Drawing.Point(659, 213)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(228, 21)
        Me.ComboBox2.TabIndex = 214
        '
        'CHK_ILET
        '
        Me.CHK_ILET.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CHK_ILET.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CHK_ILET.Location = New System.Drawing.Point(564, 187)
        Me.CHK_ILET.Name = "CHK_ILET"
        Me.CHK_ILET.Size = New System.Drawing.Size(91, 24)
        Me.CHK_ILET.TabIndex = 213
        Me.CHK_ILET.Text = "İletişim Türü"
        '
        'Cmb_ILET
        '
        Me.Cmb_ILET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_ILET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_ILET.Enabled = False
        Me.Cmb_ILET.Location = New System.Drawing.Point(659, 189)
        Me.Cmb_ILET.Name = "Cmb_ILET"
        Me.Cmb_ILET.Size = New System.Drawing.Size(228, 21)
        Me.Cmb_ILET.TabIndex = 212
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(574, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 20)
        Me.Label13.TabIndex = 211
        Me.Label13.Text = "Stok Grubu 6"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(574, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 20)
        Me.Label14.TabIndex = 210
        Me.Label14.Text = "Stok Grubu 5"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_GRUP6
        '
        Me.B_GRUP6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_GRUP6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_GRUP6.Appearance.Options.UseForeColor = True
        Me.B_GRUP6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_GRUP6.Location = New System.Drawing.Point(890, 163)
        Me.B_GRUP6.LookAndFeel.SkinName = "Lilian"
        Me.B_GRUP6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_GRUP6.Name = "B_GRUP6"
        Me.B_GRUP6.Size = New System.Drawing.Size(26, 23)
        Me.B_GRUP6.TabIndex = 209
        Me.B_GRUP6.Text = "..."
        '
        'T_GRUP6
        '
        Me.T_GRUP6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_GRUP6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_GRUP6.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.T_GRUP6.Location = New System.Drawing.Point(659, 164)
        Me.T_GRUP6.MaxLength = 30
        Me.T_GRUP6.Name = "T_GRUP6"
        Me.T_GRUP6.ReadOnly = True
        Me.T_GRUP6.Size = New System.Drawing.Size(228, 22)
        Me.T_GRUP6.TabIndex = 208
        '
        'B_GRUP5
        '
        Me.B_GRUP5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_GRUP5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_GRUP5.Appearance.Options.UseForeColor = True
        Me.B_GRUP5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_GRUP5.Location = New System.Drawing.Point(890, 138)
        Me.B_GRUP5.LookAndFeel.SkinName = "Lilian"
        Me.B_GRUP5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_GRUP5.Name = "B_GRUP5"
        Me.B_GRUP5.Size = New System.Drawing.Size(26, 23)
        Me.B_GRUP5.TabIndex = 207
        Me.B_GRUP5.Text = "..."
        '
        'T_GRUP5
        '
        Me.T_GRUP5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_GRUP5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_GRUP5.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.T_GRUP5.Location = New System.Drawing.Point(659, 139)
        Me.T_GRUP5.MaxLength = 30
        Me.T_GRUP5.Name = "T_GRUP5"
        Me.T_GRUP5.ReadOnly = True
        Me.T_GRUP5.Size = New System.Drawing.Size(228, 22)
        Me.T_GRUP5.TabIndex = 206
        '
        'CHK_BAGIMSIZ
        '
        Me.CHK_BAGIMSIZ.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CHK_BAGIMSIZ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CHK_BAGIMSIZ.Location = New System.Drawing.Point(378, 170)
        Me.CHK_BAGIMSIZ.Name = "CHK_BAGIMSIZ"
        Me.CHK_BAGIMSIZ.Size = New System.Drawing.Size(169, 24)
        Me.CHK_BAGIMSIZ.TabIndex = 205
        Me.CHK_BAGIMSIZ.Text = "Grupları Bağımsız Çalıştır"
        '
        'SGruplar1
        '
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.Enabled = False
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(1, 140)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(374, 100)
        Me.SGruplar1.TabIndex = 204
        '
        'CHK_GRP
        '
        Me.CHK_GRP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CHK_GRP.Location = New System.Drawing.Point(378, 140)
        Me.CHK_GRP.Name = "CHK_GRP"
        Me.CHK_GRP.Size = New System.Drawing.Size(139, 24)
        Me.CHK_GRP.TabIndex = 203
        Me.CHK_GRP.Text = "Gruplu"
        '
        'XDG2
        '
        Me.XDG2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XDG2.BackColor = System.Drawing.Color.White
        Me.XDG2.DataSource = Nothing
        Me.XDG2.Location = New System.Drawing.Point(1, 3)
        Me.XDG2.Name = "XDG2"
        Me.XDG2.RowCount = 0
        Me.XDG2.Size = New System.Drawing.Size(957, 162)
        Me.XDG2.TabIndex = 190
        Me.XDG2.X_RowCount = 0
        Me.XDG2.X_Secili_Satir = 0
        Me.XDG2.X_Secili_Sutun = ""
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Silver
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 243)
        Me.Splitter1.MinExtra = 1
        Me.Splitter1.MinSize = 1
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(961, 10)
        Me.Splitter1.TabIndex = 169
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.XDG1)
        Me.Panel3.Controls.Add(Me.Button4)
        Me.Panel3.Controls.Add(Me.Button9)
        Me.Panel3.Controls.Add(Me.Button8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 253)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(961, 158)
        Me.Panel3.TabIndex = 170
        '
        'XDG1
        '
        Me.XDG1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XDG1.BackColor = System.Drawing.Color.White
        Me.XDG1.DataSource = Nothing
        Me.XDG1.Location = New System.Drawing.Point(1, -1)
        Me.XDG1.Name = "XDG1"
        Me.XDG1.RowCount = 0
        Me.XDG1.Size = New System.Drawing.Size(866, 159)
        Me.XDG1.TabIndex = 191
        Me.XDG1.X_RowCount = 0
        Me.XDG1.X_Secili_Satir = 0
        Me.XDG1.X_Secili_Sutun = ""
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Silver
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 411)
        Me.Splitter2.MinExtra = 1
        Me.Splitter2.MinSize = 1
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(961, 10)
        Me.Splitter2.TabIndex = 171
        Me.Splitter2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.XDG2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 421)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(961, 167)
        Me.Panel4.TabIndex = 173
        '
        'SIPARIS_AV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(961, 640)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "SIPARIS_AV"
        Me.Text = "Alınan Siparişlerden Verilen Sipariş Oluşturma"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
End Class
