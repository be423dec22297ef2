Partial Class CEKSENBOMAS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CEKSENBOMAS))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_TOPLUFIS = New DevExpress.XtraEditors.SimpleButton()
        Me.CMB_ETUR = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.B_SEC = New DevExpress.XtraEditors.SimpleButton()
        Me.B_INCELE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YAZDIR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_DUZELT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CbMs2 = New eyaz.CbMs()
        Me.CbMs1 = New eyaz.CbMs()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Tmetin4 = New eyaz.Tmetin()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Tmetin3 = New eyaz.Tmetin()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Tmetin1 = New eyaz.Tmetin()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Tmetin2 = New eyaz.Tmetin()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.cmbSiraliYazdir = New System.Windows.Forms.ComboBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_MYeri = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CB_MMerkez = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.B_F5 = New DevExpress.XtraEditors.SimpleButton()
        Me.CmbSube = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Cmb_Islem = New System.Windows.Forms.ComboBox()
        Me.ORT_VADE_TAR = New System.Windows.Forms.Label()
        Me.ORT_VADE = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.LBL_KOD = New System.Windows.Forms.Label()
        Me.TM_KOD = New eyaz.Tmetin()
        Me.LBL_ADI = New System.Windows.Forms.Label()
        Me.TM_ADI = New eyaz.Tmetin()
        Me.LBL_ISTAR = New System.Windows.Forms.Label()
        Me.TB_ISTAR = New eyaz.TbTarih()
        Me.LBL_CID = New System.Windows.Forms.Label()
        Me.TB_CID = New eyaz.Tmetin()
        Me.BT_CID = New DevExpress.XtraEditors.SimpleButton()
        Me.LB_CID = New System.Windows.Forms.Label()
        Me.LBL_BID = New System.Windows.Forms.Label()
        Me.TB_BID = New eyaz.Tmetin()
        Me.BT_BID = New DevExpress.XtraEditors.SimpleButton()
        Me.LB_BID = New System.Windows.Forms.Label()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.B_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EXT_YEDEKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.L_DEVIR = New System.Windows.Forms.Label()
        Me.B_ONAY = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.TN_ADET = New eyaz.TNsayi()
        Me.TN_PERYOT = New eyaz.TNsayi()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.L_TUTAR = New System.Windows.Forms.Label()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.LBL_TUTAR = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReporToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetaylıRaporToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MuhasebeİşlemleriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BordroyuMuhasebeleştirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MuhasebeFişiYazdırToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasrafMerkeziVeYeriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParçalıTahsilatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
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
        Me.TabControl1.Size = New System.Drawing.Size(1021, 611)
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
        Me.TabPage1.Size = New System.Drawing.Size(1013, 585)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 153)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1007, 375)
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
        Me.XGrid1.Size = New System.Drawing.Size(1005, 373)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.B_CIKIS)
        Me.Panel3.Controls.Add(Me.B_TOPLUFIS)
        Me.Panel3.Controls.Add(Me.CMB_ETUR)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.B_SEC)
        Me.Panel3.Controls.Add(Me.B_INCELE)
        Me.Panel3.Controls.Add(Me.B_SIL)
        Me.Panel3.Controls.Add(Me.B_YAZDIR)
        Me.Panel3.Controls.Add(Me.B_DUZELT)
        Me.Panel3.Controls.Add(Me.B_EKLE)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.ForeColor = System.Drawing.Color.DimGray
        Me.Panel3.Location = New System.Drawing.Point(3, 528)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1007, 54)
        Me.Panel3.TabIndex = 2
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(904, 1)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(101, 49)
        Me.B_CIKIS.TabIndex = 7
        Me.B_CIKIS.Text = "Çıkış"
        '
        'B_TOPLUFIS
        '
        Me.B_TOPLUFIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_TOPLUFIS.Appearance.Options.UseTextOptions = True
        Me.B_TOPLUFIS.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.B_TOPLUFIS.Image = My.Resources.Resources.ekle
        Me.B_TOPLUFIS.Location = New System.Drawing.Point(786, 1)
        Me.B_TOPLUFIS.LookAndFeel.SkinName = "Lilian"
        Me.B_TOPLUFIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_TOPLUFIS.Name = "B_TOPLUFIS"
        Me.B_TOPLUFIS.Size = New System.Drawing.Size(103, 49)
        Me.B_TOPLUFIS.TabIndex = 180
        Me.B_TOPLUFIS.Text = "Toplu İşlem Girişi"
        '
        'CMB_ETUR
        '
        Me.CMB_ETUR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_ETUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CMB_ETUR.FormattingEnabled = True
        Me.CMB_ETUR.Location = New System.Drawing.Point(77, 24)
        Me.CMB_ETUR.Name = "CMB_ETUR"
        Me.CMB_ETUR.Size = New System.Drawing.Size(297, 24)
        Me.CMB_ETUR.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(77, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(297, 20)
        Me.Label5.TabIndex = 179
        Me.Label5.Text = "Eklenecek Bordro Türü"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.B_SEC.Size = New System.Drawing.Size(69, 49)
        Me.B_SEC.TabIndex = 0
        Me.B_SEC.Text = "&Seç"
        '
        'B_INCELE
        '
        Me.B_INCELE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_INCELE.Image = My.Resources.Resources.duzelt
        Me.B_INCELE.Location = New System.Drawing.Point(540, 1)
        Me.B_INCELE.LookAndFeel.SkinName = "Lilian"
        Me.B_INCELE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_INCELE.Name = "B_INCELE"
        Me.B_INCELE.Size = New System.Drawing.Size(76, 49)
        Me.B_INCELE.TabIndex = 4
        Me.B_INCELE.Text = "&İncele"
        '
        'B_SIL
        '
        Me.B_SIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_SIL.Image = My.Resources.Resources.sil
        Me.B_SIL.Location = New System.Drawing.Point(622, 1)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(76, 49)
        Me.B_SIL.TabIndex = 5
        Me.B_SIL.Text = "Sil"
        '
        'B_YAZDIR
        '
        Me.B_YAZDIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YAZDIR.Image = My.Resources.Resources.rapor
        Me.B_YAZDIR.Location = New System.Drawing.Point(704, 1)
        Me.B_YAZDIR.LookAndFeel.SkinName = "Lilian"
        Me.B_YAZDIR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YAZDIR.Name = "B_YAZDIR"
        Me.B_YAZDIR.Size = New System.Drawing.Size(76, 49)
        Me.B_YAZDIR.TabIndex = 6
        Me.B_YAZDIR.Text = "&Yazdır"
        '
        'B_DUZELT
        '
        Me.B_DUZELT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_DUZELT.Image = My.Resources.Resources.duzelt
        Me.B_DUZELT.Location = New System.Drawing.Point(460, 1)
        Me.B_DUZELT.LookAndFeel.SkinName = "Lilian"
        Me.B_DUZELT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DUZELT.Name = "B_DUZELT"
        Me.B_DUZELT.Size = New System.Drawing.Size(76, 49)
        Me.B_DUZELT.TabIndex = 3
        Me.B_DUZELT.Text = "&Düzelt"
        '
        'B_EKLE
        '
        Me.B_EKLE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_EKLE.Image = My.Resources.Resources.ekle
        Me.B_EKLE.Location = New System.Drawing.Point(380, 1)
        Me.B_EKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(76, 49)
        Me.B_EKLE.TabIndex = 2
        Me.B_EKLE.Text = "&Ekle"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.CbMs2)
        Me.Panel1.Controls.Add(Me.CbMs1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Tmetin4)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Tmetin3)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Tmetin1)
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Tmetin2)
        Me.Panel1.Controls.Add(Me.SimpleButton4)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TbTarih2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.Color.DimGray
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1007, 150)
        Me.Panel1.TabIndex = 0
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(168, 7)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(730, 25)
        Me.CbMs2.TabIndex = 188
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(168, 117)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(730, 25)
        Me.CbMs1.TabIndex = 187
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 20)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "İşlem Şubesi Seçimi"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tmetin4
        '
        Me.Tmetin4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin4.BackColor = System.Drawing.Color.White
        Me.Tmetin4.Location = New System.Drawing.Point(718, 34)
        Me.Tmetin4.Name = "Tmetin4"
        Me.Tmetin4.Size = New System.Drawing.Size(180, 24)
        Me.Tmetin4.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(624, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 20)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Bordro Açıklama"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tmetin3
        '
        Me.Tmetin3.BackColor = System.Drawing.Color.White
        Me.Tmetin3.Location = New System.Drawing.Point(457, 34)
        Me.Tmetin3.Name = "Tmetin3"
        Me.Tmetin3.Size = New System.Drawing.Size(157, 24)
        Me.Tmetin3.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(381, 35)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 20)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "Bordro Nosu"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(4, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(158, 20)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Cari Hesap Kodu / Adı"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tmetin1
        '
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Location = New System.Drawing.Point(168, 64)
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.Size = New System.Drawing.Size(154, 24)
        Me.Tmetin1.TabIndex = 5
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(324, 64)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(50, 24)
        Me.SimpleButton3.TabIndex = 6
        Me.SimpleButton3.Text = "..."
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(375, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(523, 24)
        Me.Label8.TabIndex = 28
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(4, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(158, 20)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Banka Hesabı Kodu / Adı"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tmetin2
        '
        Me.Tmetin2.BackColor = System.Drawing.Color.White
        Me.Tmetin2.Location = New System.Drawing.Point(168, 89)
        Me.Tmetin2.Name = "Tmetin2"
        Me.Tmetin2.Size = New System.Drawing.Size(154, 24)
        Me.Tmetin2.TabIndex = 7
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(324, 89)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(50, 24)
        Me.SimpleButton4.TabIndex = 8
        Me.SimpleButton4.Text = "..."
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(375, 89)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(523, 24)
        Me.Label12.TabIndex = 26
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(275, 35)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(100, 23)
        Me.TbTarih2.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(4, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(159, 20)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "İşlem Tarih Aralığı"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(169, 35)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(100, 23)
        Me.TbTarih1.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Bulunacak Bordro Türü"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(904, 4)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(101, 141)
        Me.B_BUL.TabIndex = 9
        Me.B_BUL.Text = "&Bul"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1013, 585)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.cmbSiraliYazdir)
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.B_F5)
        Me.Panel5.Controls.Add(Me.CmbSube)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Button7)
        Me.Panel5.Controls.Add(Me.B_KAYDET)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.Button5)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Cmb_Islem)
        Me.Panel5.Controls.Add(Me.ORT_VADE_TAR)
        Me.Panel5.Controls.Add(Me.ORT_VADE)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.FTUR)
        Me.Panel5.Controls.Add(Me.LBL_KOD)
        Me.Panel5.Controls.Add(Me.TM_KOD)
        Me.Panel5.Controls.Add(Me.LBL_ADI)
        Me.Panel5.Controls.Add(Me.TM_ADI)
        Me.Panel5.Controls.Add(Me.LBL_ISTAR)
        Me.Panel5.Controls.Add(Me.TB_ISTAR)
        Me.Panel5.Controls.Add(Me.LBL_CID)
        Me.Panel5.Controls.Add(Me.TB_CID)
        Me.Panel5.Controls.Add(Me.BT_CID)
        Me.Panel5.Controls.Add(Me.LB_CID)
        Me.Panel5.Controls.Add(Me.LBL_BID)
        Me.Panel5.Controls.Add(Me.TB_BID)
        Me.Panel5.Controls.Add(Me.BT_BID)
        Me.Panel5.Controls.Add(Me.LB_BID)
        Me.Panel5.Controls.Add(Me.XGrid2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.ForeColor = System.Drawing.Color.DimGray
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1007, 492)
        Me.Panel5.TabIndex = 3
        '
        'cmbSiraliYazdir
        '
        Me.cmbSiraliYazdir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSiraliYazdir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSiraliYazdir.FormattingEnabled = True
        Me.cmbSiraliYazdir.Location = New System.Drawing.Point(929, 82)
        Me.cmbSiraliYazdir.Name = "cmbSiraliYazdir"
        Me.cmbSiraliYazdir.Size = New System.Drawing.Size(69, 21)
        Me.cmbSiraliYazdir.TabIndex = 105
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Controls.Add(Me.Label18)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.SimpleButton1)
        Me.Panel7.Controls.Add(Me.SimpleButton5)
        Me.Panel7.Controls.Add(Me.CB_MYeri)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.CB_MMerkez)
        Me.Panel7.Controls.Add(Me.Label23)
        Me.Panel7.Location = New System.Drawing.Point(273, 199)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(486, 197)
        Me.Panel7.TabIndex = 104
        Me.Panel7.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(21, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 154
        Me.Label18.Text = "Label18"
        Me.Label18.Visible = False
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.Location = New System.Drawing.Point(28, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(442, 43)
        Me.Label17.TabIndex = 153
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Image = My.Resources.Resources.cikis
        Me.SimpleButton1.Location = New System.Drawing.Point(342, 145)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(116, 49)
        Me.SimpleButton1.TabIndex = 152
        Me.SimpleButton1.Text = "Vazgeç"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Appearance.Options.UseTextOptions = True
        Me.SimpleButton5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton5.Image = CType(resources.GetObject("SimpleButton5.Image"), System.Drawing.Image)
        Me.SimpleButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton5.Location = New System.Drawing.Point(144, 145)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(128, 49)
        Me.SimpleButton5.TabIndex = 151
        Me.SimpleButton5.Text = "Kaydet"
        '
        'CB_MYeri
        '
        Me.CB_MYeri.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CB_MYeri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_MYeri.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_MYeri.Location = New System.Drawing.Point(151, 96)
        Me.CB_MYeri.Name = "CB_MYeri"
        Me.CB_MYeri.Size = New System.Drawing.Size(319, 24)
        Me.CB_MYeri.TabIndex = 148
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label22.Location = New System.Drawing.Point(28, 100)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 20)
        Me.Label22.TabIndex = 150
        Me.Label22.Text = "Masraf Yeri"
        '
        'CB_MMerkez
        '
        Me.CB_MMerkez.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CB_MMerkez.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_MMerkez.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_MMerkez.Location = New System.Drawing.Point(152, 66)
        Me.CB_MMerkez.Name = "CB_MMerkez"
        Me.CB_MMerkez.Size = New System.Drawing.Size(318, 24)
        Me.CB_MMerkez.TabIndex = 147
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label23.Location = New System.Drawing.Point(28, 71)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 20)
        Me.Label23.TabIndex = 149
        Me.Label23.Text = "Masraf Merkezi"
        '
        'B_F5
        '
        Me.B_F5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_F5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_F5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_F5.Appearance.Options.UseFont = True
        Me.B_F5.Appearance.Options.UseForeColor = True
        Me.B_F5.Image = My.Resources.Resources.yenile
        Me.B_F5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_F5.Location = New System.Drawing.Point(801, 25)
        Me.B_F5.LookAndFeel.SkinName = "Lilian"
        Me.B_F5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_F5.Name = "B_F5"
        Me.B_F5.Size = New System.Drawing.Size(49, 23)
        Me.B_F5.TabIndex = 103
        Me.B_F5.Text = "F5"
        '
        'CmbSube
        '
        Me.CmbSube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbSube.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSube.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CmbSube.ItemHeight = 16
        Me.CmbSube.Location = New System.Drawing.Point(426, 77)
        Me.CmbSube.Name = "CmbSube"
        Me.CmbSube.Size = New System.Drawing.Size(425, 24)
        Me.CmbSube.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(372, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 20)
        Me.Label3.TabIndex = 102
        Me.Label3.Text = "Şubesi"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Bordro Türü"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Appearance.Options.UseTextOptions = True
        Me.Button8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(929, 107)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(69, 49)
        Me.Button8.TabIndex = 100
        Me.Button8.Text = "&Sıralı Yazdır"
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button7.Location = New System.Drawing.Point(887, 436)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 49)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "İncele"
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(856, 79)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(67, 77)
        Me.B_KAYDET.TabIndex = 9
        Me.B_KAYDET.Text = "&Kaydet"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(824, 436)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 49)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "Düzelt"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(765, 436)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 49)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "&Ekle"
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(952, 436)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(49, 49)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "Sil"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(10, 436)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 49)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "Eklenecek İşlem Türünü Seçiniz."
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cmb_Islem
        '
        Me.Cmb_Islem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cmb_Islem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Islem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cmb_Islem.ItemHeight = 20
        Me.Cmb_Islem.Location = New System.Drawing.Point(140, 448)
        Me.Cmb_Islem.Name = "Cmb_Islem"
        Me.Cmb_Islem.Size = New System.Drawing.Size(619, 28)
        Me.Cmb_Islem.TabIndex = 10
        '
        'ORT_VADE_TAR
        '
        Me.ORT_VADE_TAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ORT_VADE_TAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ORT_VADE_TAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ORT_VADE_TAR.ForeColor = System.Drawing.Color.DimGray
        Me.ORT_VADE_TAR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ORT_VADE_TAR.Location = New System.Drawing.Point(856, 50)
        Me.ORT_VADE_TAR.Name = "ORT_VADE_TAR"
        Me.ORT_VADE_TAR.Size = New System.Drawing.Size(82, 25)
        Me.ORT_VADE_TAR.TabIndex = 93
        Me.ORT_VADE_TAR.Text = "../../...."
        Me.ORT_VADE_TAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ORT_VADE
        '
        Me.ORT_VADE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ORT_VADE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ORT_VADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ORT_VADE.ForeColor = System.Drawing.Color.DimGray
        Me.ORT_VADE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ORT_VADE.Location = New System.Drawing.Point(944, 50)
        Me.ORT_VADE.Name = "ORT_VADE"
        Me.ORT_VADE.Size = New System.Drawing.Size(54, 25)
        Me.ORT_VADE.TabIndex = 92
        Me.ORT_VADE.Text = "0"
        Me.ORT_VADE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(856, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 24)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "Ortalama Vade"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FTUR
        '
        Me.FTUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FTUR.ForeColor = System.Drawing.Color.Blue
        Me.FTUR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FTUR.Location = New System.Drawing.Point(120, 0)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(883, 24)
        Me.FTUR.TabIndex = 88
        Me.FTUR.Text = "BORDRO TÜRÜ"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_KOD
        '
        Me.LBL_KOD.Location = New System.Drawing.Point(10, 28)
        Me.LBL_KOD.Name = "LBL_KOD"
        Me.LBL_KOD.Size = New System.Drawing.Size(100, 20)
        Me.LBL_KOD.TabIndex = 8
        Me.LBL_KOD.Text = "Bordro Nosu"
        Me.LBL_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_KOD
        '
        Me.TM_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_KOD.BackColor = System.Drawing.Color.White
        Me.TM_KOD.Location = New System.Drawing.Point(120, 25)
        Me.TM_KOD.Name = "TM_KOD"
        Me.TM_KOD.Size = New System.Drawing.Size(679, 24)
        Me.TM_KOD.TabIndex = 0
        '
        'LBL_ADI
        '
        Me.LBL_ADI.Location = New System.Drawing.Point(10, 53)
        Me.LBL_ADI.Name = "LBL_ADI"
        Me.LBL_ADI.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ADI.TabIndex = 8
        Me.LBL_ADI.Text = "Açıklama"
        Me.LBL_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_ADI
        '
        Me.TM_ADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_ADI.BackColor = System.Drawing.Color.White
        Me.TM_ADI.Location = New System.Drawing.Point(120, 50)
        Me.TM_ADI.Name = "TM_ADI"
        Me.TM_ADI.Size = New System.Drawing.Size(730, 24)
        Me.TM_ADI.TabIndex = 1
        '
        'LBL_ISTAR
        '
        Me.LBL_ISTAR.Location = New System.Drawing.Point(10, 82)
        Me.LBL_ISTAR.Name = "LBL_ISTAR"
        Me.LBL_ISTAR.Size = New System.Drawing.Size(103, 20)
        Me.LBL_ISTAR.TabIndex = 8
        Me.LBL_ISTAR.Text = "Bordro Evrak Tarihi"
        Me.LBL_ISTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_ISTAR
        '
        Me.TB_ISTAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_ISTAR.BackColor = System.Drawing.Color.White
        Me.TB_ISTAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TB_ISTAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_ISTAR.Location = New System.Drawing.Point(120, 79)
        Me.TB_ISTAR.Name = "TB_ISTAR"
        Me.TB_ISTAR.Size = New System.Drawing.Size(219, 23)
        Me.TB_ISTAR.TabIndex = 3
        '
        'LBL_CID
        '
        Me.LBL_CID.Location = New System.Drawing.Point(10, 107)
        Me.LBL_CID.Name = "LBL_CID"
        Me.LBL_CID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_CID.TabIndex = 8
        Me.LBL_CID.Text = "Cari Hesap"
        Me.LBL_CID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_CID
        '
        Me.TB_CID.BackColor = System.Drawing.Color.White
        Me.TB_CID.Location = New System.Drawing.Point(120, 107)
        Me.TB_CID.Name = "TB_CID"
        Me.TB_CID.Size = New System.Drawing.Size(168, 24)
        Me.TB_CID.TabIndex = 5
        '
        'BT_CID
        '
        Me.BT_CID.Location = New System.Drawing.Point(289, 107)
        Me.BT_CID.LookAndFeel.SkinName = "Lilian"
        Me.BT_CID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_CID.Name = "BT_CID"
        Me.BT_CID.Size = New System.Drawing.Size(50, 24)
        Me.BT_CID.TabIndex = 6
        Me.BT_CID.Text = "..."
        '
        'LB_CID
        '
        Me.LB_CID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_CID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_CID.Location = New System.Drawing.Point(340, 107)
        Me.LB_CID.Name = "LB_CID"
        Me.LB_CID.Size = New System.Drawing.Size(510, 24)
        Me.LB_CID.TabIndex = 8
        Me.LB_CID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_BID
        '
        Me.LBL_BID.Location = New System.Drawing.Point(10, 132)
        Me.LBL_BID.Name = "LBL_BID"
        Me.LBL_BID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BID.TabIndex = 8
        Me.LBL_BID.Text = "Banka Hesabı"
        Me.LBL_BID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_BID
        '
        Me.TB_BID.BackColor = System.Drawing.Color.White
        Me.TB_BID.Location = New System.Drawing.Point(120, 132)
        Me.TB_BID.Name = "TB_BID"
        Me.TB_BID.Size = New System.Drawing.Size(168, 24)
        Me.TB_BID.TabIndex = 7
        '
        'BT_BID
        '
        Me.BT_BID.Location = New System.Drawing.Point(289, 132)
        Me.BT_BID.LookAndFeel.SkinName = "Lilian"
        Me.BT_BID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_BID.Name = "BT_BID"
        Me.BT_BID.Size = New System.Drawing.Size(50, 24)
        Me.BT_BID.TabIndex = 8
        Me.BT_BID.Text = "..."
        '
        'LB_BID
        '
        Me.LB_BID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_BID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_BID.Location = New System.Drawing.Point(340, 132)
        Me.LB_BID.Name = "LB_BID"
        Me.LB_BID.Size = New System.Drawing.Size(510, 24)
        Me.LB_BID.TabIndex = 8
        Me.LB_BID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(4, 162)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(997, 268)
        Me.XGrid2.TabIndex = 0
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Controls.Add(Me.B_EXT_YEDEKLE)
        Me.Panel6.Controls.Add(Me.L_DEVIR)
        Me.Panel6.Controls.Add(Me.B_ONAY)
        Me.Panel6.Controls.Add(Me.SimpleButton2)
        Me.Panel6.Controls.Add(Me.B_YENI)
        Me.Panel6.Controls.Add(Me.TN_ADET)
        Me.Panel6.Controls.Add(Me.TN_PERYOT)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.RadioButton2)
        Me.Panel6.Controls.Add(Me.RadioButton1)
        Me.Panel6.Controls.Add(Me.L_TUTAR)
        Me.Panel6.Controls.Add(Me.Button16)
        Me.Panel6.Controls.Add(Me.LBL_TUTAR)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.ForeColor = System.Drawing.Color.DimGray
        Me.Panel6.Location = New System.Drawing.Point(3, 526)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1007, 56)
        Me.Panel6.TabIndex = 2
        '
        'B_KAPAT
        '
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(887, 3)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(116, 49)
        Me.B_KAPAT.TabIndex = 5
        Me.B_KAPAT.Text = "&Geri Dön"
        '
        'B_EXT_YEDEKLE
        '
        Me.B_EXT_YEDEKLE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_EXT_YEDEKLE.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_EXT_YEDEKLE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_EXT_YEDEKLE.Appearance.Options.UseFont = True
        Me.B_EXT_YEDEKLE.Appearance.Options.UseForeColor = True
        Me.B_EXT_YEDEKLE.Image = CType(resources.GetObject("B_EXT_YEDEKLE.Image"), System.Drawing.Image)
        Me.B_EXT_YEDEKLE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_EXT_YEDEKLE.Location = New System.Drawing.Point(310, 3)
        Me.B_EXT_YEDEKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EXT_YEDEKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EXT_YEDEKLE.Name = "B_EXT_YEDEKLE"
        Me.B_EXT_YEDEKLE.Size = New System.Drawing.Size(116, 49)
        Me.B_EXT_YEDEKLE.TabIndex = 188
        Me.B_EXT_YEDEKLE.Text = "Yedekle"
        '
        'L_DEVIR
        '
        Me.L_DEVIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.L_DEVIR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_DEVIR.Location = New System.Drawing.Point(4, 3)
        Me.L_DEVIR.Name = "L_DEVIR"
        Me.L_DEVIR.Size = New System.Drawing.Size(40, 20)
        Me.L_DEVIR.TabIndex = 187
        Me.L_DEVIR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.L_DEVIR.Visible = False
        '
        'B_ONAY
        '
        Me.B_ONAY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_ONAY.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_ONAY.Appearance.Options.UseForeColor = True
        Me.B_ONAY.Appearance.Options.UseTextOptions = True
        Me.B_ONAY.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.B_ONAY.Image = CType(resources.GetObject("B_ONAY.Image"), System.Drawing.Image)
        Me.B_ONAY.Location = New System.Drawing.Point(3, 3)
        Me.B_ONAY.LookAndFeel.SkinName = "Lilian"
        Me.B_ONAY.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_ONAY.Name = "B_ONAY"
        Me.B_ONAY.Size = New System.Drawing.Size(101, 49)
        Me.B_ONAY.TabIndex = 0
        Me.B_ONAY.Text = "&Onayla"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton2.Image = My.Resources.Resources.rapor
        Me.SimpleButton2.Location = New System.Drawing.Point(204, 3)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 49)
        Me.SimpleButton2.TabIndex = 3
        Me.SimpleButton2.Text = "&Yazdir"
        '
        'B_YENI
        '
        Me.B_YENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YENI.Image = My.Resources.Resources.yenile
        Me.B_YENI.Location = New System.Drawing.Point(111, 3)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(87, 49)
        Me.B_YENI.TabIndex = 1
        Me.B_YENI.Text = "&Yeni"
        '
        'TN_ADET
        '
        Me.TN_ADET.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TN_ADET.BackColor = System.Drawing.Color.White
        Me.TN_ADET.Location = New System.Drawing.Point(615, 24)
        Me.TN_ADET.Name = "TN_ADET"
        Me.TN_ADET.Size = New System.Drawing.Size(58, 24)
        Me.TN_ADET.TabIndex = 186
        '
        'TN_PERYOT
        '
        Me.TN_PERYOT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TN_PERYOT.BackColor = System.Drawing.Color.White
        Me.TN_PERYOT.Location = New System.Drawing.Point(551, 23)
        Me.TN_PERYOT.Name = "TN_PERYOT"
        Me.TN_PERYOT.Size = New System.Drawing.Size(58, 24)
        Me.TN_PERYOT.TabIndex = 185
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(615, 3)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 20)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "Adet"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(551, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 20)
        Me.Label15.TabIndex = 183
        Me.Label15.Text = "Peryot"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.AutoEllipsis = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(495, 30)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton2.TabIndex = 182
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Ay"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.AutoEllipsis = True
        Me.RadioButton1.Location = New System.Drawing.Point(495, 7)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(50, 17)
        Me.RadioButton1.TabIndex = 181
        Me.RadioButton1.Text = "Gün"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'L_TUTAR
        '
        Me.L_TUTAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_TUTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_TUTAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_TUTAR.Location = New System.Drawing.Point(765, 25)
        Me.L_TUTAR.Name = "L_TUTAR"
        Me.L_TUTAR.Size = New System.Drawing.Size(116, 26)
        Me.L_TUTAR.TabIndex = 180
        Me.L_TUTAR.Text = "0.00"
        Me.L_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button16
        '
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Appearance.Options.UseTextOptions = True
        Me.Button16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button16.Location = New System.Drawing.Point(679, 3)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(80, 49)
        Me.Button16.TabIndex = 4
        Me.Button16.Text = "Sıralı Evrak Kopyala"
        '
        'LBL_TUTAR
        '
        Me.LBL_TUTAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_TUTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBL_TUTAR.Location = New System.Drawing.Point(765, 2)
        Me.LBL_TUTAR.Name = "LBL_TUTAR"
        Me.LBL_TUTAR.Size = New System.Drawing.Size(116, 22)
        Me.LBL_TUTAR.TabIndex = 8
        Me.LBL_TUTAR.Text = "Tutar"
        Me.LBL_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.LinkLabel1)
        Me.Panel4.Controls.Add(Me.KKON)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1007, 31)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(889, 1)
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
        Me.LinkLabel1.Location = New System.Drawing.Point(929, 6)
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
        Me.KKON.Size = New System.Drawing.Size(1005, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReporToolStripMenuItem, Me.DetaylıRaporToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(145, 48)
        '
        'ReporToolStripMenuItem
        '
        Me.ReporToolStripMenuItem.Name = "ReporToolStripMenuItem"
        Me.ReporToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ReporToolStripMenuItem.Text = "Rapor"
        '
        'DetaylıRaporToolStripMenuItem
        '
        Me.DetaylıRaporToolStripMenuItem.Name = "DetaylıRaporToolStripMenuItem"
        Me.DetaylıRaporToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.DetaylıRaporToolStripMenuItem.Text = "Detaylı Rapor"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MuhasebeİşlemleriToolStripMenuItem, Me.MasrafMerkeziVeYeriToolStripMenuItem, Me.ParçalıTahsilatToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(192, 70)
        '
        'MuhasebeİşlemleriToolStripMenuItem
        '
        Me.MuhasebeİşlemleriToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BordroyuMuhasebeleştirToolStripMenuItem, Me.MuhasebeFişiYazdırToolStripMenuItem})
        Me.MuhasebeİşlemleriToolStripMenuItem.Name = "MuhasebeİşlemleriToolStripMenuItem"
        Me.MuhasebeİşlemleriToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.MuhasebeİşlemleriToolStripMenuItem.Text = "Muhasebe İşlemleri"
        '
        'BordroyuMuhasebeleştirToolStripMenuItem
        '
        Me.BordroyuMuhasebeleştirToolStripMenuItem.Name = "BordroyuMuhasebeleştirToolStripMenuItem"
        Me.BordroyuMuhasebeleştirToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.BordroyuMuhasebeleştirToolStripMenuItem.Text = "Bordroyu Muhasebeleştir"
        '
        'MuhasebeFişiYazdırToolStripMenuItem
        '
        Me.MuhasebeFişiYazdırToolStripMenuItem.Name = "MuhasebeFişiYazdırToolStripMenuItem"
        Me.MuhasebeFişiYazdırToolStripMenuItem.Size = New System.Drawing.Size(206, 22)
        Me.MuhasebeFişiYazdırToolStripMenuItem.Text = "Muhasebe Fişi Yazdır"
        '
        'MasrafMerkeziVeYeriToolStripMenuItem
        '
        Me.MasrafMerkeziVeYeriToolStripMenuItem.Name = "MasrafMerkeziVeYeriToolStripMenuItem"
        Me.MasrafMerkeziVeYeriToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.MasrafMerkeziVeYeriToolStripMenuItem.Text = "Masraf Merkezi ve Yeri"
        '
        'ParçalıTahsilatToolStripMenuItem
        '
        Me.ParçalıTahsilatToolStripMenuItem.Name = "ParçalıTahsilatToolStripMenuItem"
        Me.ParçalıTahsilatToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ParçalıTahsilatToolStripMenuItem.Text = "Parçalı Tahsilat"
        '
        'CEKSENBOMAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1021, 611)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "CEKSENBOMAS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Çek Senet Bordrosu"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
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
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents B_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_INCELE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_KOD As System.Windows.Forms.Label
    Friend WithEvents TM_KOD As eyaz.Tmetin
    Friend WithEvents LBL_ADI As System.Windows.Forms.Label
    Friend WithEvents TM_ADI As eyaz.Tmetin
    Friend WithEvents LBL_ISTAR As System.Windows.Forms.Label
    Friend WithEvents TB_ISTAR As eyaz.TbTarih
    Friend WithEvents LBL_TUTAR As System.Windows.Forms.Label
    Friend WithEvents LBL_CID As System.Windows.Forms.Label
    Friend WithEvents TB_CID As eyaz.Tmetin
    Friend WithEvents BT_CID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_CID As System.Windows.Forms.Label
    Friend WithEvents LBL_BID As System.Windows.Forms.Label
    Friend WithEvents TB_BID As eyaz.Tmetin
    Friend WithEvents BT_BID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_BID As System.Windows.Forms.Label
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents ORT_VADE_TAR As System.Windows.Forms.Label
    Friend WithEvents ORT_VADE As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Cmb_Islem As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CMB_ETUR As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Tmetin4 As eyaz.Tmetin
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Tmetin3 As eyaz.Tmetin
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Tmetin1 As eyaz.Tmetin
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Tmetin2 As eyaz.Tmetin
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents L_TUTAR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_ONAY As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents CmbSube As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents B_F5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents TN_ADET As eyaz.TNsayi
    Friend WithEvents TN_PERYOT As eyaz.TNsayi
    Friend WithEvents L_DEVIR As System.Windows.Forms.Label
    Friend WithEvents B_TOPLUFIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_EXT_YEDEKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ReporToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetaylıRaporToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MuhasebeİşlemleriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BordroyuMuhasebeleştirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MuhasebeFişiYazdırToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasrafMerkeziVeYeriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents CB_MYeri As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CB_MMerkez As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ParçalıTahsilatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbSiraliYazdir As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
