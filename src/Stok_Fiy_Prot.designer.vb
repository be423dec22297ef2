Partial Class Stok_Fiy_Prot
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Stok_Fiy_Prot))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.B_SEC = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_INCELE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YAZDIR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_DUZELT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.Tm_Arama = New eyaz.Tmetin()
        Me.CB_Kriter = New System.Windows.Forms.ComboBox()
        Me.CB_Alanlar = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TNsayi3 = New eyaz.TNsayi()
        Me.TNsayi4 = New eyaz.TNsayi()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TNsayi6 = New eyaz.TNsayi()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LBL_FPOL = New System.Windows.Forms.Label()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.TNsayi5 = New eyaz.TNsayi()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LBL_SID = New System.Windows.Forms.Label()
        Me.TN_SFIY = New eyaz.TNsayi()
        Me.SGruplar1 = New SGruplar()
        Me.LBL_SFIY = New System.Windows.Forms.Label()
        Me.LB_SID = New System.Windows.Forms.Label()
        Me.BT_SID = New DevExpress.XtraEditors.SimpleButton()
        Me.TB_SID = New eyaz.Tmetin()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LBL_CID = New System.Windows.Forms.Label()
        Me.LBL_CGRUP = New System.Windows.Forms.Label()
        Me.LB_CID = New System.Windows.Forms.Label()
        Me.BT_CID = New DevExpress.XtraEditors.SimpleButton()
        Me.TB_CID = New eyaz.Tmetin()
        Me.TM_CGRUP = New System.Windows.Forms.TextBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.LBL_KOD = New System.Windows.Forms.Label()
        Me.TM_KOD = New eyaz.Tmetin()
        Me.LBL_ADI = New System.Windows.Forms.Label()
        Me.TM_ADI = New eyaz.Tmetin()
        Me.LBL_BTAR = New System.Windows.Forms.Label()
        Me.TB_BTAR = New eyaz.TbTarih()
        Me.LBL_STAR = New System.Windows.Forms.Label()
        Me.TB_STAR = New eyaz.TbTarih()
        Me.LBL_TUR = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Chb_Sgir = New System.Windows.Forms.CheckBox()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.L_GRUP5 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1131, 525)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1123, 499)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1117, 382)
        Me.Panel2.TabIndex = 3
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1115, 380)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.B_SEC)
        Me.Panel3.Controls.Add(Me.B_CIKIS)
        Me.Panel3.Controls.Add(Me.B_INCELE)
        Me.Panel3.Controls.Add(Me.B_SIL)
        Me.Panel3.Controls.Add(Me.B_YAZDIR)
        Me.Panel3.Controls.Add(Me.B_DUZELT)
        Me.Panel3.Controls.Add(Me.B_EKLE)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 442)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1117, 54)
        Me.Panel3.TabIndex = 2
        '
        'B_SEC
        '
        Me.B_SEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_SEC.Enabled = False
        Me.B_SEC.Image = My.Resources.Resources.sec
        Me.B_SEC.Location = New System.Drawing.Point(2, 1)
        Me.B_SEC.LookAndFeel.SkinName = "Lilian"
        Me.B_SEC.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SEC.Name = "B_SEC"
        Me.B_SEC.Size = New System.Drawing.Size(101, 49)
        Me.B_SEC.TabIndex = 178
        Me.B_SEC.Text = "&Seç"
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(1014, 1)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(101, 49)
        Me.B_CIKIS.TabIndex = 172
        Me.B_CIKIS.Text = "Çıkış"
        '
        'B_INCELE
        '
        Me.B_INCELE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_INCELE.Image = My.Resources.Resources.duzelt
        Me.B_INCELE.Location = New System.Drawing.Point(317, 1)
        Me.B_INCELE.LookAndFeel.SkinName = "Lilian"
        Me.B_INCELE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_INCELE.Name = "B_INCELE"
        Me.B_INCELE.Size = New System.Drawing.Size(101, 49)
        Me.B_INCELE.TabIndex = 177
        Me.B_INCELE.Text = "&İncele"
        '
        'B_SIL
        '
        Me.B_SIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_SIL.Image = My.Resources.Resources.sil
        Me.B_SIL.Location = New System.Drawing.Point(560, 1)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(101, 49)
        Me.B_SIL.TabIndex = 176
        Me.B_SIL.Text = "Sil"
        '
        'B_YAZDIR
        '
        Me.B_YAZDIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YAZDIR.Image = My.Resources.Resources.rapor
        Me.B_YAZDIR.Location = New System.Drawing.Point(423, 1)
        Me.B_YAZDIR.LookAndFeel.SkinName = "Lilian"
        Me.B_YAZDIR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YAZDIR.Name = "B_YAZDIR"
        Me.B_YAZDIR.Size = New System.Drawing.Size(101, 49)
        Me.B_YAZDIR.TabIndex = 175
        Me.B_YAZDIR.Text = "&Yazdır"
        '
        'B_DUZELT
        '
        Me.B_DUZELT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_DUZELT.Image = My.Resources.Resources.duzelt
        Me.B_DUZELT.Location = New System.Drawing.Point(212, 1)
        Me.B_DUZELT.LookAndFeel.SkinName = "Lilian"
        Me.B_DUZELT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DUZELT.Name = "B_DUZELT"
        Me.B_DUZELT.Size = New System.Drawing.Size(101, 49)
        Me.B_DUZELT.TabIndex = 174
        Me.B_DUZELT.Text = "&Düzelt"
        '
        'B_EKLE
        '
        Me.B_EKLE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_EKLE.Image = My.Resources.Resources.ekle
        Me.B_EKLE.Location = New System.Drawing.Point(107, 1)
        Me.B_EKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(101, 49)
        Me.B_EKLE.TabIndex = 173
        Me.B_EKLE.Text = "&Ekle"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Controls.Add(Me.Tm_Arama)
        Me.Panel1.Controls.Add(Me.CB_Kriter)
        Me.Panel1.Controls.Add(Me.CB_Alanlar)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1117, 57)
        Me.Panel1.TabIndex = 0
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(1014, 4)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(101, 49)
        Me.B_BUL.TabIndex = 10
        Me.B_BUL.Text = "&Bul"
        '
        'Tm_Arama
        '
        Me.Tm_Arama.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tm_Arama.BackColor = System.Drawing.Color.White
        Me.Tm_Arama.Location = New System.Drawing.Point(275, 26)
        Me.Tm_Arama.Name = "Tm_Arama"
        Me.Tm_Arama.Size = New System.Drawing.Size(733, 24)
        Me.Tm_Arama.TabIndex = 16
        '
        'CB_Kriter
        '
        Me.CB_Kriter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Kriter.FormattingEnabled = True
        Me.CB_Kriter.Location = New System.Drawing.Point(170, 27)
        Me.CB_Kriter.Name = "CB_Kriter"
        Me.CB_Kriter.Size = New System.Drawing.Size(99, 21)
        Me.CB_Kriter.TabIndex = 15
        '
        'CB_Alanlar
        '
        Me.CB_Alanlar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Alanlar.FormattingEnabled = True
        Me.CB_Alanlar.Location = New System.Drawing.Point(7, 27)
        Me.CB_Alanlar.Name = "CB_Alanlar"
        Me.CB_Alanlar.Size = New System.Drawing.Size(157, 21)
        Me.CB_Alanlar.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(275, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(733, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Aranılan İfade"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(170, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Kriter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Arama Yapılacak Alan Seçimi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1123, 499)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.CbM_Sube)
        Me.Panel5.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.ComboBox1)
        Me.Panel5.Controls.Add(Me.LBL_KOD)
        Me.Panel5.Controls.Add(Me.TM_KOD)
        Me.Panel5.Controls.Add(Me.LBL_ADI)
        Me.Panel5.Controls.Add(Me.TM_ADI)
        Me.Panel5.Controls.Add(Me.LBL_BTAR)
        Me.Panel5.Controls.Add(Me.TB_BTAR)
        Me.Panel5.Controls.Add(Me.LBL_STAR)
        Me.Panel5.Controls.Add(Me.TB_STAR)
        Me.Panel5.Controls.Add(Me.LBL_TUR)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1117, 406)
        Me.Panel5.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ComboBox4)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TNsayi3)
        Me.GroupBox3.Controls.Add(Me.TNsayi4)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.TNsayi6)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.LBL_FPOL)
        Me.GroupBox3.Controls.Add(Me.TNsayi2)
        Me.GroupBox3.Controls.Add(Me.TNsayi5)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.TNsayi1)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(31, 285)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(493, 100)
        Me.GroupBox3.TabIndex = 240
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fiyat Protokolü"
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox4.ItemHeight = 15
        Me.ComboBox4.Location = New System.Drawing.Point(117, 14)
        Me.ComboBox4.MaxLength = 10
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(363, 23)
        Me.ComboBox4.TabIndex = 95
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(148, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 20)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = "İsk. (2)"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label16.Location = New System.Drawing.Point(350, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(15, 21)
        Me.Label16.TabIndex = 221
        Me.Label16.Text = "+"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label9.Location = New System.Drawing.Point(133, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 21)
        Me.Label9.TabIndex = 212
        Me.Label9.Text = "+"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TNsayi3
        '
        Me.TNsayi3.BackColor = System.Drawing.Color.White
        Me.TNsayi3.Location = New System.Drawing.Point(151, 64)
        Me.TNsayi3.Name = "TNsayi3"
        Me.TNsayi3.Size = New System.Drawing.Size(50, 24)
        Me.TNsayi3.TabIndex = 210
        '
        'TNsayi4
        '
        Me.TNsayi4.BackColor = System.Drawing.Color.White
        Me.TNsayi4.Location = New System.Drawing.Point(221, 64)
        Me.TNsayi4.Name = "TNsayi4"
        Me.TNsayi4.Size = New System.Drawing.Size(50, 24)
        Me.TNsayi4.TabIndex = 213
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(365, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 20)
        Me.Label17.TabIndex = 220
        Me.Label17.Text = "İsk. (5)"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label10.Location = New System.Drawing.Point(63, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 21)
        Me.Label10.TabIndex = 209
        Me.Label10.Text = "+"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(218, 41)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 20)
        Me.Label13.TabIndex = 214
        Me.Label13.Text = "İsk. (3)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(78, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 20)
        Me.Label8.TabIndex = 206
        Me.Label8.Text = "İsk. (1)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TNsayi6
        '
        Me.TNsayi6.BackColor = System.Drawing.Color.White
        Me.TNsayi6.Location = New System.Drawing.Point(368, 66)
        Me.TNsayi6.Name = "TNsayi6"
        Me.TNsayi6.Size = New System.Drawing.Size(50, 24)
        Me.TNsayi6.TabIndex = 219
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(203, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 21)
        Me.Label12.TabIndex = 215
        Me.Label12.Text = "+"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_FPOL
        '
        Me.LBL_FPOL.Location = New System.Drawing.Point(7, 14)
        Me.LBL_FPOL.Name = "LBL_FPOL"
        Me.LBL_FPOL.Size = New System.Drawing.Size(100, 20)
        Me.LBL_FPOL.TabIndex = 8
        Me.LBL_FPOL.Text = "Fiyat Politikası"
        Me.LBL_FPOL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.Location = New System.Drawing.Point(81, 62)
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.Size = New System.Drawing.Size(50, 24)
        Me.TNsayi2.TabIndex = 205
        '
        'TNsayi5
        '
        Me.TNsayi5.BackColor = System.Drawing.Color.White
        Me.TNsayi5.Location = New System.Drawing.Point(293, 64)
        Me.TNsayi5.Name = "TNsayi5"
        Me.TNsayi5.Size = New System.Drawing.Size(50, 24)
        Me.TNsayi5.TabIndex = 216
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label14.Location = New System.Drawing.Point(275, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 21)
        Me.Label14.TabIndex = 218
        Me.Label14.Text = "+"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Location = New System.Drawing.Point(10, 62)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(50, 24)
        Me.TNsayi1.TabIndex = 203
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(290, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 20)
        Me.Label15.TabIndex = 217
        Me.Label15.Text = "İsk. (4)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 20)
        Me.Label7.TabIndex = 204
        Me.Label7.Text = "İsk."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Button23)
        Me.GroupBox2.Controls.Add(Me.TextBox81)
        Me.GroupBox2.Controls.Add(Me.L_GRUP5)
        Me.GroupBox2.Controls.Add(Me.LBL_SID)
        Me.GroupBox2.Controls.Add(Me.TN_SFIY)
        Me.GroupBox2.Controls.Add(Me.SGruplar1)
        Me.GroupBox2.Controls.Add(Me.LBL_SFIY)
        Me.GroupBox2.Controls.Add(Me.LB_SID)
        Me.GroupBox2.Controls.Add(Me.BT_SID)
        Me.GroupBox2.Controls.Add(Me.TB_SID)
        Me.GroupBox2.Location = New System.Drawing.Point(530, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(581, 213)
        Me.GroupBox2.TabIndex = 239
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Stok Filtreleri"
        '
        'LBL_SID
        '
        Me.LBL_SID.Location = New System.Drawing.Point(6, 19)
        Me.LBL_SID.Name = "LBL_SID"
        Me.LBL_SID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_SID.TabIndex = 8
        Me.LBL_SID.Text = "Stok Kartı"
        Me.LBL_SID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TN_SFIY
        '
        Me.TN_SFIY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TN_SFIY.BackColor = System.Drawing.Color.White
        Me.TN_SFIY.Location = New System.Drawing.Point(116, 172)
        Me.TN_SFIY.Name = "TN_SFIY"
        Me.TN_SFIY.Size = New System.Drawing.Size(458, 24)
        Me.TN_SFIY.TabIndex = 12
        '
        'SGruplar1
        '
        Me.SGruplar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(25, 49)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(556, 100)
        Me.SGruplar1.TabIndex = 202
        '
        'LBL_SFIY
        '
        Me.LBL_SFIY.Location = New System.Drawing.Point(6, 176)
        Me.LBL_SFIY.Name = "LBL_SFIY"
        Me.LBL_SFIY.Size = New System.Drawing.Size(100, 20)
        Me.LBL_SFIY.TabIndex = 8
        Me.LBL_SFIY.Text = "Sabit Fiyat"
        Me.LBL_SFIY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_SID
        '
        Me.LB_SID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_SID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_SID.Location = New System.Drawing.Point(266, 19)
        Me.LB_SID.Name = "LB_SID"
        Me.LB_SID.Size = New System.Drawing.Size(315, 24)
        Me.LB_SID.TabIndex = 8
        Me.LB_SID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_SID
        '
        Me.BT_SID.Location = New System.Drawing.Point(216, 19)
        Me.BT_SID.LookAndFeel.SkinName = "Lilian"
        Me.BT_SID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_SID.Name = "BT_SID"
        Me.BT_SID.Size = New System.Drawing.Size(50, 24)
        Me.BT_SID.TabIndex = 10
        Me.BT_SID.Text = "..."
        '
        'TB_SID
        '
        Me.TB_SID.BackColor = System.Drawing.Color.White
        Me.TB_SID.Location = New System.Drawing.Point(116, 19)
        Me.TB_SID.Name = "TB_SID"
        Me.TB_SID.Size = New System.Drawing.Size(100, 24)
        Me.TB_SID.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LBL_CID)
        Me.GroupBox1.Controls.Add(Me.LBL_CGRUP)
        Me.GroupBox1.Controls.Add(Me.LB_CID)
        Me.GroupBox1.Controls.Add(Me.BT_CID)
        Me.GroupBox1.Controls.Add(Me.TB_CID)
        Me.GroupBox1.Controls.Add(Me.TM_CGRUP)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(31, 172)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 97)
        Me.GroupBox1.TabIndex = 238
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cari Filtreleri"
        '
        'LBL_CID
        '
        Me.LBL_CID.Location = New System.Drawing.Point(7, 31)
        Me.LBL_CID.Name = "LBL_CID"
        Me.LBL_CID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_CID.TabIndex = 8
        Me.LBL_CID.Text = "Cari Hesap"
        Me.LBL_CID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_CGRUP
        '
        Me.LBL_CGRUP.Location = New System.Drawing.Point(7, 58)
        Me.LBL_CGRUP.Name = "LBL_CGRUP"
        Me.LBL_CGRUP.Size = New System.Drawing.Size(100, 20)
        Me.LBL_CGRUP.TabIndex = 8
        Me.LBL_CGRUP.Text = "Cari Grup"
        Me.LBL_CGRUP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LB_CID
        '
        Me.LB_CID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_CID.Location = New System.Drawing.Point(267, 31)
        Me.LB_CID.Name = "LB_CID"
        Me.LB_CID.Size = New System.Drawing.Size(213, 24)
        Me.LB_CID.TabIndex = 8
        Me.LB_CID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BT_CID
        '
        Me.BT_CID.Location = New System.Drawing.Point(217, 31)
        Me.BT_CID.LookAndFeel.SkinName = "Lilian"
        Me.BT_CID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_CID.Name = "BT_CID"
        Me.BT_CID.Size = New System.Drawing.Size(50, 24)
        Me.BT_CID.TabIndex = 8
        Me.BT_CID.Text = "..."
        '
        'TB_CID
        '
        Me.TB_CID.BackColor = System.Drawing.Color.White
        Me.TB_CID.Location = New System.Drawing.Point(117, 31)
        Me.TB_CID.Name = "TB_CID"
        Me.TB_CID.Size = New System.Drawing.Size(100, 24)
        Me.TB_CID.TabIndex = 7
        '
        'TM_CGRUP
        '
        Me.TM_CGRUP.Location = New System.Drawing.Point(117, 60)
        Me.TM_CGRUP.Name = "TM_CGRUP"
        Me.TM_CGRUP.ReadOnly = True
        Me.TM_CGRUP.Size = New System.Drawing.Size(323, 20)
        Me.TM_CGRUP.TabIndex = 17
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(442, 60)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(38, 20)
        Me.SimpleButton1.TabIndex = 19
        Me.SimpleButton1.Text = "..."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(52, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 195
        Me.Label4.Text = "Geçerli Şubeler"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(162, 82)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(949, 25)
        Me.CbM_Sube.TabIndex = 194
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(531, 142)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(577, 24)
        Me.CheckBox2.TabIndex = 97
        Me.CheckBox2.Text = "Tüm Stok Kartları"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(31, 142)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(494, 24)
        Me.CheckBox1.TabIndex = 96
        Me.CheckBox1.Text = "Tüm Cari Hesap Kartları"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Satış", "Alış"})
        Me.ComboBox1.Location = New System.Drawing.Point(162, 110)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(949, 21)
        Me.ComboBox1.TabIndex = 16
        '
        'LBL_KOD
        '
        Me.LBL_KOD.Location = New System.Drawing.Point(52, 6)
        Me.LBL_KOD.Name = "LBL_KOD"
        Me.LBL_KOD.Size = New System.Drawing.Size(100, 20)
        Me.LBL_KOD.TabIndex = 8
        Me.LBL_KOD.Text = "Kodu"
        Me.LBL_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_KOD
        '
        Me.TM_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_KOD.BackColor = System.Drawing.Color.White
        Me.TM_KOD.Location = New System.Drawing.Point(162, 6)
        Me.TM_KOD.Name = "TM_KOD"
        Me.TM_KOD.Size = New System.Drawing.Size(949, 24)
        Me.TM_KOD.TabIndex = 0
        '
        'LBL_ADI
        '
        Me.LBL_ADI.Location = New System.Drawing.Point(52, 31)
        Me.LBL_ADI.Name = "LBL_ADI"
        Me.LBL_ADI.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ADI.TabIndex = 8
        Me.LBL_ADI.Text = "Adı"
        Me.LBL_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_ADI
        '
        Me.TM_ADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_ADI.BackColor = System.Drawing.Color.White
        Me.TM_ADI.Location = New System.Drawing.Point(162, 31)
        Me.TM_ADI.Name = "TM_ADI"
        Me.TM_ADI.Size = New System.Drawing.Size(949, 24)
        Me.TM_ADI.TabIndex = 1
        '
        'LBL_BTAR
        '
        Me.LBL_BTAR.Location = New System.Drawing.Point(52, 58)
        Me.LBL_BTAR.Name = "LBL_BTAR"
        Me.LBL_BTAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BTAR.TabIndex = 8
        Me.LBL_BTAR.Text = "Baş.Tarih"
        Me.LBL_BTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_BTAR
        '
        Me.TB_BTAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_BTAR.BackColor = System.Drawing.Color.White
        Me.TB_BTAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_BTAR.Location = New System.Drawing.Point(162, 58)
        Me.TB_BTAR.Name = "TB_BTAR"
        Me.TB_BTAR.Size = New System.Drawing.Size(363, 20)
        Me.TB_BTAR.TabIndex = 2
        '
        'LBL_STAR
        '
        Me.LBL_STAR.Location = New System.Drawing.Point(531, 57)
        Me.LBL_STAR.Name = "LBL_STAR"
        Me.LBL_STAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_STAR.TabIndex = 8
        Me.LBL_STAR.Text = "Son.Tarih"
        Me.LBL_STAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_STAR
        '
        Me.TB_STAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_STAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB_STAR.BackColor = System.Drawing.Color.White
        Me.TB_STAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_STAR.Location = New System.Drawing.Point(641, 57)
        Me.TB_STAR.Name = "TB_STAR"
        Me.TB_STAR.Size = New System.Drawing.Size(470, 20)
        Me.TB_STAR.TabIndex = 4
        '
        'LBL_TUR
        '
        Me.LBL_TUR.Location = New System.Drawing.Point(52, 109)
        Me.LBL_TUR.Name = "LBL_TUR"
        Me.LBL_TUR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TUR.TabIndex = 8
        Me.LBL_TUR.Text = "Protokol İşlem Türü"
        Me.LBL_TUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Chb_Sgir)
        Me.Panel6.Controls.Add(Me.B_KAYDET)
        Me.Panel6.Controls.Add(Me.B_YENI)
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 440)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1117, 56)
        Me.Panel6.TabIndex = 2
        '
        'Chb_Sgir
        '
        Me.Chb_Sgir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chb_Sgir.AutoSize = True
        Me.Chb_Sgir.Location = New System.Drawing.Point(223, 19)
        Me.Chb_Sgir.Name = "Chb_Sgir"
        Me.Chb_Sgir.Size = New System.Drawing.Size(81, 17)
        Me.Chb_Sgir.TabIndex = 176
        Me.Chb_Sgir.Text = "Sürekli Giriş"
        Me.Chb_Sgir.UseVisualStyleBackColor = True
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(110, 2)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(101, 49)
        Me.B_KAYDET.TabIndex = 175
        Me.B_KAYDET.Text = "&Kaydet"
        '
        'B_YENI
        '
        Me.B_YENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YENI.Image = My.Resources.Resources.yenile
        Me.B_YENI.Location = New System.Drawing.Point(3, 2)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(101, 49)
        Me.B_YENI.TabIndex = 174
        Me.B_YENI.Text = "&Yeni"
        '
        'B_KAPAT
        '
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(1013, 2)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(101, 49)
        Me.B_KAPAT.TabIndex = 173
        Me.B_KAPAT.Text = "&Geri Dön"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.LinkLabel1)
        Me.Panel4.Controls.Add(Me.KKON)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1117, 31)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(999, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 30)
        Me.PictureBox1.TabIndex = 89
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(1039, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 16)
        Me.LinkLabel1.TabIndex = 88
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'KKON
        '
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(1115, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button23
        '
        Me.Button23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button23.Location = New System.Drawing.Point(552, 146)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(26, 23)
        Me.Button23.TabIndex = 205
        Me.Button23.Text = "..."
        '
        'TextBox81
        '
        Me.TextBox81.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox81.Location = New System.Drawing.Point(118, 148)
        Me.TextBox81.MaxLength = 100
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.ReadOnly = True
        Me.TextBox81.Size = New System.Drawing.Size(427, 21)
        Me.TextBox81.TabIndex = 204
        '
        'L_GRUP5
        '
        Me.L_GRUP5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_GRUP5.ForeColor = System.Drawing.Color.DimGray
        Me.L_GRUP5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_GRUP5.Location = New System.Drawing.Point(34, 149)
        Me.L_GRUP5.Name = "L_GRUP5"
        Me.L_GRUP5.Size = New System.Drawing.Size(80, 20)
        Me.L_GRUP5.TabIndex = 203
        Me.L_GRUP5.Text = "Stok Grup5"
        Me.L_GRUP5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stok_Fiy_Prot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1131, 525)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Stok_Fiy_Prot"
        Me.Text = "Fiyat Protokolleri"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIKIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_EKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_DUZELT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YAZDIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Tm_Arama As eyaz.Tmetin
    Friend WithEvents CB_Kriter As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Alanlar As System.Windows.Forms.ComboBox
    Friend WithEvents B_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_INCELE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Chb_Sgir As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_KOD As System.Windows.Forms.Label
    Friend WithEvents TM_KOD As eyaz.Tmetin
    Friend WithEvents LBL_ADI As System.Windows.Forms.Label
    Friend WithEvents TM_ADI As eyaz.Tmetin
    Friend WithEvents LBL_BTAR As System.Windows.Forms.Label
    Friend WithEvents TB_BTAR As eyaz.TbTarih
    Friend WithEvents LBL_STAR As System.Windows.Forms.Label
    Friend WithEvents TB_STAR As eyaz.TbTarih
    Friend WithEvents LBL_TUR As System.Windows.Forms.Label
    Friend WithEvents LBL_CID As System.Windows.Forms.Label
    Friend WithEvents TB_CID As eyaz.Tmetin
    Friend WithEvents BT_CID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_CID As System.Windows.Forms.Label
    Friend WithEvents LBL_CGRUP As System.Windows.Forms.Label
    Friend WithEvents LBL_SID As System.Windows.Forms.Label
    Friend WithEvents TB_SID As eyaz.Tmetin
    Friend WithEvents BT_SID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_SID As System.Windows.Forms.Label
    Friend WithEvents LBL_FPOL As System.Windows.Forms.Label
    Friend WithEvents LBL_SFIY As System.Windows.Forms.Label
    Friend WithEvents TN_SFIY As eyaz.TNsayi
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TM_CGRUP As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
End Class
