Partial Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyici kullanılarak değiştirilmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FATURA_SAT_BAR))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.L_CARIADI = New System.Windows.Forms.Label()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_SEVNOT = New System.Windows.Forms.Label()
        Me.L_SEVIYE = New System.Windows.Forms.Label()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button42 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button40 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GBKDVT = New System.Windows.Forms.GroupBox()
        Me.KDVT_YUV = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.KDVT_TUT = New System.Windows.Forms.TextBox()
        Me.KDVT_OR = New System.Windows.Forms.TextBox()
        Me.B_KDVT1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LKDVT2 = New System.Windows.Forms.Label()
        Me.LKDVT1 = New System.Windows.Forms.Label()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.S_GRP_GUN = New System.Windows.Forms.GroupBox()
        Me.B_grup6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup_Kapat = New DevExpress.XtraEditors.SimpleButton()
        Me.C_grup6 = New System.Windows.Forms.ComboBox()
        Me.C_grup5 = New System.Windows.Forms.ComboBox()
        Me.L_GRP6 = New System.Windows.Forms.Label()
        Me.L_GRP5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1x = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Button43 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Button25 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button26 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox4X = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tsayi1 = New eyaz.TNsayi()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.L_SATSAY = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.L_SAT = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GRP_DOku = New System.Windows.Forms.GroupBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.H_Islem = New DevExpress.XtraEditors.SimpleButton()
        Me.H_Combo = New System.Windows.Forms.ComboBox()
        Me.H_Label = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.sg1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem51 = New System.Windows.Forms.MenuItem()
        Me.MenuItem52 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.Miktar_Yay = New System.Windows.Forms.MenuItem()
        Me.BrmFiyat_Yay = New System.Windows.Forms.MenuItem()
        Me.Kdv_Yay = New System.Windows.Forms.MenuItem()
        Me.Iskonto_Yay = New System.Windows.Forms.MenuItem()
        Me.Aciklama_Yay = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem50 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu4 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem45 = New System.Windows.Forms.MenuItem()
        Me.MenuItem46 = New System.Windows.Forms.MenuItem()
        Me.MenuItem47 = New System.Windows.Forms.MenuItem()
        Me.MenuItem48 = New System.Windows.Forms.MenuItem()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GBKDVT.SuspendLayout()
        Me.S_GRP_GUN.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GRP_DOku.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Splitter2)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1166, 612)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter2.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(3, 164)
        Me.Splitter2.MinExtra = 5
        Me.Splitter2.MinSize = 5
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1160, 5)
        Me.Splitter2.TabIndex = 177
        Me.Splitter2.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Controls.Add(Me.BIRIMLER)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Controls.Add(Me.GBKDVT)
        Me.Panel7.Controls.Add(Me.XGrid1)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.S_GRP_GUN)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 164)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1160, 310)
        Me.Panel7.TabIndex = 176
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox2.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox2.Controls.Add(Me.L_CARIADI)
        Me.GroupBox2.Controls.Add(Me.SimpleButton6)
        Me.GroupBox2.Controls.Add(Me.L_SEVNOT)
        Me.GroupBox2.Controls.Add(Me.L_SEVIYE)
        Me.GroupBox2.Location = New System.Drawing.Point(273, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(404, 102)
        Me.GroupBox2.TabIndex = 190
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Müşteri Seviye Bilgisi"
        Me.GroupBox2.Visible = False
        '
        'L_CARIADI
        '
        Me.L_CARIADI.BackColor = System.Drawing.Color.Gainsboro
        Me.L_CARIADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARIADI.ForeColor = System.Drawing.Color.Black
        Me.L_CARIADI.Location = New System.Drawing.Point(172, 26)
        Me.L_CARIADI.Name = "L_CARIADI"
        Me.L_CARIADI.Size = New System.Drawing.Size(226, 22)
        Me.L_CARIADI.TabIndex = 141
        Me.L_CARIADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Location = New System.Drawing.Point(142, 77)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(140, 22)
        Me.SimpleButton6.TabIndex = 140
        Me.SimpleButton6.Text = "Ka&pat"
        '
        'L_SEVNOT
        '
        Me.L_SEVNOT.BackColor = System.Drawing.Color.Gainsboro
        Me.L_SEVNOT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SEVNOT.ForeColor = System.Drawing.Color.Black
        Me.L_SEVNOT.Location = New System.Drawing.Point(12, 50)
        Me.L_SEVNOT.Name = "L_SEVNOT"
        Me.L_SEVNOT.Size = New System.Drawing.Size(386, 22)
        Me.L_SEVNOT.TabIndex = 1
        Me.L_SEVNOT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_SEVIYE
        '
        Me.L_SEVIYE.BackColor = System.Drawing.Color.Gainsboro
        Me.L_SEVIYE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SEVIYE.ForeColor = System.Drawing.Color.Red
        Me.L_SEVIYE.Location = New System.Drawing.Point(12, 26)
        Me.L_SEVIYE.Name = "L_SEVIYE"
        Me.L_SEVIYE.Size = New System.Drawing.Size(158, 22)
        Me.L_SEVIYE.TabIndex = 0
        Me.L_SEVIYE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BIRIMLER
        '
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIRIMLER.FormattingEnabled = True
        Me.BIRIMLER.Location = New System.Drawing.Point(3, 24)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(112, 23)
        Me.BIRIMLER.TabIndex = 183
        Me.BIRIMLER.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Button42)
        Me.GroupBox3.Controls.Add(Me.Button41)
        Me.GroupBox3.Controls.Add(Me.Button40)
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.GroupBox3.Controls.Add(Me.TextBox21)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.TextBox17)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.TextBox16)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.TextBox15)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Location = New System.Drawing.Point(713, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(443, 170)
        Me.GroupBox3.TabIndex = 130
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fatura Cari Bilgileri"
        Me.GroupBox3.Visible = False
        '
        'Button42
        '
        Me.Button42.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button42.Appearance.Options.UseForeColor = True
        Me.Button42.Location = New System.Drawing.Point(183, 134)
        Me.Button42.LookAndFeel.SkinName = "Lilian"
        Me.Button42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(96, 26)
        Me.Button42.TabIndex = 142
        Me.Button42.Text = "Faturadan Al"
        '
        'Button41
        '
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseForeColor = True
        Me.Button41.Location = New System.Drawing.Point(82, 134)
        Me.Button41.LookAndFeel.SkinName = "Lilian"
        Me.Button41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(96, 26)
        Me.Button41.TabIndex = 141
        Me.Button41.Text = "Temizle"
        '
        'Button40
        '
        Me.Button40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button40.Appearance.Options.UseForeColor = True
        Me.Button40.Location = New System.Drawing.Point(397, 18)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(30, 24)
        Me.Button40.TabIndex = 140
        Me.Button40.Text = "..."
        '
        'Button16
        '
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Location = New System.Drawing.Point(309, 134)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(118, 26)
        Me.Button16.TabIndex = 139
        Me.Button16.Text = "&Kapat"
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Location = New System.Drawing.Point(82, 111)
        Me.TextBox21.MaxLength = 50
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(344, 20)
        Me.TextBox21.TabIndex = 138
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(14, 113)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(63, 20)
        Me.Label39.TabIndex = 137
        Me.Label39.Text = "V.Dairesi"
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Location = New System.Drawing.Point(82, 88)
        Me.TextBox18.MaxLength = 50
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(344, 20)
        Me.TextBox18.TabIndex = 136
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(14, 90)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(63, 20)
        Me.Label38.TabIndex = 135
        Me.Label38.Text = "V.Nosu"
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Location = New System.Drawing.Point(82, 66)
        Me.TextBox17.MaxLength = 100
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(344, 20)
        Me.TextBox17.TabIndex = 134
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(14, 67)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(63, 20)
        Me.Label37.TabIndex = 133
        Me.Label37.Text = "Adres(2)"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(82, 43)
        Me.TextBox16.MaxLength = 100
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(344, 20)
        Me.TextBox16.TabIndex = 132
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(14, 45)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(63, 20)
        Me.Label36.TabIndex = 131
        Me.Label36.Text = "Adres(1)"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(82, 20)
        Me.TextBox15.MaxLength = 100
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(315, 20)
        Me.TextBox15.TabIndex = 130
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(14, 23)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(63, 20)
        Me.Label35.TabIndex = 129
        Me.Label35.Text = "Cari Adı"
        '
        'GBKDVT
        '
        Me.GBKDVT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBKDVT.Controls.Add(Me.KDVT_YUV)
        Me.GBKDVT.Controls.Add(Me.Label72)
        Me.GBKDVT.Controls.Add(Me.KDVT_TUT)
        Me.GBKDVT.Controls.Add(Me.KDVT_OR)
        Me.GBKDVT.Controls.Add(Me.B_KDVT1)
        Me.GBKDVT.Controls.Add(Me.LKDVT2)
        Me.GBKDVT.Controls.Add(Me.LKDVT1)
        Me.GBKDVT.Location = New System.Drawing.Point(867, 208)
        Me.GBKDVT.Name = "GBKDVT"
        Me.GBKDVT.Size = New System.Drawing.Size(284, 102)
        Me.GBKDVT.TabIndex = 154
        Me.GBKDVT.TabStop = False
        Me.GBKDVT.Text = "KDV Tevkifatı && Yuvarlaması"
        Me.GBKDVT.Visible = False
        '
        'KDVT_YUV
        '
        Me.KDVT_YUV.Location = New System.Drawing.Point(175, 72)
        Me.KDVT_YUV.Name = "KDVT_YUV"
        Me.KDVT_YUV.Size = New System.Drawing.Size(100, 20)
        Me.KDVT_YUV.TabIndex = 28
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label72.Location = New System.Drawing.Point(76, 78)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(96, 16)
        Me.Label72.TabIndex = 27
        Me.Label72.Text = "KDV Yuvarlama"
        '
        'KDVT_TUT
        '
        Me.KDVT_TUT.Location = New System.Drawing.Point(154, 48)
        Me.KDVT_TUT.Name = "KDVT_TUT"
        Me.KDVT_TUT.ReadOnly = True
        Me.KDVT_TUT.Size = New System.Drawing.Size(122, 20)
        Me.KDVT_TUT.TabIndex = 26
        Me.KDVT_TUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KDVT_OR
        '
        Me.KDVT_OR.Location = New System.Drawing.Point(154, 26)
        Me.KDVT_OR.Name = "KDVT_OR"
        Me.KDVT_OR.Size = New System.Drawing.Size(122, 20)
        Me.KDVT_OR.TabIndex = 25
        '
        'B_KDVT1
        '
        Me.B_KDVT1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KDVT1.Appearance.Options.UseForeColor = True
        Me.B_KDVT1.Location = New System.Drawing.Point(8, 76)
        Me.B_KDVT1.LookAndFeel.SkinName = "Lilian"
        Me.B_KDVT1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KDVT1.Name = "B_KDVT1"
        Me.B_KDVT1.Size = New System.Drawing.Size(62, 22)
        Me.B_KDVT1.TabIndex = 23
        Me.B_KDVT1.Text = "Kapat"
        '
        'LKDVT2
        '
        Me.LKDVT2.Location = New System.Drawing.Point(10, 52)
        Me.LKDVT2.Name = "LKDVT2"
        Me.LKDVT2.Size = New System.Drawing.Size(140, 18)
        Me.LKDVT2.TabIndex = 1
        Me.LKDVT2.Text = "KDV Tevkifat Tutarı"
        '
        'LKDVT1
        '
        Me.LKDVT1.Location = New System.Drawing.Point(10, 28)
        Me.LKDVT1.Name = "LKDVT1"
        Me.LKDVT1.Size = New System.Drawing.Size(140, 18)
        Me.LKDVT1.TabIndex = 0
        Me.LKDVT1.Text = "KDV Tevkifat Oranı (%)"
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 21)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1160, 289)
        Me.XGrid1.TabIndex = 189
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.DimGray
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(0, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(1160, 21)
        Me.Label45.TabIndex = 181
        Me.Label45.Text = "."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.S_GRP_GUN.Location = New System.Drawing.Point(434, 229)
        Me.S_GRP_GUN.Name = "S_GRP_GUN"
        Me.S_GRP_GUN.Size = New System.Drawing.Size(226, 33)
        Me.S_GRP_GUN.TabIndex = 184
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
        Me.B_grup_Kapat.Image = CType(resources.GetObject("B_grup_Kapat.Image"), System.Drawing.Image)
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
        Me.C_grup6.Size = New System.Drawing.Size(233, 21)
        Me.C_grup6.TabIndex = 60
        '
        'C_grup5
        '
        Me.C_grup5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_grup5.Location = New System.Drawing.Point(71, 37)
        Me.C_grup5.Name = "C_grup5"
        Me.C_grup5.Size = New System.Drawing.Size(233, 21)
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
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.CheckBox5)
        Me.Panel6.Controls.Add(Me.GroupBox9)
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Controls.Add(Me.CheckBox4X)
        Me.Panel6.Controls.Add(Me.CheckBox3)
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.Button5)
        Me.Panel6.Controls.Add(Me.ComboBox1)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.TextBox1)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.TextBox2)
        Me.Panel6.Controls.Add(Me.SimpleButton5)
        Me.Panel6.Controls.Add(Me.TextBox11)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.TextBox4)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Controls.Add(Me.Tsayi1)
        Me.Panel6.Controls.Add(Me.Label89)
        Me.Panel6.Controls.Add(Me.ComboBox23)
        Me.Panel6.Controls.Add(Me.Label90)
        Me.Panel6.Controls.Add(Me.LinkLabel3)
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.FTUR)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.L_SATSAY)
        Me.Panel6.Controls.Add(Me.TextBox9)
        Me.Panel6.Controls.Add(Me.L_SAT)
        Me.Panel6.Controls.Add(Me.KKON)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.K_ID)
        Me.Panel6.Controls.Add(Me.Button17)
        Me.Panel6.Controls.Add(Me.Button14)
        Me.Panel6.Controls.Add(Me.TextBox19)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.SimpleButton2)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1160, 148)
        Me.Panel6.TabIndex = 174
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox5.Location = New System.Drawing.Point(1036, 129)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(119, 16)
        Me.CheckBox5.TabIndex = 215
        Me.CheckBox5.Text = "Baskı Ön İzleme"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox9.Controls.Add(Me.SimpleButton1)
        Me.GroupBox9.Controls.Add(Me.DGV3)
        Me.GroupBox9.Controls.Add(Me.ComboBox24)
        Me.GroupBox9.Controls.Add(Me.ComboBox1x)
        Me.GroupBox9.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox9.Location = New System.Drawing.Point(413, 96)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(273, 38)
        Me.GroupBox9.TabIndex = 185
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Teklifler"
        Me.GroupBox9.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(105, 69)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(162, 26)
        Me.SimpleButton1.TabIndex = 183
        Me.SimpleButton1.Text = "&Gizle"
        '
        'DGV3
        '
        Me.DGV3.AllowUserToAddRows = False
        Me.DGV3.AllowUserToDeleteRows = False
        Me.DGV3.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DGV3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV3.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV3.Location = New System.Drawing.Point(15, 14)
        Me.DGV3.Name = "DGV3"
        Me.DGV3.ReadOnly = True
        Me.DGV3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV3.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV3.Size = New System.Drawing.Size(84, 15)
        Me.DGV3.TabIndex = 182
        '
        'ComboBox24
        '
        Me.ComboBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox24.Location = New System.Drawing.Point(105, 42)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox24.TabIndex = 181
        '
        'ComboBox1x
        '
        Me.ComboBox1x.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1x.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1x.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1x.Location = New System.Drawing.Point(105, 14)
        Me.ComboBox1x.Name = "ComboBox1x"
        Me.ComboBox1x.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox1x.TabIndex = 143
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.TextBox31)
        Me.GroupBox4.Controls.Add(Me.ComboBox22)
        Me.GroupBox4.Controls.Add(Me.ComboBox21)
        Me.GroupBox4.Controls.Add(Me.Button43)
        Me.GroupBox4.Controls.Add(Me.DGV2)
        Me.GroupBox4.Controls.Add(Me.Button25)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.Button26)
        Me.GroupBox4.Location = New System.Drawing.Point(273, 25)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(273, 37)
        Me.GroupBox4.TabIndex = 138
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Siparişler"
        Me.GroupBox4.Visible = False
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(131, 118)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox4.TabIndex = 183
        Me.CheckBox4.Text = "Arama"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TextBox31
        '
        Me.TextBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Location = New System.Drawing.Point(126, 140)
        Me.TextBox31.MaxLength = 30
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(145, 20)
        Me.TextBox31.TabIndex = 182
        '
        'ComboBox22
        '
        Me.ComboBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox22.Location = New System.Drawing.Point(197, 118)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(72, 21)
        Me.ComboBox22.TabIndex = 181
        '
        'ComboBox21
        '
        Me.ComboBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox21.Location = New System.Drawing.Point(198, 51)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(71, 21)
        Me.ComboBox21.TabIndex = 180
        '
        'Button43
        '
        Me.Button43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button43.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button43.Appearance.Options.UseForeColor = True
        Me.Button43.Location = New System.Drawing.Point(199, 79)
        Me.Button43.LookAndFeel.SkinName = "Lilian"
        Me.Button43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(24, 33)
        Me.Button43.TabIndex = 175
        Me.Button43.Text = "&T"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGV2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV2.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV2.Location = New System.Drawing.Point(11, 19)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(108, 14)
        Me.DGV2.TabIndex = 170
        '
        'Button25
        '
        Me.Button25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button25.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button25.Appearance.Options.UseFont = True
        Me.Button25.Appearance.Options.UseForeColor = True
        Me.Button25.Location = New System.Drawing.Point(223, 79)
        Me.Button25.LookAndFeel.SkinName = "Lilian"
        Me.Button25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(25, 33)
        Me.Button25.TabIndex = 143
        Me.Button25.Text = "A"
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(126, 19)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(143, 21)
        Me.ComboBox5.TabIndex = 142
        '
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(125, 97)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Tümü"
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(125, 74)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton2.TabIndex = 139
        Me.RadioButton2.Text = "Kapanan"
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(125, 51)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton1.TabIndex = 138
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Bekleyen"
        '
        'Button26
        '
        Me.Button26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button26.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button26.Appearance.Options.UseFont = True
        Me.Button26.Appearance.Options.UseForeColor = True
        Me.Button26.Location = New System.Drawing.Point(248, 79)
        Me.Button26.LookAndFeel.SkinName = "Lilian"
        Me.Button26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(24, 33)
        Me.Button26.TabIndex = 137
        Me.Button26.Text = "G"
        '
        'CheckBox4X
        '
        Me.CheckBox4X.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4X.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox4X.Location = New System.Drawing.Point(1036, 113)
        Me.CheckBox4X.Name = "CheckBox4X"
        Me.CheckBox4X.Size = New System.Drawing.Size(120, 15)
        Me.CheckBox4X.TabIndex = 214
        Me.CheckBox4X.Text = "Onayda Puan Bas"
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox3.Location = New System.Drawing.Point(1036, 94)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(120, 19)
        Me.CheckBox3.TabIndex = 213
        Me.CheckBox3.Text = "Satır Birleş"
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Location = New System.Drawing.Point(805, 24)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(26, 22)
        Me.Button12.TabIndex = 212
        Me.Button12.Text = "L"
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Location = New System.Drawing.Point(777, 24)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(26, 22)
        Me.Button5.TabIndex = 211
        Me.Button5.Text = "..."
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ComboBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox1.Location = New System.Drawing.Point(337, 24)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(437, 21)
        Me.ComboBox1.TabIndex = 210
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(339, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 26)
        Me.Label1.TabIndex = 207
        Me.Label1.Text = "Barkod"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(431, 48)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(400, 26)
        Me.TextBox1.TabIndex = 206
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(259, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 20)
        Me.Label2.TabIndex = 208
        Me.Label2.Text = "Miktar"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(259, 48)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(78, 26)
        Me.TextBox2.TabIndex = 209
        Me.TextBox2.Text = "1"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Location = New System.Drawing.Point(838, 25)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(100, 23)
        Me.SimpleButton5.TabIndex = 205
        Me.SimpleButton5.Text = "Sorulan Ürünler"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Enabled = False
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(1036, 46)
        Me.TextBox11.MaxLength = 20
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(115, 20)
        Me.TextBox11.TabIndex = 203
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(971, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 20)
        Me.Label6.TabIndex = 204
        Me.Label6.Text = "Para Üstü"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(1036, 21)
        Me.TextBox4.MaxLength = 20
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(115, 20)
        Me.TextBox4.TabIndex = 201
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(971, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "Alınan Para"
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Location = New System.Drawing.Point(196, 102)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(57, 20)
        Me.Tsayi1.TabIndex = 184
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(160, 101)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(42, 20)
        Me.Label89.TabIndex = 182
        Me.Label89.Text = "Kuru"
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox23.Location = New System.Drawing.Point(91, 101)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox23.TabIndex = 181
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(2, 103)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(88, 20)
        Me.Label90.TabIndex = 180
        Me.Label90.Text = "Döviz Türü"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel3.Location = New System.Drawing.Point(949, 3)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(106, 16)
        Me.LinkLabel3.TabIndex = 173
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Hareket Kodları"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(1061, 3)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(74, 16)
        Me.LinkLabel1.TabIndex = 125
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'FTUR
        '
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(3, 3)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(249, 18)
        Me.FTUR.TabIndex = 82
        Me.FTUR.Text = "< Fatura Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(5, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(91, 49)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(128, 22)
        Me.TextBox5.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(92, 24)
        Me.TextBox7.MaxLength = 50
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(127, 20)
        Me.TextBox7.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(3, 76)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 158
        Me.Label29.TabStop = True
        Me.Label29.Text = "Cari Kodu"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        '
        'L_SATSAY
        '
        Me.L_SATSAY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SATSAY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_SATSAY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SATSAY.Location = New System.Drawing.Point(1036, 71)
        Me.L_SATSAY.Name = "L_SATSAY"
        Me.L_SATSAY.Size = New System.Drawing.Size(115, 20)
        Me.L_SATSAY.TabIndex = 157
        Me.L_SATSAY.Text = "0"
        Me.L_SATSAY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(91, 125)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(741, 20)
        Me.TextBox9.TabIndex = 13
        '
        'L_SAT
        '
        Me.L_SAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SAT.Location = New System.Drawing.Point(971, 71)
        Me.L_SAT.Name = "L_SAT"
        Me.L_SAT.Size = New System.Drawing.Size(64, 20)
        Me.L_SAT.TabIndex = 156
        Me.L_SAT.Text = "Satır :"
        '
        'KKON
        '
        Me.KKON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(259, 3)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(573, 18)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        '
        'Button10
        '
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Location = New System.Drawing.Point(222, 24)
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
        Me.K_ID.Location = New System.Drawing.Point(838, 3)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(100, 19)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button17.Appearance.Options.UseFont = True
        Me.Button17.Appearance.Options.UseForeColor = True
        Me.Button17.Location = New System.Drawing.Point(838, 79)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(100, 23)
        Me.Button17.TabIndex = 131
        Me.Button17.Text = "Fatura Cari"
        '
        'Button14
        '
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Location = New System.Drawing.Point(222, 75)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 22)
        Me.Button14.TabIndex = 8
        Me.Button14.Text = "..."
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(92, 76)
        Me.TextBox19.MaxLength = 30
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(127, 20)
        Me.TextBox19.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(256, 77)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 20)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Cari Adı"
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(838, 108)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 37)
        Me.Button7.TabIndex = 107
        Me.Button7.Text = "&Kaydet"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(838, 51)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 23)
        Me.SimpleButton2.TabIndex = 199
        Me.SimpleButton2.Text = "Fatura Kapat"
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(337, 99)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(495, 20)
        Me.TextBox3.TabIndex = 217
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(337, 77)
        Me.Label27.MaxLength = 50
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(495, 20)
        Me.Label27.TabIndex = 128
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(259, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 20)
        Me.Label8.TabIndex = 216
        Me.Label8.Text = "Ref. Cari Adı"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TextBox25)
        Me.Panel5.Controls.Add(Me.Label53)
        Me.Panel5.Controls.Add(Me.Label92)
        Me.Panel5.Controls.Add(Me.Label76)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.Label97)
        Me.Panel5.Controls.Add(Me.Label94)
        Me.Panel5.Controls.Add(Me.Label74)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label57)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label58)
        Me.Panel5.Controls.Add(Me.TextBox24)
        Me.Panel5.Controls.Add(Me.Label59)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label60)
        Me.Panel5.Controls.Add(Me.GRP_DOku)
        Me.Panel5.Controls.Add(Me.Label61)
        Me.Panel5.Controls.Add(Me.Label62)
        Me.Panel5.Controls.Add(Me.Label96)
        Me.Panel5.Controls.Add(Me.Label63)
        Me.Panel5.Controls.Add(Me.Label64)
        Me.Panel5.Controls.Add(Me.Label91)
        Me.Panel5.Controls.Add(Me.Label93)
        Me.Panel5.Controls.Add(Me.Label75)
        Me.Panel5.Controls.Add(Me.Label73)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.ComboBox14)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Controls.Add(Me.Label52)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.H_Islem)
        Me.Panel5.Controls.Add(Me.H_Combo)
        Me.Panel5.Controls.Add(Me.H_Label)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.ComboBox13)
        Me.Panel5.Controls.Add(Me.TextBox20)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.ComboBox25)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 474)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1160, 135)
        Me.Panel5.TabIndex = 173
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Location = New System.Drawing.Point(72, 72)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(107, 20)
        Me.TextBox25.TabIndex = 206
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.White
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Black
        Me.Label53.Location = New System.Drawing.Point(5, 73)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(62, 16)
        Me.Label53.TabIndex = 205
        Me.Label53.Text = "% İsk"
        '
        'Label92
        '
        Me.Label92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label92.Location = New System.Drawing.Point(1069, 91)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(85, 18)
        Me.Label92.TabIndex = 191
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label76.Location = New System.Drawing.Point(1069, 65)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(85, 18)
        Me.Label76.TabIndex = 182
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(1069, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 18)
        Me.Label5.TabIndex = 104
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(1069, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 18)
        Me.Label12.TabIndex = 109
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label51.Location = New System.Drawing.Point(1069, 27)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(85, 18)
        Me.Label51.TabIndex = 159
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label97.Location = New System.Drawing.Point(902, 110)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(81, 18)
        Me.Label97.TabIndex = 198
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label94
        '
        Me.Label94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label94.Location = New System.Drawing.Point(902, 65)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(81, 18)
        Me.Label94.TabIndex = 189
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label74.Location = New System.Drawing.Point(902, 27)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(81, 18)
        Me.Label74.TabIndex = 180
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.Location = New System.Drawing.Point(902, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 18)
        Me.Label17.TabIndex = 111
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label34.Location = New System.Drawing.Point(902, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(81, 18)
        Me.Label34.TabIndex = 127
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label57.Location = New System.Drawing.Point(735, 92)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(81, 18)
        Me.Label57.TabIndex = 165
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 20)
        Me.Label9.TabIndex = 204
        Me.Label9.Text = "Tutarı Eşitle"
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label58.Location = New System.Drawing.Point(735, 66)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(81, 18)
        Me.Label58.TabIndex = 164
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Location = New System.Drawing.Point(72, 49)
        Me.TextBox24.MaxLength = 20
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(107, 20)
        Me.TextBox24.TabIndex = 203
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label59.Location = New System.Drawing.Point(735, 47)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(81, 18)
        Me.Label59.TabIndex = 163
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(186, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 20)
        Me.Label7.TabIndex = 201
        Me.Label7.Text = "Genel İsk."
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label60.Location = New System.Drawing.Point(735, 28)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(81, 18)
        Me.Label60.TabIndex = 162
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GRP_DOku
        '
        Me.GRP_DOku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton4)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton3)
        Me.GRP_DOku.Controls.Add(Me.RadioButton4)
        Me.GRP_DOku.Controls.Add(Me.RadioButton5)
        Me.GRP_DOku.Controls.Add(Me.RadioButton6)
        Me.GRP_DOku.Location = New System.Drawing.Point(495, 26)
        Me.GRP_DOku.Name = "GRP_DOku"
        Me.GRP_DOku.Size = New System.Drawing.Size(130, 100)
        Me.GRP_DOku.TabIndex = 200
        Me.GRP_DOku.TabStop = False
        Me.GRP_DOku.Text = "Dosyadan Oku"
        Me.GRP_DOku.Visible = False
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Location = New System.Drawing.Point(71, 68)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(58, 25)
        Me.SimpleButton4.TabIndex = 193
        Me.SimpleButton4.Text = "Vazgeç"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Location = New System.Drawing.Point(6, 68)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(58, 25)
        Me.SimpleButton3.TabIndex = 192
        Me.SimpleButton3.Text = "Dosya Ara"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(71, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton4.TabIndex = 179
        Me.RadioButton4.Text = "Virgül"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(9, 44)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(44, 17)
        Me.RadioButton5.TabIndex = 178
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Tab"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton6.TabIndex = 177
        Me.RadioButton6.Text = "Boşluk"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.DimGray
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(631, 28)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(102, 18)
        Me.Label61.TabIndex = 161
        Me.Label61.Text = "Geçmiş Puanları"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.DimGray
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(631, 47)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(102, 18)
        Me.Label62.TabIndex = 160
        Me.Label62.Text = "Şimdi Kazanılan"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label96.BackColor = System.Drawing.Color.DimGray
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(822, 110)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(78, 18)
        Me.Label96.TabIndex = 197
        Me.Label96.Text = "Tevkifat Tutarı"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BackColor = System.Drawing.Color.DimGray
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(631, 66)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(102, 18)
        Me.Label63.TabIndex = 159
        Me.Label63.Text = "Toplam Puan"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BackColor = System.Drawing.Color.DimGray
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(631, 92)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(102, 18)
        Me.Label64.TabIndex = 158
        Me.Label64.Text = "Puan TL Karşılığı"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.BackColor = System.Drawing.Color.DimGray
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(990, 91)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(77, 18)
        Me.Label91.TabIndex = 192
        Me.Label91.Text = "Döviz.Top."
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label93
        '
        Me.Label93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label93.BackColor = System.Drawing.Color.DimGray
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(822, 65)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(78, 18)
        Me.Label93.TabIndex = 190
        Me.Label93.Text = "G.İskonto Top."
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label75.BackColor = System.Drawing.Color.DimGray
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Location = New System.Drawing.Point(990, 65)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(77, 18)
        Me.Label75.TabIndex = 181
        Me.Label75.Text = "Ö.i.v. Toplam"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.BackColor = System.Drawing.Color.DimGray
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.White
        Me.Label73.Location = New System.Drawing.Point(822, 27)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(78, 18)
        Me.Label73.TabIndex = 179
        Me.Label73.Text = "Toplam"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(990, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 18)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Genel Toplam"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ComboBox14.Location = New System.Drawing.Point(72, 24)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(108, 21)
        Me.ComboBox14.TabIndex = 164
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DimGray
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(990, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 18)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "Kdv Toplamı"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label54.Location = New System.Drawing.Point(3, 24)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(65, 20)
        Me.Label54.TabIndex = 163
        Me.Label54.Text = "S.Personel"
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.DimGray
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(990, 27)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(77, 18)
        Me.Label52.TabIndex = 160
        Me.Label52.Text = "ÖTV Toplamı"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(822, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 18)
        Me.Label18.TabIndex = 110
        Me.Label18.Text = "K.İskonto Top."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.DimGray
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(822, 91)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(78, 18)
        Me.Label33.TabIndex = 126
        Me.Label33.Text = "Ara Toplam"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button8
        '
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(449, 94)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(121, 37)
        Me.Button8.TabIndex = 21
        Me.Button8.Tag = "0"
        Me.Button8.Text = "&Kapat"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(186, 49)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 20)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Yazıcı"
        '
        'H_Islem
        '
        Me.H_Islem.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.H_Islem.Appearance.ForeColor = System.Drawing.Color.Black
        Me.H_Islem.Appearance.Options.UseFont = True
        Me.H_Islem.Appearance.Options.UseForeColor = True
        Me.H_Islem.Location = New System.Drawing.Point(451, 26)
        Me.H_Islem.LookAndFeel.SkinName = "Lilian"
        Me.H_Islem.LookAndFeel.UseDefaultLookAndFeel = False
        Me.H_Islem.Name = "H_Islem"
        Me.H_Islem.Size = New System.Drawing.Size(120, 25)
        Me.H_Islem.TabIndex = 195
        Me.H_Islem.Text = "İşlemi Gerçekleştir."
        '
        'H_Combo
        '
        Me.H_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.H_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_Combo.Location = New System.Drawing.Point(259, 27)
        Me.H_Combo.Name = "H_Combo"
        Me.H_Combo.Size = New System.Drawing.Size(186, 21)
        Me.H_Combo.TabIndex = 194
        '
        'H_Label
        '
        Me.H_Label.Location = New System.Drawing.Point(185, 27)
        Me.H_Label.Name = "H_Label"
        Me.H_Label.Size = New System.Drawing.Size(69, 20)
        Me.H_Label.TabIndex = 193
        Me.H_Label.Text = "Hızlı İşlem"
        '
        'Button11
        '
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(5, 94)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(63, 37)
        Me.Button11.TabIndex = 18
        Me.Button11.Text = "&Yeni"
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.Appearance.Options.UseTextOptions = True
        Me.BFis_Kaydet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.BFis_Kaydet.Image = CType(resources.GetObject("BFis_Kaydet.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(72, 94)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(107, 37)
        Me.BFis_Kaydet.TabIndex = 10
        Me.BFis_Kaydet.Text = "Onayla"
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox13.Location = New System.Drawing.Point(259, 51)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(93, 22)
        Me.ComboBox13.TabIndex = 162
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(258, 108)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(93, 20)
        Me.TextBox20.TabIndex = 105
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button23
        '
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = True
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.Location = New System.Drawing.Point(357, 94)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(86, 37)
        Me.Button23.TabIndex = 118
        Me.Button23.Text = "&Yazdır"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me.Label43)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.sg1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1160, 20)
        Me.Panel1.TabIndex = 80
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(602, 4)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(116, 16)
        Me.Label88.TabIndex = 136
        Me.Label88.Text = "[Ins]  Kalem Ekle"
        '
        'Button32
        '
        Me.Button32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button32.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button32.Appearance.ForeColor = System.Drawing.Color.Red
        Me.Button32.Appearance.Options.UseFont = True
        Me.Button32.Appearance.Options.UseForeColor = True
        Me.Button32.Location = New System.Drawing.Point(1058, -2)
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(99, 24)
        Me.Button32.TabIndex = 135
        Me.Button32.Text = "Seri &Lot Çıkışı"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(498, 4)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(114, 16)
        Me.Label50.TabIndex = 134
        Me.Label50.Text = "[F7] Stok Miktarları"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(405, 4)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 16)
        Me.Label43.TabIndex = 133
        Me.Label43.Text = "[F6]  Brm.Fiy.Bul"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(270, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(132, 16)
        Me.Label42.TabIndex = 131
        Me.Label42.Text = "[F4]  Birim / Döviz Çevir"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(185, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(79, 16)
        Me.Label41.TabIndex = 130
        Me.Label41.Text = "[F3]  Fiyat Bilgi"
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(102, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(80, 18)
        Me.CheckBox1.TabIndex = 126
        Me.CheckBox1.Text = "Fat.Kal.Bir."
        '
        'sg1
        '
        Me.sg1.Checked = True
        Me.sg1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.sg1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sg1.ForeColor = System.Drawing.Color.White
        Me.sg1.Location = New System.Drawing.Point(2, 2)
        Me.sg1.Name = "sg1"
        Me.sg1.Size = New System.Drawing.Size(94, 18)
        Me.sg1.TabIndex = 125
        Me.sg1.Text = "Sürekli giriş"
        '
        'ComboBox25
        '
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox25.Location = New System.Drawing.Point(358, 51)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(85, 21)
        Me.ComboBox25.TabIndex = 199
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem12, Me.MenuItem41, Me.MenuItem7, Me.MenuItem14, Me.MenuItem15, Me.MenuItem8, Me.MenuItem39, Me.MenuItem9, Me.MenuItem10, Me.MenuItem13, Me.MenuItem1, Me.MenuItem26, Me.MenuItem43, Me.MenuItem2, Me.MenuItem11, Me.MenuItem16, Me.MenuItem18, Me.MenuItem27, Me.MenuItem42, Me.MenuItem28, Me.MenuItem30, Me.MenuItem29, Me.MenuItem31, Me.MenuItem17, Me.MenuItem32, Me.MenuItem40, Me.MenuItem50})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Detay Bilgi"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "İrsaliye Bağlantıları"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "Sipariş Bağlantıları"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "Taksitli Satış"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 4
        Me.MenuItem12.Text = "Stok Hareketleri"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 5
        Me.MenuItem41.Text = "(F7) Stok Miktarları"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "Ek Notlar"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 7
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem51, Me.MenuItem52})
        Me.MenuItem14.Text = "Muhasebe İşlemleri"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 0
        Me.MenuItem51.Text = "Faturayı Muhasebeleştir"
        '
        'MenuItem52
        '
        Me.MenuItem52.Index = 1
        Me.MenuItem52.Text = "Muhasebe Fişini Yazdır"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 8
        Me.MenuItem15.Text = "KDV Tevkifatı Uygula"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 9
        Me.MenuItem8.Text = "-"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 10
        Me.MenuItem39.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Miktar_Yay, Me.BrmFiyat_Yay, Me.Kdv_Yay, Me.Iskonto_Yay, Me.Aciklama_Yay})
        Me.MenuItem39.Text = "Değeri Yay"
        '
        'Miktar_Yay
        '
        Me.Miktar_Yay.Index = 0
        Me.Miktar_Yay.Tag = "1"
        Me.Miktar_Yay.Text = "Miktar"
        '
        'BrmFiyat_Yay
        '
        Me.BrmFiyat_Yay.Index = 1
        Me.BrmFiyat_Yay.Tag = "2"
        Me.BrmFiyat_Yay.Text = "Birim Fiyat"
        '
        'Kdv_Yay
        '
        Me.Kdv_Yay.Index = 2
        Me.Kdv_Yay.Tag = "3"
        Me.Kdv_Yay.Text = "Kdv"
        '
        'Iskonto_Yay
        '
        Me.Iskonto_Yay.Index = 3
        Me.Iskonto_Yay.Tag = "4"
        Me.Iskonto_Yay.Text = "İskonto"
        '
        'Aciklama_Yay
        '
        Me.Aciklama_Yay.Index = 4
        Me.Aciklama_Yay.Tag = "5"
        Me.Aciklama_Yay.Text = "Satır Açıklama"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 11
        Me.MenuItem9.Text = "Tüm Satırları Seç"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 12
        Me.MenuItem10.Text = "Tüm Satırları Bırak"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 13
        Me.MenuItem13.Text = "-"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 14
        Me.MenuItem1.Text = "Seçilenleri Sil"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 15
        Me.MenuItem26.Text = "Seçilenlere Personel Ata"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 16
        Me.MenuItem43.Text = "Seçilenlerin Gruplarını Güncelle"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 17
        Me.MenuItem2.Text = "Stok Kart  Fiyatlarını Güncelle"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 18
        Me.MenuItem11.Text = "Seçilenleri Duyuru Listesine Ekle"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 19
        Me.MenuItem16.Text = "Fiş İçerisinde Arama"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 20
        Me.MenuItem18.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 21
        Me.MenuItem27.Text = "Sorulan Ürünler"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 22
        Me.MenuItem42.Text = "Verilen Sipariş Oluştur"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 23
        Me.MenuItem28.Text = "Fiyatları % Arttır"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 24
        Me.MenuItem30.Text = "Fiyat % Artışını Geri Al"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 25
        Me.MenuItem29.Text = "Fiyatları % Eksilt"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 26
        Me.MenuItem31.Text = "Ajandaya Kaydet"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 27
        Me.MenuItem17.Text = "Belgeyi Yedekle"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 28
        Me.MenuItem32.Text = "Fatura Karlılık Durumu"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 29
        Me.MenuItem40.Text = "Stok Yeterlilik Durumu"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 30
        Me.MenuItem50.Text = "Araya Satır Ekle"
        '
        'ContextMenu4
        '
        Me.ContextMenu4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem45, Me.MenuItem46, Me.MenuItem47, Me.MenuItem48, Me.MenuItem49})
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 0
        Me.MenuItem45.Text = "Girilecek Miktar Kadar Bas"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 1
        Me.MenuItem46.Text = "Faturadaki Miktar Kadar Bas"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 2
        Me.MenuItem47.Text = "-"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 3
        Me.MenuItem48.Text = "Girilecek Miktar Kadar Grafik Bas"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 4
        Me.MenuItem49.Text = "Faturadaki Miktar Kadar Grafik Bas"
        '
        'FATURA_SAT_BAR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1166, 612)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FATURA_SAT_BAR"
        Me.Text = "Hızlı Satış Faturası"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GBKDVT.ResumeLayout(False)
        Me.GBKDVT.PerformLayout()
        Me.S_GRP_GUN.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GRP_DOku.ResumeLayout(False)
        Me.GRP_DOku.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
