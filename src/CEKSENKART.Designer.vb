Partial Class CEKSENKART
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CEKSENKART))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EXT_YEDEKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_DEVIR = New DevExpress.XtraEditors.SimpleButton()
        Me.GrpB_Tahsil = New System.Windows.Forms.GroupBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_KasBank = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.B_SEC = New DevExpress.XtraEditors.SimpleButton()
        Me.B_INCELE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YAZDIR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_DUZELT = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Tm_Arama = New eyaz.Tmetin()
        Me.CB_Kriter = New System.Windows.Forms.ComboBox()
        Me.CB_Alanlar = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid3 = New eyaz.XGrid()
        Me.LB_DURUM = New System.Windows.Forms.Label()
        Me.B_F5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.L_CSTUR = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.XGrid2 = New eyaz.XGrid()
        Me.TN_TCNO = New eyaz.Tmetin()
        Me.LBL_VTAR = New System.Windows.Forms.Label()
        Me.TB_VTAR = New eyaz.TbTarih()
        Me.LBL_TANTAR = New System.Windows.Forms.Label()
        Me.TB_TANTAR = New eyaz.TbTarih()
        Me.LBL_PNOSU = New System.Windows.Forms.Label()
        Me.TM_PNOSU = New eyaz.Tmetin()
        Me.LBL_ODEYER = New System.Windows.Forms.Label()
        Me.TM_ODEYER = New eyaz.Tmetin()
        Me.LBL_SERINO = New System.Windows.Forms.Label()
        Me.TM_SERINO = New eyaz.Tmetin()
        Me.LBL_BORCLU = New System.Windows.Forms.Label()
        Me.TM_BORCLU = New eyaz.Tmetin()
        Me.LBL_KEFIL1 = New System.Windows.Forms.Label()
        Me.TM_KEFIL1 = New eyaz.Tmetin()
        Me.LBL_KEFIL2 = New System.Windows.Forms.Label()
        Me.TM_KEFIL2 = New eyaz.Tmetin()
        Me.LBL_TUTAR = New System.Windows.Forms.Label()
        Me.TN_TUTAR = New eyaz.TNsayi()
        Me.LBL_BANKA = New System.Windows.Forms.Label()
        Me.TM_BANKA = New eyaz.Tmetin()
        Me.LBL_SUBESI = New System.Windows.Forms.Label()
        Me.TM_SUBESI = New eyaz.Tmetin()
        Me.LBL_HESABI = New System.Windows.Forms.Label()
        Me.TM_HESABI = New eyaz.Tmetin()
        Me.LBL_PULADET = New System.Windows.Forms.Label()
        Me.TN_PULADET = New eyaz.TNsayi()
        Me.LBL_BANKID = New System.Windows.Forms.Label()
        Me.TB_BANKID = New eyaz.Tmetin()
        Me.BT_BANKID = New DevExpress.XtraEditors.SimpleButton()
        Me.LB_BANKID = New System.Windows.Forms.Label()
        Me.LBL_DOVID = New System.Windows.Forms.Label()
        Me.CB_DOVID = New System.Windows.Forms.ComboBox()
        Me.LBL_DOVKUR = New System.Windows.Forms.Label()
        Me.TN_DOVKUR = New eyaz.TNsayi()
        Me.LBL_DOVTUT = New System.Windows.Forms.Label()
        Me.TN_DOVTUT = New eyaz.TNsayi()
        Me.LBL_VNO = New System.Windows.Forms.Label()
        Me.TM_VNO = New eyaz.Tmetin()
        Me.LBL_VDA = New System.Windows.Forms.Label()
        Me.TM_VDA = New eyaz.Tmetin()
        Me.LBL_TCNO = New System.Windows.Forms.Label()
        Me.LBL_IBAN = New System.Windows.Forms.Label()
        Me.TM_IBAN = New eyaz.Tmetin()
        Me.LBL_DURUMID = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.B_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_PTAHSIL = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_BRDAC = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SU_MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GrpB_Tahsil.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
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
        Me.TabControl1.Size = New System.Drawing.Size(1034, 629)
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
        Me.TabPage1.Size = New System.Drawing.Size(1026, 603)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 137)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1020, 409)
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
        Me.XGrid1.Size = New System.Drawing.Size(1018, 407)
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
        Me.Panel3.Controls.Add(Me.B_EXT_YEDEKLE)
        Me.Panel3.Controls.Add(Me.B_DEVIR)
        Me.Panel3.Controls.Add(Me.GrpB_Tahsil)
        Me.Panel3.Controls.Add(Me.B_SEC)
        Me.Panel3.Controls.Add(Me.B_INCELE)
        Me.Panel3.Controls.Add(Me.B_YAZDIR)
        Me.Panel3.Controls.Add(Me.B_DUZELT)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.ForeColor = System.Drawing.Color.DimGray
        Me.Panel3.Location = New System.Drawing.Point(3, 546)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1020, 54)
        Me.Panel3.TabIndex = 2
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(932, 1)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(86, 49)
        Me.B_CIKIS.TabIndex = 172
        Me.B_CIKIS.Text = "Çıkış"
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
        Me.B_EXT_YEDEKLE.Location = New System.Drawing.Point(454, 2)
        Me.B_EXT_YEDEKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EXT_YEDEKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EXT_YEDEKLE.Name = "B_EXT_YEDEKLE"
        Me.B_EXT_YEDEKLE.Size = New System.Drawing.Size(86, 49)
        Me.B_EXT_YEDEKLE.TabIndex = 189
        Me.B_EXT_YEDEKLE.Text = "Yedekle"
        '
        'B_DEVIR
        '
        Me.B_DEVIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_DEVIR.Appearance.Options.UseTextOptions = True
        Me.B_DEVIR.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.B_DEVIR.Image = My.Resources.Resources.ekle
        Me.B_DEVIR.Location = New System.Drawing.Point(364, 2)
        Me.B_DEVIR.LookAndFeel.SkinName = "Lilian"
        Me.B_DEVIR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DEVIR.Name = "B_DEVIR"
        Me.B_DEVIR.Size = New System.Drawing.Size(86, 49)
        Me.B_DEVIR.TabIndex = 180
        Me.B_DEVIR.Text = "Devir Ekle"
        '
        'GrpB_Tahsil
        '
        Me.GrpB_Tahsil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpB_Tahsil.BackColor = System.Drawing.Color.White
        Me.GrpB_Tahsil.Controls.Add(Me.SimpleButton2)
        Me.GrpB_Tahsil.Controls.Add(Me.L_KasBank)
        Me.GrpB_Tahsil.Controls.Add(Me.RadioButton2)
        Me.GrpB_Tahsil.Controls.Add(Me.RadioButton1)
        Me.GrpB_Tahsil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GrpB_Tahsil.Location = New System.Drawing.Point(545, 3)
        Me.GrpB_Tahsil.Name = "GrpB_Tahsil"
        Me.GrpB_Tahsil.Size = New System.Drawing.Size(382, 44)
        Me.GrpB_Tahsil.TabIndex = 179
        Me.GrpB_Tahsil.TabStop = False
        Me.GrpB_Tahsil.Text = "Tahsilat / Ödeme Yeri"
        Me.GrpB_Tahsil.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(341, 14)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(39, 25)
        Me.SimpleButton2.TabIndex = 51
        Me.SimpleButton2.Text = "..."
        '
        'L_KasBank
        '
        Me.L_KasBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_KasBank.BackColor = System.Drawing.Color.Gainsboro
        Me.L_KasBank.Location = New System.Drawing.Point(98, 17)
        Me.L_KasBank.Name = "L_KasBank"
        Me.L_KasBank.Size = New System.Drawing.Size(240, 21)
        Me.L_KasBank.TabIndex = 28
        Me.L_KasBank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(82, 17)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(10, 21)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Banka"
        Me.RadioButton2.UseVisualStyleBackColor = False
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(6, 17)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 21)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Kasa"
        Me.RadioButton1.UseVisualStyleBackColor = False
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
        Me.B_SEC.Size = New System.Drawing.Size(86, 49)
        Me.B_SEC.TabIndex = 178
        Me.B_SEC.Text = "&Seç"
        '
        'B_INCELE
        '
        Me.B_INCELE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_INCELE.Image = My.Resources.Resources.duzelt
        Me.B_INCELE.Location = New System.Drawing.Point(181, 1)
        Me.B_INCELE.LookAndFeel.SkinName = "Lilian"
        Me.B_INCELE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_INCELE.Name = "B_INCELE"
        Me.B_INCELE.Size = New System.Drawing.Size(86, 49)
        Me.B_INCELE.TabIndex = 177
        Me.B_INCELE.Text = "&İncele"
        '
        'B_YAZDIR
        '
        Me.B_YAZDIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YAZDIR.Image = My.Resources.Resources.rapor
        Me.B_YAZDIR.Location = New System.Drawing.Point(272, 1)
        Me.B_YAZDIR.LookAndFeel.SkinName = "Lilian"
        Me.B_YAZDIR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YAZDIR.Name = "B_YAZDIR"
        Me.B_YAZDIR.Size = New System.Drawing.Size(86, 49)
        Me.B_YAZDIR.TabIndex = 175
        Me.B_YAZDIR.Text = "&Yazdır"
        '
        'B_DUZELT
        '
        Me.B_DUZELT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_DUZELT.Image = My.Resources.Resources.duzelt
        Me.B_DUZELT.Location = New System.Drawing.Point(91, 1)
        Me.B_DUZELT.LookAndFeel.SkinName = "Lilian"
        Me.B_DUZELT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DUZELT.Name = "B_DUZELT"
        Me.B_DUZELT.Size = New System.Drawing.Size(86, 49)
        Me.B_DUZELT.TabIndex = 174
        Me.B_DUZELT.Text = "&Düzelt"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.TNsayi2)
        Me.Panel1.Controls.Add(Me.TNsayi1)
        Me.Panel1.Controls.Add(Me.TbTarih2)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Controls.Add(Me.Tm_Arama)
        Me.Panel1.Controls.Add(Me.CB_Kriter)
        Me.Panel1.Controls.Add(Me.CB_Alanlar)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.Color.DimGray
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1020, 134)
        Me.Panel1.TabIndex = 0
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(932, 4)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(86, 99)
        Me.B_BUL.TabIndex = 10
        Me.B_BUL.Text = "&Bul"
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(136, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(881, 24)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Tümü"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(4, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(133, 20)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Bulunacak Kart Durumu"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(833, 57)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(44, 45)
        Me.Button1.TabIndex = 50
        Me.Button1.Text = "+  Seç"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(883, 57)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(43, 45)
        Me.Button2.TabIndex = 51
        Me.Button2.Text = "- Bırak"
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(696, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 24)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "0"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gainsboro
        Me.Label9.Location = New System.Drawing.Point(696, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 20)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Bulunan Kayıt Sayısı"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(542, 79)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 24)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "0.00"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Location = New System.Drawing.Point(542, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Seçilenlerin Toplam Tutarı"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.Gainsboro
        Me.CheckBox2.Location = New System.Drawing.Point(275, 56)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(262, 20)
        Me.CheckBox2.TabIndex = 24
        Me.CheckBox2.Text = "Tutar Aralığı"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.CheckBox1.Location = New System.Drawing.Point(7, 57)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(262, 20)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "Vade Tarih Aralığı"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.Location = New System.Drawing.Point(409, 79)
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.Size = New System.Drawing.Size(127, 24)
        Me.TNsayi2.TabIndex = 22
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Location = New System.Drawing.Point(275, 79)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(127, 24)
        Me.TNsayi1.TabIndex = 21
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(139, 80)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(130, 23)
        Me.TbTarih2.TabIndex = 19
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(7, 80)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(130, 23)
        Me.TbTarih1.TabIndex = 17
        '
        'Tm_Arama
        '
        Me.Tm_Arama.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tm_Arama.BackColor = System.Drawing.Color.White
        Me.Tm_Arama.Location = New System.Drawing.Point(275, 26)
        Me.Tm_Arama.Name = "Tm_Arama"
        Me.Tm_Arama.Size = New System.Drawing.Size(653, 24)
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
        Me.Label3.Size = New System.Drawing.Size(636, 20)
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
        Me.TabPage2.Size = New System.Drawing.Size(1026, 603)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.LB_DURUM)
        Me.Panel5.Controls.Add(Me.B_F5)
        Me.Panel5.Controls.Add(Me.SimpleButton1)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.L_CSTUR)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.FTUR)
        Me.Panel5.Controls.Add(Me.XGrid2)
        Me.Panel5.Controls.Add(Me.TN_TCNO)
        Me.Panel5.Controls.Add(Me.LBL_VTAR)
        Me.Panel5.Controls.Add(Me.TB_VTAR)
        Me.Panel5.Controls.Add(Me.LBL_TANTAR)
        Me.Panel5.Controls.Add(Me.TB_TANTAR)
        Me.Panel5.Controls.Add(Me.LBL_PNOSU)
        Me.Panel5.Controls.Add(Me.TM_PNOSU)
        Me.Panel5.Controls.Add(Me.LBL_ODEYER)
        Me.Panel5.Controls.Add(Me.TM_ODEYER)
        Me.Panel5.Controls.Add(Me.LBL_SERINO)
        Me.Panel5.Controls.Add(Me.TM_SERINO)
        Me.Panel5.Controls.Add(Me.LBL_BORCLU)
        Me.Panel5.Controls.Add(Me.TM_BORCLU)
        Me.Panel5.Controls.Add(Me.LBL_KEFIL1)
        Me.Panel5.Controls.Add(Me.TM_KEFIL1)
        Me.Panel5.Controls.Add(Me.LBL_KEFIL2)
        Me.Panel5.Controls.Add(Me.TM_KEFIL2)
        Me.Panel5.Controls.Add(Me.LBL_TUTAR)
        Me.Panel5.Controls.Add(Me.TN_TUTAR)
        Me.Panel5.Controls.Add(Me.LBL_BANKA)
        Me.Panel5.Controls.Add(Me.TM_BANKA)
        Me.Panel5.Controls.Add(Me.LBL_SUBESI)
        Me.Panel5.Controls.Add(Me.TM_SUBESI)
        Me.Panel5.Controls.Add(Me.LBL_HESABI)
        Me.Panel5.Controls.Add(Me.TM_HESABI)
        Me.Panel5.Controls.Add(Me.LBL_PULADET)
        Me.Panel5.Controls.Add(Me.TN_PULADET)
        Me.Panel5.Controls.Add(Me.LBL_BANKID)
        Me.Panel5.Controls.Add(Me.TB_BANKID)
        Me.Panel5.Controls.Add(Me.BT_BANKID)
        Me.Panel5.Controls.Add(Me.LB_BANKID)
        Me.Panel5.Controls.Add(Me.LBL_DOVID)
        Me.Panel5.Controls.Add(Me.CB_DOVID)
        Me.Panel5.Controls.Add(Me.LBL_DOVKUR)
        Me.Panel5.Controls.Add(Me.TN_DOVKUR)
        Me.Panel5.Controls.Add(Me.LBL_DOVTUT)
        Me.Panel5.Controls.Add(Me.TN_DOVTUT)
        Me.Panel5.Controls.Add(Me.LBL_VNO)
        Me.Panel5.Controls.Add(Me.TM_VNO)
        Me.Panel5.Controls.Add(Me.LBL_VDA)
        Me.Panel5.Controls.Add(Me.TM_VDA)
        Me.Panel5.Controls.Add(Me.LBL_TCNO)
        Me.Panel5.Controls.Add(Me.LBL_IBAN)
        Me.Panel5.Controls.Add(Me.TM_IBAN)
        Me.Panel5.Controls.Add(Me.LBL_DURUMID)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.ForeColor = System.Drawing.Color.DimGray
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1020, 510)
        Me.Panel5.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Red
        Me.GroupBox1.Controls.Add(Me.SimpleButton3)
        Me.GroupBox1.Controls.Add(Me.XGrid3)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(588, 147)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(414, 200)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Emniyet Bilgisi"
        Me.GroupBox1.Visible = False
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Image = My.Resources.Resources.cikis
        Me.SimpleButton3.Location = New System.Drawing.Point(307, 162)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(101, 34)
        Me.SimpleButton3.TabIndex = 2
        Me.SimpleButton3.Text = "&Geri Dön"
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Location = New System.Drawing.Point(6, 19)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(402, 142)
        Me.XGrid3.TabIndex = 0
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'LB_DURUM
        '
        Me.LB_DURUM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_DURUM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_DURUM.Location = New System.Drawing.Point(638, 277)
        Me.LB_DURUM.Name = "LB_DURUM"
        Me.LB_DURUM.Size = New System.Drawing.Size(376, 22)
        Me.LB_DURUM.TabIndex = 23
        Me.LB_DURUM.Text = "-"
        Me.LB_DURUM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_F5
        '
        Me.B_F5.Location = New System.Drawing.Point(461, 66)
        Me.B_F5.LookAndFeel.SkinName = "Lilian"
        Me.B_F5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_F5.Name = "B_F5"
        Me.B_F5.Size = New System.Drawing.Size(32, 24)
        Me.B_F5.TabIndex = 93
        Me.B_F5.Text = "F5"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(461, 94)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(32, 24)
        Me.SimpleButton1.TabIndex = 92
        Me.SimpleButton1.Text = "..."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(11, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Kart Türü"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CSTUR
        '
        Me.L_CSTUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_CSTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_CSTUR.Location = New System.Drawing.Point(638, 252)
        Me.L_CSTUR.Name = "L_CSTUR"
        Me.L_CSTUR.Size = New System.Drawing.Size(376, 22)
        Me.L_CSTUR.TabIndex = 22
        Me.L_CSTUR.Text = "C/S"
        Me.L_CSTUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(528, 253)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "Evrak Türü"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FTUR
        '
        Me.FTUR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.FTUR.ForeColor = System.Drawing.Color.Blue
        Me.FTUR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FTUR.Location = New System.Drawing.Point(121, 2)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(792, 24)
        Me.FTUR.TabIndex = 88
        Me.FTUR.Text = "ÇEK/SENET"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(12, 305)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1001, 203)
        Me.XGrid2.TabIndex = 23
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'TN_TCNO
        '
        Me.TN_TCNO.BackColor = System.Drawing.Color.White
        Me.TN_TCNO.Location = New System.Drawing.Point(120, 172)
        Me.TN_TCNO.Name = "TN_TCNO"
        Me.TN_TCNO.Size = New System.Drawing.Size(373, 24)
        Me.TN_TCNO.TabIndex = 6
        '
        'LBL_VTAR
        '
        Me.LBL_VTAR.Location = New System.Drawing.Point(10, 41)
        Me.LBL_VTAR.Name = "LBL_VTAR"
        Me.LBL_VTAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_VTAR.TabIndex = 8
        Me.LBL_VTAR.Text = "Vade Tarihi"
        Me.LBL_VTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_VTAR
        '
        Me.TB_VTAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_VTAR.BackColor = System.Drawing.Color.White
        Me.TB_VTAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_VTAR.Location = New System.Drawing.Point(120, 41)
        Me.TB_VTAR.Name = "TB_VTAR"
        Me.TB_VTAR.Size = New System.Drawing.Size(113, 23)
        Me.TB_VTAR.TabIndex = 0
        '
        'LBL_TANTAR
        '
        Me.LBL_TANTAR.Location = New System.Drawing.Point(270, 41)
        Me.LBL_TANTAR.Name = "LBL_TANTAR"
        Me.LBL_TANTAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TANTAR.TabIndex = 8
        Me.LBL_TANTAR.Text = "Tanzim Tarihi"
        Me.LBL_TANTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_TANTAR
        '
        Me.TB_TANTAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_TANTAR.BackColor = System.Drawing.Color.White
        Me.TB_TANTAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_TANTAR.Location = New System.Drawing.Point(380, 41)
        Me.TB_TANTAR.Name = "TB_TANTAR"
        Me.TB_TANTAR.Size = New System.Drawing.Size(113, 23)
        Me.TB_TANTAR.TabIndex = 1
        '
        'LBL_PNOSU
        '
        Me.LBL_PNOSU.Location = New System.Drawing.Point(10, 66)
        Me.LBL_PNOSU.Name = "LBL_PNOSU"
        Me.LBL_PNOSU.Size = New System.Drawing.Size(100, 20)
        Me.LBL_PNOSU.TabIndex = 8
        Me.LBL_PNOSU.Text = "Pörtföy No"
        Me.LBL_PNOSU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_PNOSU
        '
        Me.TM_PNOSU.BackColor = System.Drawing.Color.White
        Me.TM_PNOSU.Location = New System.Drawing.Point(120, 66)
        Me.TM_PNOSU.Name = "TM_PNOSU"
        Me.TM_PNOSU.Size = New System.Drawing.Size(340, 24)
        Me.TM_PNOSU.TabIndex = 2
        '
        'LBL_ODEYER
        '
        Me.LBL_ODEYER.Location = New System.Drawing.Point(10, 94)
        Me.LBL_ODEYER.Name = "LBL_ODEYER"
        Me.LBL_ODEYER.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ODEYER.TabIndex = 8
        Me.LBL_ODEYER.Text = "Ödeme Yeri"
        Me.LBL_ODEYER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_ODEYER
        '
        Me.TM_ODEYER.BackColor = System.Drawing.Color.Gainsboro
        Me.TM_ODEYER.Location = New System.Drawing.Point(120, 94)
        Me.TM_ODEYER.Name = "TM_ODEYER"
        Me.TM_ODEYER.Size = New System.Drawing.Size(340, 24)
        Me.TM_ODEYER.TabIndex = 3
        '
        'LBL_SERINO
        '
        Me.LBL_SERINO.Location = New System.Drawing.Point(10, 119)
        Me.LBL_SERINO.Name = "LBL_SERINO"
        Me.LBL_SERINO.Size = New System.Drawing.Size(100, 20)
        Me.LBL_SERINO.TabIndex = 8
        Me.LBL_SERINO.Text = "Seri Nosu"
        Me.LBL_SERINO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_SERINO
        '
        Me.TM_SERINO.BackColor = System.Drawing.Color.White
        Me.TM_SERINO.Location = New System.Drawing.Point(120, 119)
        Me.TM_SERINO.Name = "TM_SERINO"
        Me.TM_SERINO.Size = New System.Drawing.Size(373, 24)
        Me.TM_SERINO.TabIndex = 4
        '
        'LBL_BORCLU
        '
        Me.LBL_BORCLU.Location = New System.Drawing.Point(10, 144)
        Me.LBL_BORCLU.Name = "LBL_BORCLU"
        Me.LBL_BORCLU.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BORCLU.TabIndex = 8
        Me.LBL_BORCLU.Text = "Borçlusu"
        Me.LBL_BORCLU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_BORCLU
        '
        Me.TM_BORCLU.BackColor = System.Drawing.Color.White
        Me.TM_BORCLU.Location = New System.Drawing.Point(120, 144)
        Me.TM_BORCLU.Name = "TM_BORCLU"
        Me.TM_BORCLU.Size = New System.Drawing.Size(373, 24)
        Me.TM_BORCLU.TabIndex = 5
        '
        'LBL_KEFIL1
        '
        Me.LBL_KEFIL1.Location = New System.Drawing.Point(528, 37)
        Me.LBL_KEFIL1.Name = "LBL_KEFIL1"
        Me.LBL_KEFIL1.Size = New System.Drawing.Size(100, 20)
        Me.LBL_KEFIL1.TabIndex = 8
        Me.LBL_KEFIL1.Text = "1.Kefili"
        Me.LBL_KEFIL1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_KEFIL1
        '
        Me.TM_KEFIL1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_KEFIL1.BackColor = System.Drawing.Color.White
        Me.TM_KEFIL1.Location = New System.Drawing.Point(638, 37)
        Me.TM_KEFIL1.Name = "TM_KEFIL1"
        Me.TM_KEFIL1.Size = New System.Drawing.Size(376, 24)
        Me.TM_KEFIL1.TabIndex = 13
        '
        'LBL_KEFIL2
        '
        Me.LBL_KEFIL2.Location = New System.Drawing.Point(528, 62)
        Me.LBL_KEFIL2.Name = "LBL_KEFIL2"
        Me.LBL_KEFIL2.Size = New System.Drawing.Size(100, 20)
        Me.LBL_KEFIL2.TabIndex = 8
        Me.LBL_KEFIL2.Text = "2.Kefili"
        Me.LBL_KEFIL2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_KEFIL2
        '
        Me.TM_KEFIL2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_KEFIL2.BackColor = System.Drawing.Color.White
        Me.TM_KEFIL2.Location = New System.Drawing.Point(638, 62)
        Me.TM_KEFIL2.Name = "TM_KEFIL2"
        Me.TM_KEFIL2.Size = New System.Drawing.Size(376, 24)
        Me.TM_KEFIL2.TabIndex = 14
        '
        'LBL_TUTAR
        '
        Me.LBL_TUTAR.Location = New System.Drawing.Point(362, 253)
        Me.LBL_TUTAR.Name = "LBL_TUTAR"
        Me.LBL_TUTAR.Size = New System.Drawing.Size(131, 20)
        Me.LBL_TUTAR.TabIndex = 8
        Me.LBL_TUTAR.Text = "TL Tutarı"
        Me.LBL_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TN_TUTAR
        '
        Me.TN_TUTAR.BackColor = System.Drawing.Color.White
        Me.TN_TUTAR.Location = New System.Drawing.Point(362, 276)
        Me.TN_TUTAR.Name = "TN_TUTAR"
        Me.TN_TUTAR.Size = New System.Drawing.Size(131, 24)
        Me.TN_TUTAR.TabIndex = 12
        '
        'LBL_BANKA
        '
        Me.LBL_BANKA.Location = New System.Drawing.Point(528, 144)
        Me.LBL_BANKA.Name = "LBL_BANKA"
        Me.LBL_BANKA.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BANKA.TabIndex = 8
        Me.LBL_BANKA.Text = "Bankası"
        Me.LBL_BANKA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_BANKA
        '
        Me.TM_BANKA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BANKA.BackColor = System.Drawing.Color.White
        Me.TM_BANKA.Location = New System.Drawing.Point(638, 144)
        Me.TM_BANKA.Name = "TM_BANKA"
        Me.TM_BANKA.Size = New System.Drawing.Size(376, 24)
        Me.TM_BANKA.TabIndex = 18
        '
        'LBL_SUBESI
        '
        Me.LBL_SUBESI.Location = New System.Drawing.Point(528, 172)
        Me.LBL_SUBESI.Name = "LBL_SUBESI"
        Me.LBL_SUBESI.Size = New System.Drawing.Size(100, 20)
        Me.LBL_SUBESI.TabIndex = 8
        Me.LBL_SUBESI.Text = "Şubesi"
        Me.LBL_SUBESI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_SUBESI
        '
        Me.TM_SUBESI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_SUBESI.BackColor = System.Drawing.Color.White
        Me.TM_SUBESI.Location = New System.Drawing.Point(638, 172)
        Me.TM_SUBESI.Name = "TM_SUBESI"
        Me.TM_SUBESI.Size = New System.Drawing.Size(376, 24)
        Me.TM_SUBESI.TabIndex = 19
        '
        'LBL_HESABI
        '
        Me.LBL_HESABI.Location = New System.Drawing.Point(528, 199)
        Me.LBL_HESABI.Name = "LBL_HESABI"
        Me.LBL_HESABI.Size = New System.Drawing.Size(100, 20)
        Me.LBL_HESABI.TabIndex = 8
        Me.LBL_HESABI.Text = "Hesap Nosu"
        Me.LBL_HESABI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_HESABI
        '
        Me.TM_HESABI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_HESABI.BackColor = System.Drawing.Color.White
        Me.TM_HESABI.Location = New System.Drawing.Point(638, 199)
        Me.TM_HESABI.Name = "TM_HESABI"
        Me.TM_HESABI.Size = New System.Drawing.Size(376, 24)
        Me.TM_HESABI.TabIndex = 20
        '
        'LBL_PULADET
        '
        Me.LBL_PULADET.Location = New System.Drawing.Point(528, 90)
        Me.LBL_PULADET.Name = "LBL_PULADET"
        Me.LBL_PULADET.Size = New System.Drawing.Size(100, 20)
        Me.LBL_PULADET.TabIndex = 8
        Me.LBL_PULADET.Text = "Pul Adet"
        Me.LBL_PULADET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TN_PULADET
        '
        Me.TN_PULADET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TN_PULADET.BackColor = System.Drawing.Color.White
        Me.TN_PULADET.Location = New System.Drawing.Point(638, 90)
        Me.TN_PULADET.Name = "TN_PULADET"
        Me.TN_PULADET.Size = New System.Drawing.Size(376, 24)
        Me.TN_PULADET.TabIndex = 15
        '
        'LBL_BANKID
        '
        Me.LBL_BANKID.Location = New System.Drawing.Point(528, 117)
        Me.LBL_BANKID.Name = "LBL_BANKID"
        Me.LBL_BANKID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BANKID.TabIndex = 8
        Me.LBL_BANKID.Text = "Kendi Banka Hes."
        Me.LBL_BANKID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_BANKID
        '
        Me.TB_BANKID.BackColor = System.Drawing.Color.White
        Me.TB_BANKID.Location = New System.Drawing.Point(638, 117)
        Me.TB_BANKID.Name = "TB_BANKID"
        Me.TB_BANKID.Size = New System.Drawing.Size(100, 24)
        Me.TB_BANKID.TabIndex = 16
        '
        'BT_BANKID
        '
        Me.BT_BANKID.Location = New System.Drawing.Point(738, 117)
        Me.BT_BANKID.LookAndFeel.SkinName = "Lilian"
        Me.BT_BANKID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_BANKID.Name = "BT_BANKID"
        Me.BT_BANKID.Size = New System.Drawing.Size(50, 24)
        Me.BT_BANKID.TabIndex = 17
        Me.BT_BANKID.Text = "..."
        '
        'LB_BANKID
        '
        Me.LB_BANKID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_BANKID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_BANKID.Location = New System.Drawing.Point(788, 117)
        Me.LB_BANKID.Name = "LB_BANKID"
        Me.LB_BANKID.Size = New System.Drawing.Size(226, 24)
        Me.LB_BANKID.TabIndex = 8
        Me.LB_BANKID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_DOVID
        '
        Me.LBL_DOVID.Location = New System.Drawing.Point(10, 253)
        Me.LBL_DOVID.Name = "LBL_DOVID"
        Me.LBL_DOVID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_DOVID.TabIndex = 8
        Me.LBL_DOVID.Text = "Döviz Cinsi"
        Me.LBL_DOVID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_DOVID
        '
        Me.CB_DOVID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_DOVID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_DOVID.FormattingEnabled = True
        Me.CB_DOVID.Location = New System.Drawing.Point(15, 276)
        Me.CB_DOVID.Name = "CB_DOVID"
        Me.CB_DOVID.Size = New System.Drawing.Size(97, 24)
        Me.CB_DOVID.TabIndex = 9
        '
        'LBL_DOVKUR
        '
        Me.LBL_DOVKUR.Location = New System.Drawing.Point(117, 253)
        Me.LBL_DOVKUR.Name = "LBL_DOVKUR"
        Me.LBL_DOVKUR.Size = New System.Drawing.Size(116, 20)
        Me.LBL_DOVKUR.TabIndex = 8
        Me.LBL_DOVKUR.Text = "Döviz Kuru"
        Me.LBL_DOVKUR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TN_DOVKUR
        '
        Me.TN_DOVKUR.BackColor = System.Drawing.Color.White
        Me.TN_DOVKUR.Location = New System.Drawing.Point(120, 276)
        Me.TN_DOVKUR.Name = "TN_DOVKUR"
        Me.TN_DOVKUR.Size = New System.Drawing.Size(113, 24)
        Me.TN_DOVKUR.TabIndex = 10
        '
        'LBL_DOVTUT
        '
        Me.LBL_DOVTUT.Location = New System.Drawing.Point(239, 253)
        Me.LBL_DOVTUT.Name = "LBL_DOVTUT"
        Me.LBL_DOVTUT.Size = New System.Drawing.Size(117, 20)
        Me.LBL_DOVTUT.TabIndex = 8
        Me.LBL_DOVTUT.Text = "Döviz Tutarı"
        Me.LBL_DOVTUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TN_DOVTUT
        '
        Me.TN_DOVTUT.BackColor = System.Drawing.Color.White
        Me.TN_DOVTUT.Location = New System.Drawing.Point(239, 276)
        Me.TN_DOVTUT.Name = "TN_DOVTUT"
        Me.TN_DOVTUT.Size = New System.Drawing.Size(117, 24)
        Me.TN_DOVTUT.TabIndex = 11
        '
        'LBL_VNO
        '
        Me.LBL_VNO.Location = New System.Drawing.Point(10, 199)
        Me.LBL_VNO.Name = "LBL_VNO"
        Me.LBL_VNO.Size = New System.Drawing.Size(100, 20)
        Me.LBL_VNO.TabIndex = 8
        Me.LBL_VNO.Text = "Vergi Nosu"
        Me.LBL_VNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_VNO
        '
        Me.TM_VNO.BackColor = System.Drawing.Color.White
        Me.TM_VNO.Location = New System.Drawing.Point(120, 199)
        Me.TM_VNO.Name = "TM_VNO"
        Me.TM_VNO.Size = New System.Drawing.Size(373, 24)
        Me.TM_VNO.TabIndex = 7
        '
        'LBL_VDA
        '
        Me.LBL_VDA.Location = New System.Drawing.Point(10, 224)
        Me.LBL_VDA.Name = "LBL_VDA"
        Me.LBL_VDA.Size = New System.Drawing.Size(100, 20)
        Me.LBL_VDA.TabIndex = 8
        Me.LBL_VDA.Text = "Vergi Dairesi"
        Me.LBL_VDA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_VDA
        '
        Me.TM_VDA.BackColor = System.Drawing.Color.White
        Me.TM_VDA.Location = New System.Drawing.Point(120, 224)
        Me.TM_VDA.Name = "TM_VDA"
        Me.TM_VDA.Size = New System.Drawing.Size(373, 24)
        Me.TM_VDA.TabIndex = 8
        '
        'LBL_TCNO
        '
        Me.LBL_TCNO.Location = New System.Drawing.Point(10, 172)
        Me.LBL_TCNO.Name = "LBL_TCNO"
        Me.LBL_TCNO.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TCNO.TabIndex = 8
        Me.LBL_TCNO.Text = "TC. Nosu"
        Me.LBL_TCNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_IBAN
        '
        Me.LBL_IBAN.Location = New System.Drawing.Point(528, 224)
        Me.LBL_IBAN.Name = "LBL_IBAN"
        Me.LBL_IBAN.Size = New System.Drawing.Size(100, 20)
        Me.LBL_IBAN.TabIndex = 8
        Me.LBL_IBAN.Text = "IBAN Nosu"
        Me.LBL_IBAN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_IBAN
        '
        Me.TM_IBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_IBAN.BackColor = System.Drawing.Color.White
        Me.TM_IBAN.Location = New System.Drawing.Point(638, 224)
        Me.TM_IBAN.Name = "TM_IBAN"
        Me.TM_IBAN.Size = New System.Drawing.Size(376, 24)
        Me.TM_IBAN.TabIndex = 21
        '
        'LBL_DURUMID
        '
        Me.LBL_DURUMID.Location = New System.Drawing.Point(528, 277)
        Me.LBL_DURUMID.Name = "LBL_DURUMID"
        Me.LBL_DURUMID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_DURUMID.TabIndex = 8
        Me.LBL_DURUMID.Text = "Durumu"
        Me.LBL_DURUMID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Controls.Add(Me.B_PTAHSIL)
        Me.Panel6.Controls.Add(Me.SimpleButton4)
        Me.Panel6.Controls.Add(Me.B_BRDAC)
        Me.Panel6.Controls.Add(Me.B_KAYDET)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 544)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1020, 56)
        Me.Panel6.TabIndex = 2
        '
        'B_KAPAT
        '
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(916, 2)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(101, 49)
        Me.B_KAPAT.TabIndex = 1
        Me.B_KAPAT.Text = "&Geri Dön"
        '
        'B_PTAHSIL
        '
        Me.B_PTAHSIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_PTAHSIL.Image = My.Resources.Resources.devam
        Me.B_PTAHSIL.Location = New System.Drawing.Point(349, 2)
        Me.B_PTAHSIL.LookAndFeel.SkinName = "Lilian"
        Me.B_PTAHSIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_PTAHSIL.Name = "B_PTAHSIL"
        Me.B_PTAHSIL.Size = New System.Drawing.Size(101, 49)
        Me.B_PTAHSIL.TabIndex = 4
        Me.B_PTAHSIL.Text = "Parçalı Tahsilat"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Image = My.Resources.Resources.yenile
        Me.SimpleButton4.Location = New System.Drawing.Point(242, 2)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(101, 49)
        Me.SimpleButton4.TabIndex = 3
        Me.SimpleButton4.Text = "Emniyet Bilgisi"
        '
        'B_BRDAC
        '
        Me.B_BRDAC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_BRDAC.Image = My.Resources.Resources.services
        Me.B_BRDAC.Location = New System.Drawing.Point(132, 2)
        Me.B_BRDAC.LookAndFeel.SkinName = "Lilian"
        Me.B_BRDAC.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BRDAC.Name = "B_BRDAC"
        Me.B_BRDAC.Size = New System.Drawing.Size(101, 49)
        Me.B_BRDAC.TabIndex = 2
        Me.B_BRDAC.Text = "Bordroyu Aç"
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(14, 2)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(101, 49)
        Me.B_KAYDET.TabIndex = 0
        Me.B_KAYDET.Text = "&Kaydet"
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
        Me.Panel4.Size = New System.Drawing.Size(1020, 31)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(902, 1)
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
        Me.LinkLabel1.Location = New System.Drawing.Point(942, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 16)
        Me.LinkLabel1.TabIndex = 88
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'KKON
        '
        Me.KKON.BackColor = System.Drawing.Color.White
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(1018, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SU_MenuItem1, Me.SU_MenuItem2, Me.SU_MenuItem3, Me.SU_MenuItem4})
        '
        'SU_MenuItem1
        '
        Me.SU_MenuItem1.Index = 0
        Me.SU_MenuItem1.Text = "1-Müşteri Çeki"
        '
        'SU_MenuItem2
        '
        Me.SU_MenuItem2.Index = 1
        Me.SU_MenuItem2.Text = "2-Müşteri Senedi"
        '
        'SU_MenuItem3
        '
        Me.SU_MenuItem3.Index = 2
        Me.SU_MenuItem3.Text = "3-Kendi Çekimiz"
        '
        'SU_MenuItem4
        '
        Me.SU_MenuItem4.Index = 3
        Me.SU_MenuItem4.Text = "4-Borç Senedimiz"
        '
        'CEKSENKART
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1034, 629)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "CEKSENKART"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Çek Senet Kartı"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GrpB_Tahsil.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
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
    Friend WithEvents B_DUZELT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YAZDIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Tm_Arama As eyaz.Tmetin
    Friend WithEvents CB_Kriter As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Alanlar As System.Windows.Forms.ComboBox
    Friend WithEvents B_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_INCELE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_VTAR As System.Windows.Forms.Label
    Friend WithEvents TB_VTAR As eyaz.TbTarih
    Friend WithEvents LBL_TANTAR As System.Windows.Forms.Label
    Friend WithEvents TB_TANTAR As eyaz.TbTarih
    Friend WithEvents LBL_PNOSU As System.Windows.Forms.Label
    Friend WithEvents TM_PNOSU As eyaz.Tmetin
    Friend WithEvents LBL_ODEYER As System.Windows.Forms.Label
    Friend WithEvents TM_ODEYER As eyaz.Tmetin
    Friend WithEvents LBL_SERINO As System.Windows.Forms.Label
    Friend WithEvents TM_SERINO As eyaz.Tmetin
    Friend WithEvents LBL_BORCLU As System.Windows.Forms.Label
    Friend WithEvents TM_BORCLU As eyaz.Tmetin
    Friend WithEvents LBL_KEFIL1 As System.Windows.Forms.Label
    Friend WithEvents TM_KEFIL1 As eyaz.Tmetin
    Friend WithEvents LBL_KEFIL2 As System.Windows.Forms.Label
    Friend WithEvents TM_KEFIL2 As eyaz.Tmetin
    Friend WithEvents LBL_TUTAR As System.Windows.Forms.Label
    Friend WithEvents TN_TUTAR As eyaz.TNsayi
    Friend WithEvents LBL_BANKA As System.Windows.Forms.Label
    Friend WithEvents TM_BANKA As eyaz.Tmetin
    Friend WithEvents LBL_SUBESI As System.Windows.Forms.Label
    Friend WithEvents TM_SUBESI As eyaz.Tmetin
    Friend WithEvents LBL_HESABI As System.Windows.Forms.Label
    Friend WithEvents TM_HESABI As eyaz.Tmetin
    Friend WithEvents LBL_PULADET As System.Windows.Forms.Label
    Friend WithEvents TN_PULADET As eyaz.TNsayi
    Friend WithEvents LBL_BANKID As System.Windows.Forms.Label
    Friend WithEvents TB_BANKID As eyaz.Tmetin
    Friend WithEvents BT_BANKID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_BANKID As System.Windows.Forms.Label
End Class
