Partial Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DEPO_TRANS))
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CbM_GSube = New eyaz.CbMs()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.CbM_CSube = New eyaz.CbMs()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.E_IDNO = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.STOK = New GALBEREX.HL_LISTE()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.G_SubeDegis = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.C_SubeDegis = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.HL_AlacakDegis = New GALBEREX.HL_LISTE()
        Me.HL_BorcDegis = New GALBEREX.HL_LISTE()
        Me.G_DepoDegis = New System.Windows.Forms.ComboBox()
        Me.C_DepoDegis = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.GRP_DOku = New System.Windows.Forms.GroupBox()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.F_GUNCEL = New System.Windows.Forms.GroupBox()
        Me.F_FDEGER = New eyaz.TNsayi()
        Me.F_GUNCELLE = New DevExpress.XtraEditors.SimpleButton()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.F_FKOSUL = New System.Windows.Forms.ComboBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.F_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.F_FADI = New System.Windows.Forms.ComboBox()
        Me.F_FIYAT = New System.Windows.Forms.Label()
        Me.S_GRP_GUN = New System.Windows.Forms.GroupBox()
        Me.B_grup6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup_Kapat = New DevExpress.XtraEditors.SimpleButton()
        Me.C_grup6 = New System.Windows.Forms.ComboBox()
        Me.C_grup5 = New System.Windows.Forms.ComboBox()
        Me.L_GRP6 = New System.Windows.Forms.Label()
        Me.L_GRP5 = New System.Windows.Forms.Label()
        Me.XDG2 = New eyaz.XGrid()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CB_IS_GSUBE = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CB_IS_CSUBE = New System.Windows.Forms.ComboBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.B_DEKONT = New DevExpress.XtraEditors.SimpleButton()
        Me.HL_CarAlac = New GALBEREX.HL_LISTE()
        Me.HL_CarBorc = New GALBEREX.HL_LISTE()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GDEPO = New System.Windows.Forms.ComboBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CDEPO = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GRP_DOku.SuspendLayout()
        Me.F_GUNCEL.SuspendLayout()
        Me.S_GRP_GUN.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.CausesValidation = False
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 585)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1000, 585)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DGV1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 161)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(994, 368)
        Me.Panel3.TabIndex = 103
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(994, 368)
        Me.DGV1.TabIndex = 0
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CbM_GSube)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.CbM_CSube)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.E_IDNO)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.STOK)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.TextBox15)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.TextBox16)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 144)
        Me.Panel2.TabIndex = 101
        '
        'CbM_GSube
        '
        Me.CbM_GSube.AllowDrop = True
        Me.CbM_GSube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_GSube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_GSube.BackColor = System.Drawing.Color.White
        Me.CbM_GSube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_GSube.Location = New System.Drawing.Point(645, 90)
        Me.CbM_GSube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_GSube.Name = "CbM_GSube"
        Me.CbM_GSube.Size = New System.Drawing.Size(279, 25)
        Me.CbM_GSube.TabIndex = 195
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label38.Location = New System.Drawing.Point(567, 93)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(78, 20)
        Me.Label38.TabIndex = 194
        Me.Label38.Text = "Gir. Şubesi"
        '
        'CbM_CSube
        '
        Me.CbM_CSube.AllowDrop = True
        Me.CbM_CSube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_CSube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_CSube.BackColor = System.Drawing.Color.White
        Me.CbM_CSube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_CSube.Location = New System.Drawing.Point(645, 64)
        Me.CbM_CSube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_CSube.Name = "CbM_CSube"
        Me.CbM_CSube.Size = New System.Drawing.Size(279, 25)
        Me.CbM_CSube.TabIndex = 193
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label37.Location = New System.Drawing.Point(567, 67)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(78, 20)
        Me.Label37.TabIndex = 192
        Me.Label37.Text = "Çık. Şubesi"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(399, 41)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 20)
        Me.Label35.TabIndex = 99
        Me.Label35.Text = "Evrak Id No"
        '
        'E_IDNO
        '
        Me.E_IDNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.E_IDNO.Location = New System.Drawing.Point(471, 40)
        Me.E_IDNO.MaxLength = 10
        Me.E_IDNO.Name = "E_IDNO"
        Me.E_IDNO.Size = New System.Drawing.Size(90, 21)
        Me.E_IDNO.TabIndex = 98
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(13, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Baş.Tar."
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(96, 38)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(128, 22)
        Me.TextBox2.TabIndex = 2
        '
        'STOK
        '
        Me.STOK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.STOK.BackColor = System.Drawing.Color.White
        Me.STOK.ForeColor = System.Drawing.Color.DimGray
        Me.STOK.Location = New System.Drawing.Point(20, 115)
        Me.STOK.Name = "STOK"
        Me.STOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.STOK.Size = New System.Drawing.Size(906, 24)
        Me.STOK.TabIndex = 97
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(231, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(303, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(258, 22)
        Me.Label4.TabIndex = 96
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(930, 12)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 123)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Bul"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(231, 92)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 20)
        Me.Label24.TabIndex = 95
        Me.Label24.Text = "Depo Adı"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(303, 41)
        Me.TextBox4.MaxLength = 10
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(90, 21)
        Me.TextBox4.TabIndex = 3
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(96, 89)
        Me.TextBox15.MaxLength = 10
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(101, 21)
        Me.TextBox15.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(96, 13)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(128, 22)
        Me.TextBox1.TabIndex = 1
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(15, 90)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(80, 20)
        Me.Label25.TabIndex = 94
        Me.Label25.Text = "Giriş Deposu"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(198, 89)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 22)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "..."
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(303, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(621, 23)
        Me.ComboBox1.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(303, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(258, 22)
        Me.Label26.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(231, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Belge Türü"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(231, 66)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 20)
        Me.Label27.TabIndex = 90
        Me.Label27.Text = "Depo Adı"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(567, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Belge No"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(96, 65)
        Me.TextBox16.MaxLength = 10
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(101, 21)
        Me.TextBox16.TabIndex = 5
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(645, 40)
        Me.TextBox11.MaxLength = 10
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(279, 21)
        Me.TextBox11.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(15, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(80, 20)
        Me.Label28.TabIndex = 89
        Me.Label28.Text = "Çıkış Deposu"
        '
        'Button9
        '
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Location = New System.Drawing.Point(198, 64)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(28, 22)
        Me.Button9.TabIndex = 6
        Me.Button9.Text = "..."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 529)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 53)
        Me.Panel1.TabIndex = 100
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImageOptions.Image = My.Resources.Resources.pda
        Me.SimpleButton2.Location = New System.Drawing.Point(200, 3)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(146, 46)
        Me.SimpleButton2.TabIndex = 100
        Me.SimpleButton2.Text = "PDA Mal Kabul Fişi"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(889, 2)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(103, 46)
        Me.Button6.TabIndex = 13
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Location = New System.Drawing.Point(735, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 20)
        Me.Label21.TabIndex = 99
        Me.Label21.Text = "0"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(663, 19)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(68, 20)
        Me.Label20.TabIndex = 98
        Me.Label20.Text = "Tutar"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(4, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 46)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "&Ekle"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(375, 3)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 46)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "Sil"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.ImageOptions.Image = CType(resources.GetObject("Button4.ImageOptions.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(102, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 46)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "&Düzelt"
        '
        'TabPage2
        '
        Me.TabPage2.AllowDrop = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.CausesValidation = False
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1000, 585)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 585)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.BIRIMLER)
        Me.Panel6.Controls.Add(Me.GRP_DOku)
        Me.Panel6.Controls.Add(Me.F_GUNCEL)
        Me.Panel6.Controls.Add(Me.S_GRP_GUN)
        Me.Panel6.Controls.Add(Me.XDG2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 221)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(994, 304)
        Me.Panel6.TabIndex = 178
        '
        'Panel7
        '
        Me.Panel7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel7.Controls.Add(Me.SimpleButton8)
        Me.Panel7.Controls.Add(Me.SimpleButton7)
        Me.Panel7.Controls.Add(Me.G_SubeDegis)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Controls.Add(Me.C_SubeDegis)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.HL_AlacakDegis)
        Me.Panel7.Controls.Add(Me.HL_BorcDegis)
        Me.Panel7.Controls.Add(Me.G_DepoDegis)
        Me.Panel7.Controls.Add(Me.C_DepoDegis)
        Me.Panel7.Controls.Add(Me.Label12)
        Me.Panel7.Controls.Add(Me.Label13)
        Me.Panel7.Location = New System.Drawing.Point(231, 57)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(710, 202)
        Me.Panel7.TabIndex = 190
        Me.Panel7.Visible = False
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseFont = True
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.ImageOptions.Image = CType(resources.GetObject("SimpleButton8.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton8.Location = New System.Drawing.Point(562, 143)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(135, 44)
        Me.SimpleButton8.TabIndex = 174
        Me.SimpleButton8.Text = "Ka&pat"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.ImageOptions.Image = CType(resources.GetObject("SimpleButton7.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton7.Location = New System.Drawing.Point(95, 143)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(135, 44)
        Me.SimpleButton7.TabIndex = 206
        Me.SimpleButton7.Text = "Kaydet"
        '
        'G_SubeDegis
        '
        Me.G_SubeDegis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G_SubeDegis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.G_SubeDegis.Location = New System.Drawing.Point(504, 40)
        Me.G_SubeDegis.Name = "G_SubeDegis"
        Me.G_SubeDegis.Size = New System.Drawing.Size(193, 23)
        Me.G_SubeDegis.TabIndex = 205
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label6.Location = New System.Drawing.Point(422, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 20)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "Giriş Şubesi"
        '
        'C_SubeDegis
        '
        Me.C_SubeDegis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C_SubeDegis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_SubeDegis.Location = New System.Drawing.Point(504, 16)
        Me.C_SubeDegis.Name = "C_SubeDegis"
        Me.C_SubeDegis.Size = New System.Drawing.Size(193, 23)
        Me.C_SubeDegis.TabIndex = 203
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label9.Location = New System.Drawing.Point(422, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 20)
        Me.Label9.TabIndex = 202
        Me.Label9.Text = "Çıkış Şubesi"
        '
        'HL_AlacakDegis
        '
        Me.HL_AlacakDegis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_AlacakDegis.BackColor = System.Drawing.Color.White
        Me.HL_AlacakDegis.ForeColor = System.Drawing.Color.DimGray
        Me.HL_AlacakDegis.Location = New System.Drawing.Point(17, 109)
        Me.HL_AlacakDegis.Name = "HL_AlacakDegis"
        Me.HL_AlacakDegis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_AlacakDegis.Size = New System.Drawing.Size(680, 24)
        Me.HL_AlacakDegis.TabIndex = 201
        '
        'HL_BorcDegis
        '
        Me.HL_BorcDegis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_BorcDegis.BackColor = System.Drawing.Color.White
        Me.HL_BorcDegis.ForeColor = System.Drawing.Color.DimGray
        Me.HL_BorcDegis.Location = New System.Drawing.Point(17, 86)
        Me.HL_BorcDegis.Name = "HL_BorcDegis"
        Me.HL_BorcDegis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_BorcDegis.Size = New System.Drawing.Size(680, 24)
        Me.HL_BorcDegis.TabIndex = 200
        '
        'G_DepoDegis
        '
        Me.G_DepoDegis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.G_DepoDegis.Location = New System.Drawing.Point(95, 40)
        Me.G_DepoDegis.Name = "G_DepoDegis"
        Me.G_DepoDegis.Size = New System.Drawing.Size(313, 23)
        Me.G_DepoDegis.TabIndex = 197
        '
        'C_DepoDegis
        '
        Me.C_DepoDegis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_DepoDegis.Location = New System.Drawing.Point(95, 15)
        Me.C_DepoDegis.Name = "C_DepoDegis"
        Me.C_DepoDegis.Size = New System.Drawing.Size(313, 23)
        Me.C_DepoDegis.TabIndex = 196
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 20)
        Me.Label12.TabIndex = 199
        Me.Label12.Text = "Giriş Deposu"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 20)
        Me.Label13.TabIndex = 198
        Me.Label13.Text = "Çıkış Deposu"
        '
        'BIRIMLER
        '
        Me.BIRIMLER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.BIRIMLER.Location = New System.Drawing.Point(-12, 3)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(90, 23)
        Me.BIRIMLER.TabIndex = 179
        '
        'GRP_DOku
        '
        Me.GRP_DOku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton5)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton6)
        Me.GRP_DOku.Controls.Add(Me.RadioButton4)
        Me.GRP_DOku.Controls.Add(Me.RadioButton5)
        Me.GRP_DOku.Controls.Add(Me.RadioButton6)
        Me.GRP_DOku.Controls.Add(Me.Label41)
        Me.GRP_DOku.Location = New System.Drawing.Point(57, 213)
        Me.GRP_DOku.Name = "GRP_DOku"
        Me.GRP_DOku.Size = New System.Drawing.Size(195, 106)
        Me.GRP_DOku.TabIndex = 189
        Me.GRP_DOku.TabStop = False
        Me.GRP_DOku.Text = "Dosyadan Oku"
        Me.GRP_DOku.Visible = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Location = New System.Drawing.Point(122, 68)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton5.TabIndex = 193
        Me.SimpleButton5.Text = "Vazgeç"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Location = New System.Drawing.Point(6, 68)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton6.TabIndex = 192
        Me.SimpleButton6.Text = "Dosya Ara"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(130, 43)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(56, 19)
        Me.RadioButton4.TabIndex = 179
        Me.RadioButton4.Text = "Virgül"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(76, 43)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(46, 19)
        Me.RadioButton5.TabIndex = 178
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Tab"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 43)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton6.TabIndex = 177
        Me.RadioButton6.Text = "Boşluk"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(11, 23)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(162, 20)
        Me.Label41.TabIndex = 176
        Me.Label41.Text = "Ayraç"
        '
        'F_GUNCEL
        '
        Me.F_GUNCEL.Controls.Add(Me.F_FDEGER)
        Me.F_GUNCEL.Controls.Add(Me.F_GUNCELLE)
        Me.F_GUNCEL.Controls.Add(Me.Label77)
        Me.F_GUNCEL.Controls.Add(Me.F_FKOSUL)
        Me.F_GUNCEL.Controls.Add(Me.Label78)
        Me.F_GUNCEL.Controls.Add(Me.F_KAPAT)
        Me.F_GUNCEL.Controls.Add(Me.F_FADI)
        Me.F_GUNCEL.Controls.Add(Me.F_FIYAT)
        Me.F_GUNCEL.Location = New System.Drawing.Point(412, 63)
        Me.F_GUNCEL.Name = "F_GUNCEL"
        Me.F_GUNCEL.Size = New System.Drawing.Size(380, 143)
        Me.F_GUNCEL.TabIndex = 188
        Me.F_GUNCEL.TabStop = False
        Me.F_GUNCEL.Text = "Stok Fiyat Güncelleme"
        Me.F_GUNCEL.Visible = False
        '
        'F_FDEGER
        '
        Me.F_FDEGER.BackColor = System.Drawing.Color.White
        Me.F_FDEGER.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.F_FDEGER.Location = New System.Drawing.Point(138, 96)
        Me.F_FDEGER.Name = "F_FDEGER"
        Me.F_FDEGER.Size = New System.Drawing.Size(65, 24)
        Me.F_FDEGER.TabIndex = 145
        '
        'F_GUNCELLE
        '
        Me.F_GUNCELLE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.F_GUNCELLE.Appearance.Options.UseForeColor = True
        Me.F_GUNCELLE.Location = New System.Drawing.Point(209, 93)
        Me.F_GUNCELLE.LookAndFeel.SkinName = "Lilian"
        Me.F_GUNCELLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.F_GUNCELLE.Name = "F_GUNCELLE"
        Me.F_GUNCELLE.Size = New System.Drawing.Size(78, 32)
        Me.F_GUNCELLE.TabIndex = 144
        Me.F_GUNCELLE.Text = "Güncelle"
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(8, 97)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(124, 17)
        Me.Label77.TabIndex = 64
        Me.Label77.Text = "Güncelleme Değeri"
        '
        'F_FKOSUL
        '
        Me.F_FKOSUL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.F_FKOSUL.Location = New System.Drawing.Point(138, 62)
        Me.F_FKOSUL.Name = "F_FKOSUL"
        Me.F_FKOSUL.Size = New System.Drawing.Size(236, 23)
        Me.F_FKOSUL.TabIndex = 63
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(8, 64)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(124, 17)
        Me.Label78.TabIndex = 62
        Me.Label78.Text = "Güncelleme Koşulu"
        '
        'F_KAPAT
        '
        Me.F_KAPAT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.F_KAPAT.Appearance.Options.UseForeColor = True
        Me.F_KAPAT.ImageOptions.Image = CType(resources.GetObject("F_KAPAT.ImageOptions.Image"), System.Drawing.Image)
        Me.F_KAPAT.Location = New System.Drawing.Point(293, 93)
        Me.F_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.F_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.F_KAPAT.Name = "F_KAPAT"
        Me.F_KAPAT.Size = New System.Drawing.Size(81, 32)
        Me.F_KAPAT.TabIndex = 61
        Me.F_KAPAT.Tag = "0"
        Me.F_KAPAT.Text = "&Kapat"
        '
        'F_FADI
        '
        Me.F_FADI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.F_FADI.Location = New System.Drawing.Point(138, 30)
        Me.F_FADI.Name = "F_FADI"
        Me.F_FADI.Size = New System.Drawing.Size(236, 23)
        Me.F_FADI.TabIndex = 59
        '
        'F_FIYAT
        '
        Me.F_FIYAT.Location = New System.Drawing.Point(8, 33)
        Me.F_FIYAT.Name = "F_FIYAT"
        Me.F_FIYAT.Size = New System.Drawing.Size(124, 17)
        Me.F_FIYAT.TabIndex = 57
        Me.F_FIYAT.Text = "Güncellenecek Fiyat"
        '
        'S_GRP_GUN
        '
        Me.S_GRP_GUN.Controls.Add(Me.B_grup6)
        Me.S_GRP_GUN.Controls.Add(Me.B_grup5)
        Me.S_GRP_GUN.Controls.Add(Me.B_grup_Kapat)
        Me.S_GRP_GUN.Controls.Add(Me.C_grup6)
        Me.S_GRP_GUN.Controls.Add(Me.C_grup5)
        Me.S_GRP_GUN.Controls.Add(Me.L_GRP6)
        Me.S_GRP_GUN.Controls.Add(Me.L_GRP5)
        Me.S_GRP_GUN.Location = New System.Drawing.Point(7, 66)
        Me.S_GRP_GUN.Name = "S_GRP_GUN"
        Me.S_GRP_GUN.Size = New System.Drawing.Size(380, 143)
        Me.S_GRP_GUN.TabIndex = 185
        Me.S_GRP_GUN.TabStop = False
        Me.S_GRP_GUN.Text = "Stok Grup Güncelleme"
        Me.S_GRP_GUN.Visible = False
        '
        'B_grup6
        '
        Me.B_grup6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_grup6.Appearance.Options.UseForeColor = True
        Me.B_grup6.Location = New System.Drawing.Point(310, 65)
        Me.B_grup6.LookAndFeel.SkinName = "Lilian"
        Me.B_grup6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_grup6.Name = "B_grup6"
        Me.B_grup6.Size = New System.Drawing.Size(64, 26)
        Me.B_grup6.TabIndex = 63
        Me.B_grup6.Text = "Güncelle"
        '
        'B_grup5
        '
        Me.B_grup5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_grup5.Appearance.Options.UseForeColor = True
        Me.B_grup5.Location = New System.Drawing.Point(310, 34)
        Me.B_grup5.LookAndFeel.SkinName = "Lilian"
        Me.B_grup5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_grup5.Name = "B_grup5"
        Me.B_grup5.Size = New System.Drawing.Size(64, 26)
        Me.B_grup5.TabIndex = 62
        Me.B_grup5.Text = "Güncelle"
        '
        'B_grup_Kapat
        '
        Me.B_grup_Kapat.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_grup_Kapat.Appearance.Options.UseForeColor = True
        Me.B_grup_Kapat.ImageOptions.Image = CType(resources.GetObject("B_grup_Kapat.ImageOptions.Image"), System.Drawing.Image)
        Me.B_grup_Kapat.Location = New System.Drawing.Point(71, 96)
        Me.B_grup_Kapat.LookAndFeel.SkinName = "Lilian"
        Me.B_grup_Kapat.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_grup_Kapat.Name = "B_grup_Kapat"
        Me.B_grup_Kapat.Size = New System.Drawing.Size(81, 32)
        Me.B_grup_Kapat.TabIndex = 61
        Me.B_grup_Kapat.Tag = "0"
        Me.B_grup_Kapat.Text = "&Kapat"
        '
        'C_grup6
        '
        Me.C_grup6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_grup6.Location = New System.Drawing.Point(71, 67)
        Me.C_grup6.Name = "C_grup6"
        Me.C_grup6.Size = New System.Drawing.Size(233, 23)
        Me.C_grup6.TabIndex = 60
        '
        'C_grup5
        '
        Me.C_grup5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_grup5.Location = New System.Drawing.Point(71, 37)
        Me.C_grup5.Name = "C_grup5"
        Me.C_grup5.Size = New System.Drawing.Size(233, 23)
        Me.C_grup5.TabIndex = 59
        '
        'L_GRP6
        '
        Me.L_GRP6.Location = New System.Drawing.Point(12, 69)
        Me.L_GRP6.Name = "L_GRP6"
        Me.L_GRP6.Size = New System.Drawing.Size(53, 20)
        Me.L_GRP6.TabIndex = 58
        Me.L_GRP6.Text = "Grup 6"
        '
        'L_GRP5
        '
        Me.L_GRP5.Location = New System.Drawing.Point(12, 37)
        Me.L_GRP5.Name = "L_GRP5"
        Me.L_GRP5.Size = New System.Drawing.Size(53, 20)
        Me.L_GRP5.TabIndex = 57
        Me.L_GRP5.Text = "Grup 5"
        '
        'XDG2
        '
        Me.XDG2.BackColor = System.Drawing.Color.White
        Me.XDG2.DataSource = Nothing
        Me.XDG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XDG2.Location = New System.Drawing.Point(0, 0)
        Me.XDG2.Name = "XDG2"
        Me.XDG2.RowCount = 0
        Me.XDG2.Size = New System.Drawing.Size(994, 304)
        Me.XDG2.TabIndex = 189
        Me.XDG2.X_RowCount = 0
        Me.XDG2.X_Secili_Satir = 0
        Me.XDG2.X_Secili_Sutun = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.CB_IS_GSUBE)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.CB_IS_CSUBE)
        Me.Panel5.Controls.Add(Me.Label79)
        Me.Panel5.Controls.Add(Me.B_DEKONT)
        Me.Panel5.Controls.Add(Me.HL_CarAlac)
        Me.Panel5.Controls.Add(Me.HL_CarBorc)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.ComboBox4)
        Me.Panel5.Controls.Add(Me.LinkLabel1)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.KKON)
        Me.Panel5.Controls.Add(Me.Button18)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.TextBox5)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.TextBox7)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.GDEPO)
        Me.Panel5.Controls.Add(Me.TextBox8)
        Me.Panel5.Controls.Add(Me.CDEPO)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.TextBox9)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.Button10)
        Me.Panel5.Controls.Add(Me.K_ID)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.ComboBox2)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(994, 204)
        Me.Panel5.TabIndex = 176
        '
        'CB_IS_GSUBE
        '
        Me.CB_IS_GSUBE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_GSUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_GSUBE.Location = New System.Drawing.Point(520, 108)
        Me.CB_IS_GSUBE.Name = "CB_IS_GSUBE"
        Me.CB_IS_GSUBE.Size = New System.Drawing.Size(179, 23)
        Me.CB_IS_GSUBE.TabIndex = 195
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label39.Location = New System.Drawing.Point(438, 110)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(73, 20)
        Me.Label39.TabIndex = 194
        Me.Label39.Text = "Giriş Şubesi"
        '
        'CB_IS_CSUBE
        '
        Me.CB_IS_CSUBE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_CSUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_CSUBE.Location = New System.Drawing.Point(520, 84)
        Me.CB_IS_CSUBE.Name = "CB_IS_CSUBE"
        Me.CB_IS_CSUBE.Size = New System.Drawing.Size(179, 23)
        Me.CB_IS_CSUBE.TabIndex = 193
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label79.Location = New System.Drawing.Point(438, 86)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(73, 20)
        Me.Label79.TabIndex = 192
        Me.Label79.Text = "Çıkış Şubesi"
        '
        'B_DEKONT
        '
        Me.B_DEKONT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_DEKONT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_DEKONT.Appearance.Options.UseForeColor = True
        Me.B_DEKONT.Location = New System.Drawing.Point(705, 153)
        Me.B_DEKONT.LookAndFeel.SkinName = "Lilian"
        Me.B_DEKONT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DEKONT.Name = "B_DEKONT"
        Me.B_DEKONT.Size = New System.Drawing.Size(101, 44)
        Me.B_DEKONT.TabIndex = 188
        Me.B_DEKONT.Text = "Dekont Kaydet"
        '
        'HL_CarAlac
        '
        Me.HL_CarAlac.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_CarAlac.BackColor = System.Drawing.Color.White
        Me.HL_CarAlac.ForeColor = System.Drawing.Color.DimGray
        Me.HL_CarAlac.Location = New System.Drawing.Point(15, 177)
        Me.HL_CarAlac.Name = "HL_CarAlac"
        Me.HL_CarAlac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_CarAlac.Size = New System.Drawing.Size(686, 24)
        Me.HL_CarAlac.TabIndex = 187
        '
        'HL_CarBorc
        '
        Me.HL_CarBorc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_CarBorc.BackColor = System.Drawing.Color.White
        Me.HL_CarBorc.ForeColor = System.Drawing.Color.DimGray
        Me.HL_CarBorc.Location = New System.Drawing.Point(15, 154)
        Me.HL_CarBorc.Name = "HL_CarBorc"
        Me.HL_CarBorc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_CarBorc.Size = New System.Drawing.Size(686, 24)
        Me.HL_CarBorc.TabIndex = 186
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.Location = New System.Drawing.Point(438, 59)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(77, 20)
        Me.Label36.TabIndex = 183
        Me.Label36.Text = "Fiş Id Nosu"
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.Location = New System.Drawing.Point(814, 153)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(171, 20)
        Me.Label31.TabIndex = 176
        Me.Label31.Text = "Fiyat Öndeğeri"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(812, 173)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(173, 23)
        Me.ComboBox4.TabIndex = 175
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(920, 5)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(70, 16)
        Me.LinkLabel1.TabIndex = 87
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(876, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 28)
        Me.PictureBox1.TabIndex = 89
        Me.PictureBox1.TabStop = False
        '
        'KKON
        '
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(994, 18)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button18
        '
        Me.Button18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button18.Appearance.Options.UseForeColor = True
        Me.Button18.Location = New System.Drawing.Point(705, 87)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(101, 44)
        Me.Button18.TabIndex = 174
        Me.Button18.Text = "Sorulan Ürünler"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Indigo
        Me.Label5.Location = New System.Drawing.Point(4, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(220, 20)
        Me.Label5.TabIndex = 78
        Me.Label5.Text = "Depo Transfer"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(720, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(812, 58)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(174, 22)
        Me.TextBox5.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(3, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(93, 58)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(99, 21)
        Me.TextBox7.TabIndex = 1
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(228, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 20)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Belge No"
        '
        'GDEPO
        '
        Me.GDEPO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GDEPO.Location = New System.Drawing.Point(93, 108)
        Me.GDEPO.Name = "GDEPO"
        Me.GDEPO.Size = New System.Drawing.Size(339, 23)
        Me.GDEPO.TabIndex = 6
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(320, 59)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(112, 21)
        Me.TextBox8.TabIndex = 3
        '
        'CDEPO
        '
        Me.CDEPO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CDEPO.Location = New System.Drawing.Point(93, 83)
        Me.CDEPO.Name = "CDEPO"
        Me.CDEPO.Size = New System.Drawing.Size(339, 23)
        Me.CDEPO.TabIndex = 5
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(92, 133)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(606, 21)
        Me.TextBox9.TabIndex = 7
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(4, 108)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 20)
        Me.Label23.TabIndex = 84
        Me.Label23.Text = "Giriş Deposu"
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.ImageOptions.Image = CType(resources.GetObject("BFis_Kaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(812, 87)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(177, 44)
        Me.BFis_Kaydet.TabIndex = 8
        Me.BFis_Kaydet.Text = "Kaydet"
        '
        'Button10
        '
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Location = New System.Drawing.Point(194, 58)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 22)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "F5"
        '
        'K_ID
        '
        Me.K_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(521, 58)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(178, 22)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(4, 84)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 20)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "Çıkış Deposu"
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(320, 30)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(666, 23)
        Me.ComboBox2.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(228, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 20)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "Belge Türü"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SimpleButton10)
        Me.Panel4.Controls.Add(Me.SimpleButton9)
        Me.Panel4.Controls.Add(Me.SimpleButton4)
        Me.Panel4.Controls.Add(Me.SimpleButton1)
        Me.Panel4.Controls.Add(Me.Label40)
        Me.Panel4.Controls.Add(Me.ComboBox3)
        Me.Panel4.Controls.Add(Me.SimpleButton3)
        Me.Panel4.Controls.Add(Me.Label48)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Label30)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Controls.Add(Me.Button13)
        Me.Panel4.Controls.Add(Me.CheckBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 525)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(994, 57)
        Me.Panel4.TabIndex = 175
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.Appearance.Options.UseTextOptions = True
        Me.SimpleButton10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton10.Location = New System.Drawing.Point(656, 4)
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(99, 23)
        Me.SimpleButton10.TabIndex = 175
        Me.SimpleButton10.Text = "Seri Lot Çıkışı"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        Me.SimpleButton9.Appearance.Options.UseTextOptions = True
        Me.SimpleButton9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton9.Location = New System.Drawing.Point(656, 30)
        Me.SimpleButton9.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(99, 23)
        Me.SimpleButton9.TabIndex = 174
        Me.SimpleButton9.Text = "Depo Değiştir"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Appearance.Options.UseTextOptions = True
        Me.SimpleButton4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton4.ImageOptions.Image = My.Resources.Resources.folderopen
        Me.SimpleButton4.Location = New System.Drawing.Point(552, 3)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(99, 50)
        Me.SimpleButton4.TabIndex = 173
        Me.SimpleButton4.Text = "Dosyadan Al"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton1.ImageOptions.Image = My.Resources.Resources.devam
        Me.SimpleButton1.Location = New System.Drawing.Point(437, 4)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(111, 50)
        Me.SimpleButton1.TabIndex = 172
        Me.SimpleButton1.Text = "Güncel Depo Miktarlarını Göster"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(179, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(161, 20)
        Me.Label40.TabIndex = 171
        Me.Label40.Text = "Yazdırma Seçenekleri"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBox3.Location = New System.Drawing.Point(182, 30)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(158, 21)
        Me.ComboBox3.TabIndex = 170
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(344, 4)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(88, 50)
        Me.SimpleButton3.TabIndex = 169
        Me.SimpleButton3.Text = "&Yazdır"
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Location = New System.Drawing.Point(846, 35)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(78, 16)
        Me.Label48.TabIndex = 134
        Me.Label48.Text = "[F7]  Stok Mik."
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(932, 4)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(58, 50)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "Ka&pat"
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Location = New System.Drawing.Point(756, 13)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 20)
        Me.Label30.TabIndex = 100
        Me.Label30.Text = "Tutar"
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.Location = New System.Drawing.Point(798, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(130, 20)
        Me.Label29.TabIndex = 101
        Me.Label29.Text = "0"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button11
        '
        Me.Button11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseFont = True
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.ImageOptions.Image = CType(resources.GetObject("Button11.ImageOptions.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(3, 4)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(78, 49)
        Me.Button11.TabIndex = 17
        Me.Button11.Text = "&Yeni"
        '
        'Button13
        '
        Me.Button13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.Appearance.Options.UseTextOptions = True
        Me.Button13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button13.ImageOptions.Image = CType(resources.GetObject("Button13.ImageOptions.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(85, 4)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(88, 49)
        Me.Button13.TabIndex = 18
        Me.Button13.Text = "Seçilen satırları sil"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Location = New System.Drawing.Point(759, 34)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(80, 18)
        Me.CheckBox1.TabIndex = 102
        Me.CheckBox1.Text = "Hızlı Giriş"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(0, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 611)
        Me.TabControl1.TabIndex = 0
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(616, 68)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(117, 20)
        Me.Label80.TabIndex = 169
        Me.Label80.Text = "Depo Seçimi"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11, Me.MenuItem1, Me.MenuItem12, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6})
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Text = "Tümünü Seç"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "Tümünü Bırak"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "Stok Kart  Fiyatlarını Güncelle"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "Seçilenlerin Gruplarını Güncelle"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "Stok Hareket Listesi"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = "Stok Miktarları  [F7]"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 6
        Me.MenuItem4.Text = "Stok Yeterlilk Durumu"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 7
        Me.MenuItem5.Text = "Stok Fiyat Güncelle"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 8
        Me.MenuItem6.Text = "Satır Fiyat Güncelle"
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem32, Me.MenuItem31})
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 0
        Me.MenuItem32.Text = "Girilecek Miktar Kadar Bas"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 1
        Me.MenuItem31.Text = "Transferdeki Miktar Kadar Bas"
        '
        'DEPO_TRANS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 611)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "DEPO_TRANS"
        Me.Text = "Depo Transfer "
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GRP_DOku.ResumeLayout(False)
        Me.GRP_DOku.PerformLayout()
        Me.F_GUNCEL.ResumeLayout(False)
        Me.S_GRP_GUN.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents KKON As Label
    Friend WithEvents K_ID As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CDEPO As ComboBox
    Friend WithEvents GDEPO As ComboBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents BIRIMLER As ComboBox
    Friend WithEvents XDG2 As eyaz.XGrid
    Friend WithEvents CB_IS_GSUBE As ComboBox
    Friend WithEvents CB_IS_CSUBE As ComboBox
    Friend WithEvents GRP_DOku As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents B_DEKONT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CbM_GSube As eyaz.CbMs
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CbM_CSube As eyaz.CbMs
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents G_SubeDegis As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents C_SubeDegis As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents HL_AlacakDegis As HL_LISTE
    Friend WithEvents HL_BorcDegis As HL_LISTE
    Friend WithEvents G_DepoDegis As System.Windows.Forms.ComboBox
    Friend WithEvents C_DepoDegis As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents SimpleButton10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
End Class
