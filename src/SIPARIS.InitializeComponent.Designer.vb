Partial Class SIPARIS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SIPARIS))
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV1 = New eyaz.XGrid()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.D_Combo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.D_Label = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TB_FatIrsVTar = New eyaz.TbTarih()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.BT_FatIrs = New DevExpress.XtraEditors.SimpleButton()
        Me.TM_FatIrsBelgeNo = New eyaz.Tmetin()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TB_FatIrsTar = New eyaz.TbTarih()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Button42 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button40 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.GBKDVT = New System.Windows.Forms.GroupBox()
        Me.KDVT_YUV = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.KDVT_TUT = New System.Windows.Forms.TextBox()
        Me.KDVT_OR = New System.Windows.Forms.TextBox()
        Me.B_KDVT1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LKDVT2 = New System.Windows.Forms.Label()
        Me.LKDVT1 = New System.Windows.Forms.Label()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.S_GRP_GUN = New System.Windows.Forms.GroupBox()
        Me.B_grup6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup_Kapat = New DevExpress.XtraEditors.SimpleButton()
        Me.C_grup6 = New System.Windows.Forms.ComboBox()
        Me.C_grup5 = New System.Windows.Forms.ComboBox()
        Me.L_GRP6 = New System.Windows.Forms.Label()
        Me.L_GRP5 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button34 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button33 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button31 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button30 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button29 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CB_Fatura = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.DG4 = New System.Windows.Forms.DataGrid()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.KurGuncelleCheck = New System.Windows.Forms.CheckBox()
        Me.CHB_Kapat = New System.Windows.Forms.CheckBox()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DG3 = New eyaz.XGrid()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Tsayi1 = New eyaz.TNsayi()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Grp_Barkod = New System.Windows.Forms.GroupBox()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TxtBarkod = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_FLISTE = New System.Windows.Forms.Label()
        Me.B_FLST = New DevExpress.XtraEditors.SimpleButton()
        Me.L_FLBAS = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.B_RezDep = New DevExpress.XtraEditors.SimpleButton()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.GRP_DOku = New System.Windows.Forms.GroupBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.H_Islem = New DevExpress.XtraEditors.SimpleButton()
        Me.H_Combo = New System.Windows.Forms.ComboBox()
        Me.H_Label = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button27 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.sg1 = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Ldegis = New System.Windows.Forms.Label()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Kisa_Menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StokMiktarListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FişiKopyalaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlışFaturaListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SiparişListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerilenSiparişListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SiparişKarlılıkDurumuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BelgeyiYedekleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeğerleriYedekleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Miktar_Yay = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrmFiyat_Yay = New System.Windows.Forms.ToolStripMenuItem()
        Me.Kdv_Yay = New System.Windows.Forms.ToolStripMenuItem()
        Me.Iskonto_Yay = New System.Windows.Forms.ToolStripMenuItem()
        Me.SatırAciklama_Yay = New System.Windows.Forms.ToolStripMenuItem()
        Me.Personel_Yay = New System.Windows.Forms.ToolStripMenuItem()
        Me.SiparişBağlıEvrakListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜretimMalzemeİhtiyaçListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KdvTefkifatıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KDVOranMatrahBiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SatırSiparişDeğerleriniYükleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArayaSatırEkleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TahsilatİşlemleriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SU_MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GBKDVT.SuspendLayout()
        Me.S_GRP_GUN.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DG4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Grp_Barkod.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GRP_DOku.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Kisa_Menu.SuspendLayout()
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
        Me.TabPage1.Size = New System.Drawing.Size(998, 583)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Splitter2)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(998, 583)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 189)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 340)
        Me.Panel4.TabIndex = 196
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(992, 340)
        Me.DGV1.TabIndex = 0
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Silver
        Me.Splitter2.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(3, 177)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(992, 12)
        Me.Splitter2.TabIndex = 195
        Me.Splitter2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBox39)
        Me.Panel3.Controls.Add(Me.Label95)
        Me.Panel3.Controls.Add(Me.Label72)
        Me.Panel3.Controls.Add(Me.ComboBox13)
        Me.Panel3.Controls.Add(Me.CbM_Sube)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.V_SQL)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.ComboBox6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label34)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.TextBox15)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.D_Combo)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.D_Label)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.TextBox10)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Button15)
        Me.Panel3.Controls.Add(Me.TextBox14)
        Me.Panel3.Controls.Add(Me.TextBox6)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(992, 160)
        Me.Panel3.TabIndex = 166
        '
        'TextBox39
        '
        Me.TextBox39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox39.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(91, 162)
        Me.TextBox39.MaxLength = 100
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(632, 22)
        Me.TextBox39.TabIndex = 193
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(5, 162)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(84, 20)
        Me.Label95.TabIndex = 192
        Me.Label95.Text = "Sipariş Cari"
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.Location = New System.Drawing.Point(729, 86)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(64, 20)
        Me.Label72.TabIndex = 189
        Me.Label72.Text = "Web Onay"
        '
        'ComboBox13
        '
        Me.ComboBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Location = New System.Drawing.Point(797, 85)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(122, 23)
        Me.ComboBox13.TabIndex = 188
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(91, 131)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(632, 25)
        Me.CbM_Sube.TabIndex = 187
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label52.Location = New System.Drawing.Point(5, 132)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(86, 20)
        Me.Label52.TabIndex = 165
        Me.Label52.Text = "İşlem Şubesi"
        '
        'V_SQL
        '
        Me.V_SQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_SQL.Location = New System.Drawing.Point(931, 81)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(52, 21)
        Me.V_SQL.TabIndex = 156
        Me.V_SQL.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Baş.Tar."
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(91, 35)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 22)
        Me.TextBox2.TabIndex = 2
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox6.Location = New System.Drawing.Point(797, 135)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(122, 21)
        Me.ComboBox6.TabIndex = 164
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(323, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.Location = New System.Drawing.Point(729, 135)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(64, 20)
        Me.Label34.TabIndex = 163
        Me.Label34.Text = "Durum"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(926, 7)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 146)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "&Bul"
        '
        'TextBox15
        '
        Me.TextBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(367, 106)
        Me.TextBox15.MaxLength = 100
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(356, 21)
        Me.TextBox15.TabIndex = 162
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(427, 35)
        Me.TextBox4.MaxLength = 30
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(296, 21)
        Me.TextBox4.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label33.Location = New System.Drawing.Point(301, 108)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(68, 20)
        Me.Label33.TabIndex = 161
        Me.Label33.Text = "Satır Telefon"
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(91, 11)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 22)
        Me.TextBox1.TabIndex = 0
        '
        'D_Combo
        '
        Me.D_Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.D_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_Combo.Location = New System.Drawing.Point(797, 111)
        Me.D_Combo.Name = "D_Combo"
        Me.D_Combo.Size = New System.Drawing.Size(122, 21)
        Me.D_Combo.TabIndex = 160
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        '
        'D_Label
        '
        Me.D_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_Label.Location = New System.Drawing.Point(729, 110)
        Me.D_Label.Name = "D_Label"
        Me.D_Label.Size = New System.Drawing.Size(64, 20)
        Me.D_Label.TabIndex = 159
        Me.D_Label.Text = "Depo"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(427, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(492, 28)
        Me.ComboBox1.TabIndex = 4
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(91, 106)
        Me.TextBox10.MaxLength = 100
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(210, 21)
        Me.TextBox10.TabIndex = 158
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(323, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Belge Türü"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 106)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 20)
        Me.Label26.TabIndex = 157
        Me.Label26.Text = "Satır Açıklaması"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(729, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Belge No"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(797, 34)
        Me.TextBox11.MaxLength = 30
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(120, 21)
        Me.TextBox11.TabIndex = 6
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Location = New System.Drawing.Point(213, 82)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(510, 21)
        Me.Label24.TabIndex = 81
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Cari Hesap"
        '
        'Button15
        '
        Me.Button15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.Location = New System.Drawing.Point(186, 82)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(25, 22)
        Me.Button15.TabIndex = 80
        Me.Button15.Text = "..."
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(91, 58)
        Me.TextBox14.MaxLength = 30
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(92, 21)
        Me.TextBox14.TabIndex = 3
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(91, 82)
        Me.TextBox6.MaxLength = 30
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(92, 21)
        Me.TextBox6.TabIndex = 78
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(186, 58)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 22)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "..."
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 82)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 20)
        Me.Label25.TabIndex = 79
        Me.Label25.Text = "Stok Kodu"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(213, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(510, 21)
        Me.Label9.TabIndex = 61
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(729, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(64, 20)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "Onay Türü"
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(797, 58)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(122, 23)
        Me.ComboBox3.TabIndex = 71
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(187, 12)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(130, 18)
        Me.RadioButton2.TabIndex = 74
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "İşlem Tarihi"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(187, 36)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(130, 18)
        Me.RadioButton1.TabIndex = 73
        Me.RadioButton1.Text = "Teslim Tarihi"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button13)
        Me.Panel2.Controls.Add(Me.SimpleButton2)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Button16)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 529)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(992, 51)
        Me.Panel2.TabIndex = 165
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(722, 9)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(29, 32)
        Me.Button13.TabIndex = 163
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(649, 6)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(67, 40)
        Me.SimpleButton2.TabIndex = 162
        Me.SimpleButton2.Text = "Kopyala"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(784, 6)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 40)
        Me.Button6.TabIndex = 12
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(854, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 22)
        Me.Label32.TabIndex = 76
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(854, 4)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(130, 18)
        Me.Label31.TabIndex = 77
        Me.Label31.Text = "Toplam Tutar"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 31)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Eklenecek Belge Türü"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(584, 6)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(59, 40)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "&Sil"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(261, 6)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 40)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Ekle"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.ImageOptions.Image = CType(resources.GetObject("Button4.ImageOptions.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(340, 6)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 40)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Düzelt"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox2.Location = New System.Drawing.Point(91, 14)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(166, 28)
        Me.ComboBox2.TabIndex = 8
        '
        'Button9
        '
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.ImageOptions.Image = CType(resources.GetObject("Button9.ImageOptions.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(419, 6)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(78, 40)
        Me.Button9.TabIndex = 70
        Me.Button9.Text = "&İncele"
        '
        'Button16
        '
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.ImageOptions.Image = CType(resources.GetObject("Button16.ImageOptions.Image"), System.Drawing.Image)
        Me.Button16.Location = New System.Drawing.Point(500, 6)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(78, 40)
        Me.Button16.TabIndex = 82
        Me.Button16.Text = "&Rapor"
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
        Me.TabPage2.Size = New System.Drawing.Size(998, 583)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Splitter1)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(998, 583)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = False
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gray
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(3, 217)
        Me.Splitter1.MinExtra = 1
        Me.Splitter1.MinSize = 1
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(992, 5)
        Me.Splitter1.TabIndex = 155
        Me.Splitter1.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox9)
        Me.Panel7.Controls.Add(Me.GroupBox8)
        Me.Panel7.Controls.Add(Me.GBKDVT)
        Me.Panel7.Controls.Add(Me.BIRIMLER)
        Me.Panel7.Controls.Add(Me.S_GRP_GUN)
        Me.Panel7.Controls.Add(Me.GroupBox5)
        Me.Panel7.Controls.Add(Me.XGrid1)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 217)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(992, 245)
        Me.Panel7.TabIndex = 154
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.Label99)
        Me.GroupBox9.Controls.Add(Me.TB_FatIrsVTar)
        Me.GroupBox9.Controls.Add(Me.Label81)
        Me.GroupBox9.Controls.Add(Me.SimpleButton9)
        Me.GroupBox9.Controls.Add(Me.BT_FatIrs)
        Me.GroupBox9.Controls.Add(Me.TM_FatIrsBelgeNo)
        Me.GroupBox9.Controls.Add(Me.Label82)
        Me.GroupBox9.Controls.Add(Me.TB_FatIrsTar)
        Me.GroupBox9.Controls.Add(Me.Label83)
        Me.GroupBox9.Location = New System.Drawing.Point(200, 75)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(361, 139)
        Me.GroupBox9.TabIndex = 194
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Fatura Bilgileri"
        Me.GroupBox9.Visible = False
        '
        'Label99
        '
        Me.Label99.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label99.ForeColor = System.Drawing.Color.Red
        Me.Label99.Location = New System.Drawing.Point(3, 116)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(355, 20)
        Me.Label99.TabIndex = 170
        Me.Label99.Text = "Siparişin Fatura / Sevk Adresleri Farklıdır"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label99.Visible = False
        '
        'TB_FatIrsVTar
        '
        Me.TB_FatIrsVTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_FatIrsVTar.BackColor = System.Drawing.Color.White
        Me.TB_FatIrsVTar.ForeColor = System.Drawing.Color.DimGray
        Me.TB_FatIrsVTar.Location = New System.Drawing.Point(125, 50)
        Me.TB_FatIrsVTar.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TB_FatIrsVTar.Name = "TB_FatIrsVTar"
        Me.TB_FatIrsVTar.Size = New System.Drawing.Size(120, 24)
        Me.TB_FatIrsVTar.TabIndex = 169
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(7, 54)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(86, 20)
        Me.Label81.TabIndex = 168
        Me.Label81.Text = "Fat/Irs Vade Tarihi"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton9.Appearance.Options.UseFont = True
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        Me.SimpleButton9.ImageOptions.Image = CType(resources.GetObject("SimpleButton9.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton9.Location = New System.Drawing.Point(251, 69)
        Me.SimpleButton9.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(101, 42)
        Me.SimpleButton9.TabIndex = 167
        Me.SimpleButton9.Tag = "0"
        Me.SimpleButton9.Text = "&Vazgeç"
        '
        'BT_FatIrs
        '
        Me.BT_FatIrs.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BT_FatIrs.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BT_FatIrs.Appearance.Options.UseFont = True
        Me.BT_FatIrs.Appearance.Options.UseForeColor = True
        Me.BT_FatIrs.ImageOptions.Image = CType(resources.GetObject("BT_FatIrs.ImageOptions.Image"), System.Drawing.Image)
        Me.BT_FatIrs.Location = New System.Drawing.Point(251, 20)
        Me.BT_FatIrs.LookAndFeel.SkinName = "Lilian"
        Me.BT_FatIrs.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_FatIrs.Name = "BT_FatIrs"
        Me.BT_FatIrs.Size = New System.Drawing.Size(101, 42)
        Me.BT_FatIrs.TabIndex = 166
        Me.BT_FatIrs.Text = "Fat/Irs  Oluştur"
        '
        'TM_FatIrsBelgeNo
        '
        Me.TM_FatIrsBelgeNo.BackColor = System.Drawing.Color.White
        Me.TM_FatIrsBelgeNo.Location = New System.Drawing.Point(125, 80)
        Me.TM_FatIrsBelgeNo.Name = "TM_FatIrsBelgeNo"
        Me.TM_FatIrsBelgeNo.Size = New System.Drawing.Size(120, 24)
        Me.TM_FatIrsBelgeNo.TabIndex = 42
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(7, 84)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(117, 20)
        Me.Label82.TabIndex = 41
        Me.Label82.Text = "Fat/Irs  Belge Nosu"
        '
        'TB_FatIrsTar
        '
        Me.TB_FatIrsTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_FatIrsTar.BackColor = System.Drawing.Color.White
        Me.TB_FatIrsTar.ForeColor = System.Drawing.Color.DimGray
        Me.TB_FatIrsTar.Location = New System.Drawing.Point(125, 20)
        Me.TB_FatIrsTar.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TB_FatIrsTar.Name = "TB_FatIrsTar"
        Me.TB_FatIrsTar.Size = New System.Drawing.Size(120, 24)
        Me.TB_FatIrsTar.TabIndex = 40
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(7, 24)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(86, 20)
        Me.Label83.TabIndex = 39
        Me.Label83.Text = "Fat/Irs Tarihi"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Label98)
        Me.GroupBox8.Controls.Add(Me.Label94)
        Me.GroupBox8.Controls.Add(Me.SimpleButton1)
        Me.GroupBox8.Controls.Add(Me.TextBox22)
        Me.GroupBox8.Controls.Add(Me.Label84)
        Me.GroupBox8.Controls.Add(Me.TextBox28)
        Me.GroupBox8.Controls.Add(Me.Label85)
        Me.GroupBox8.Controls.Add(Me.TextBox29)
        Me.GroupBox8.Controls.Add(Me.Label86)
        Me.GroupBox8.Controls.Add(Me.TextBox30)
        Me.GroupBox8.Controls.Add(Me.Label87)
        Me.GroupBox8.Controls.Add(Me.TextBox31)
        Me.GroupBox8.Controls.Add(Me.Label93)
        Me.GroupBox8.Controls.Add(Me.Button42)
        Me.GroupBox8.Controls.Add(Me.Button41)
        Me.GroupBox8.Controls.Add(Me.Button40)
        Me.GroupBox8.Controls.Add(Me.SimpleButton8)
        Me.GroupBox8.Controls.Add(Me.TextBox23)
        Me.GroupBox8.Controls.Add(Me.Label76)
        Me.GroupBox8.Controls.Add(Me.TextBox24)
        Me.GroupBox8.Controls.Add(Me.Label77)
        Me.GroupBox8.Controls.Add(Me.TextBox25)
        Me.GroupBox8.Controls.Add(Me.Label78)
        Me.GroupBox8.Controls.Add(Me.TextBox26)
        Me.GroupBox8.Controls.Add(Me.Label79)
        Me.GroupBox8.Controls.Add(Me.TextBox27)
        Me.GroupBox8.Controls.Add(Me.Label80)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 28)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(217, 35)
        Me.GroupBox8.TabIndex = 193
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Sipariş Cari Bilgileri"
        Me.GroupBox8.Visible = False
        '
        'Label98
        '
        Me.Label98.ForeColor = System.Drawing.Color.Green
        Me.Label98.Location = New System.Drawing.Point(503, 12)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(344, 20)
        Me.Label98.TabIndex = 155
        Me.Label98.Text = "Sevkiyat Bilgileri"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label94
        '
        Me.Label94.ForeColor = System.Drawing.Color.Green
        Me.Label94.Location = New System.Drawing.Point(82, 12)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(344, 20)
        Me.Label94.TabIndex = 154
        Me.Label94.Text = "Fatura Bilgileri"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(818, 33)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(30, 24)
        Me.SimpleButton1.TabIndex = 153
        Me.SimpleButton1.Text = "..."
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Location = New System.Drawing.Point(503, 126)
        Me.TextBox22.MaxLength = 50
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(344, 21)
        Me.TextBox22.TabIndex = 152
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(435, 128)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(63, 20)
        Me.Label84.TabIndex = 151
        Me.Label84.Text = "V.Dairesi"
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Location = New System.Drawing.Point(503, 103)
        Me.TextBox28.MaxLength = 50
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(344, 21)
        Me.TextBox28.TabIndex = 150
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(435, 105)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(63, 20)
        Me.Label85.TabIndex = 149
        Me.Label85.Text = "V.Nosu"
        '
        'TextBox29
        '
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Location = New System.Drawing.Point(503, 81)
        Me.TextBox29.MaxLength = 100
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(344, 21)
        Me.TextBox29.TabIndex = 148
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(435, 82)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(63, 20)
        Me.Label86.TabIndex = 147
        Me.Label86.Text = "S.Adres(2)"
        '
        'TextBox30
        '
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Location = New System.Drawing.Point(503, 58)
        Me.TextBox30.MaxLength = 100
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(344, 21)
        Me.TextBox30.TabIndex = 146
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(435, 60)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(63, 20)
        Me.Label87.TabIndex = 145
        Me.Label87.Text = "S.Adres(1)"
        '
        'TextBox31
        '
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Location = New System.Drawing.Point(503, 35)
        Me.TextBox31.MaxLength = 100
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(315, 21)
        Me.TextBox31.TabIndex = 144
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(435, 38)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(63, 20)
        Me.Label93.TabIndex = 143
        Me.Label93.Text = "Cari Adı"
        '
        'Button42
        '
        Me.Button42.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button42.Appearance.Options.UseForeColor = True
        Me.Button42.Location = New System.Drawing.Point(183, 152)
        Me.Button42.LookAndFeel.SkinName = "Lilian"
        Me.Button42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(96, 26)
        Me.Button42.TabIndex = 142
        Me.Button42.Text = "Siparişten Al"
        '
        'Button41
        '
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseForeColor = True
        Me.Button41.Location = New System.Drawing.Point(82, 152)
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
        Me.Button40.Location = New System.Drawing.Point(397, 33)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(30, 24)
        Me.Button40.TabIndex = 140
        Me.Button40.Text = "..."
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Location = New System.Drawing.Point(730, 152)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(118, 26)
        Me.SimpleButton8.TabIndex = 139
        Me.SimpleButton8.Text = "&Kapat"
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Location = New System.Drawing.Point(82, 126)
        Me.TextBox23.MaxLength = 50
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(344, 21)
        Me.TextBox23.TabIndex = 138
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(14, 128)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(63, 20)
        Me.Label76.TabIndex = 137
        Me.Label76.Text = "V.Dairesi"
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Location = New System.Drawing.Point(82, 103)
        Me.TextBox24.MaxLength = 50
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(344, 21)
        Me.TextBox24.TabIndex = 136
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(14, 105)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(63, 20)
        Me.Label77.TabIndex = 135
        Me.Label77.Text = "V.Nosu"
        '
        'TextBox25
        '
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Location = New System.Drawing.Point(82, 81)
        Me.TextBox25.MaxLength = 100
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(344, 21)
        Me.TextBox25.TabIndex = 134
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(14, 82)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(63, 20)
        Me.Label78.TabIndex = 133
        Me.Label78.Text = "F.Adres(2)"
        '
        'TextBox26
        '
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Location = New System.Drawing.Point(82, 58)
        Me.TextBox26.MaxLength = 100
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(344, 21)
        Me.TextBox26.TabIndex = 132
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(14, 60)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(63, 20)
        Me.Label79.TabIndex = 131
        Me.Label79.Text = "F.Adres(1)"
        '
        'TextBox27
        '
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Location = New System.Drawing.Point(82, 35)
        Me.TextBox27.MaxLength = 100
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(315, 21)
        Me.TextBox27.TabIndex = 130
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(14, 38)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(63, 20)
        Me.Label80.TabIndex = 129
        Me.Label80.Text = "Cari Adı"
        '
        'GBKDVT
        '
        Me.GBKDVT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBKDVT.Controls.Add(Me.KDVT_YUV)
        Me.GBKDVT.Controls.Add(Me.Label73)
        Me.GBKDVT.Controls.Add(Me.KDVT_TUT)
        Me.GBKDVT.Controls.Add(Me.KDVT_OR)
        Me.GBKDVT.Controls.Add(Me.B_KDVT1)
        Me.GBKDVT.Controls.Add(Me.LKDVT2)
        Me.GBKDVT.Controls.Add(Me.LKDVT1)
        Me.GBKDVT.Location = New System.Drawing.Point(703, 192)
        Me.GBKDVT.Name = "GBKDVT"
        Me.GBKDVT.Size = New System.Drawing.Size(284, 102)
        Me.GBKDVT.TabIndex = 188
        Me.GBKDVT.TabStop = False
        Me.GBKDVT.Text = "KDV Tevkifatı && Yuvarlaması"
        Me.GBKDVT.Visible = False
        '
        'KDVT_YUV
        '
        Me.KDVT_YUV.Location = New System.Drawing.Point(175, 72)
        Me.KDVT_YUV.Name = "KDVT_YUV"
        Me.KDVT_YUV.Size = New System.Drawing.Size(100, 21)
        Me.KDVT_YUV.TabIndex = 28
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label73.Location = New System.Drawing.Point(76, 78)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(96, 16)
        Me.Label73.TabIndex = 27
        Me.Label73.Text = "KDV Yuvarlama"
        '
        'KDVT_TUT
        '
        Me.KDVT_TUT.Location = New System.Drawing.Point(154, 48)
        Me.KDVT_TUT.Name = "KDVT_TUT"
        Me.KDVT_TUT.ReadOnly = True
        Me.KDVT_TUT.Size = New System.Drawing.Size(122, 21)
        Me.KDVT_TUT.TabIndex = 26
        Me.KDVT_TUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KDVT_OR
        '
        Me.KDVT_OR.Location = New System.Drawing.Point(154, 26)
        Me.KDVT_OR.Name = "KDVT_OR"
        Me.KDVT_OR.Size = New System.Drawing.Size(122, 21)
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
        'BIRIMLER
        '
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIRIMLER.FormattingEnabled = True
        Me.BIRIMLER.Location = New System.Drawing.Point(3, 58)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(112, 23)
        Me.BIRIMLER.TabIndex = 186
        Me.BIRIMLER.Visible = False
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
        Me.S_GRP_GUN.Location = New System.Drawing.Point(12, 93)
        Me.S_GRP_GUN.Name = "S_GRP_GUN"
        Me.S_GRP_GUN.Size = New System.Drawing.Size(169, 121)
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
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox5.Controls.Add(Me.SimpleButton10)
        Me.GroupBox5.Controls.Add(Me.Button34)
        Me.GroupBox5.Controls.Add(Me.Button33)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.Button32)
        Me.GroupBox5.Controls.Add(Me.Button31)
        Me.GroupBox5.Controls.Add(Me.Button30)
        Me.GroupBox5.Controls.Add(Me.Button29)
        Me.GroupBox5.Controls.Add(Me.TextBox21)
        Me.GroupBox5.Controls.Add(Me.TextBox18)
        Me.GroupBox5.Controls.Add(Me.TextBox17)
        Me.GroupBox5.Controls.Add(Me.TextBox16)
        Me.GroupBox5.Location = New System.Drawing.Point(523, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(464, 179)
        Me.GroupBox5.TabIndex = 145
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ödeme Sevkiyat Bilgileri"
        Me.GroupBox5.Visible = False
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.Location = New System.Drawing.Point(278, 148)
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(78, 25)
        Me.SimpleButton10.TabIndex = 63
        Me.SimpleButton10.Text = "Sevk onay"
        '
        'Button34
        '
        Me.Button34.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button34.Appearance.Options.UseForeColor = True
        Me.Button34.Location = New System.Drawing.Point(156, 148)
        Me.Button34.LookAndFeel.SkinName = "Lilian"
        Me.Button34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(116, 25)
        Me.Button34.TabIndex = 62
        Me.Button34.Text = "Ödeme Planı Oluştur"
        '
        'Button33
        '
        Me.Button33.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button33.Appearance.Options.UseForeColor = True
        Me.Button33.Location = New System.Drawing.Point(363, 148)
        Me.Button33.LookAndFeel.SkinName = "Lilian"
        Me.Button33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(59, 25)
        Me.Button33.TabIndex = 61
        Me.Button33.Text = "Gizle"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(9, 124)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(144, 16)
        Me.Label40.TabIndex = 60
        Me.Label40.Text = "Nakliye"
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 96)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(144, 16)
        Me.Label39.TabIndex = 59
        Me.Label39.Text = "Ambalaj"
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 68)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(144, 16)
        Me.Label38.TabIndex = 58
        Me.Label38.Text = "Sevkiyat ve Teslim"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 37)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(144, 16)
        Me.Label36.TabIndex = 57
        Me.Label36.Text = "Ödeme Şekli"
        '
        'Button32
        '
        Me.Button32.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button32.Appearance.Options.UseForeColor = True
        Me.Button32.Location = New System.Drawing.Point(425, 119)
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(30, 22)
        Me.Button32.TabIndex = 18
        Me.Button32.Text = "..."
        '
        'Button31
        '
        Me.Button31.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button31.Appearance.Options.UseForeColor = True
        Me.Button31.Location = New System.Drawing.Point(425, 90)
        Me.Button31.LookAndFeel.SkinName = "Lilian"
        Me.Button31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(30, 22)
        Me.Button31.TabIndex = 17
        Me.Button31.Text = "..."
        '
        'Button30
        '
        Me.Button30.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button30.Appearance.Options.UseForeColor = True
        Me.Button30.Location = New System.Drawing.Point(424, 62)
        Me.Button30.LookAndFeel.SkinName = "Lilian"
        Me.Button30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(30, 22)
        Me.Button30.TabIndex = 16
        Me.Button30.Text = "..."
        '
        'Button29
        '
        Me.Button29.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button29.Appearance.Options.UseForeColor = True
        Me.Button29.Location = New System.Drawing.Point(424, 34)
        Me.Button29.LookAndFeel.SkinName = "Lilian"
        Me.Button29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(30, 22)
        Me.Button29.TabIndex = 15
        Me.Button29.Text = "..."
        '
        'TextBox21
        '
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Location = New System.Drawing.Point(156, 120)
        Me.TextBox21.MaxLength = 100
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(266, 21)
        Me.TextBox21.TabIndex = 14
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Location = New System.Drawing.Point(156, 91)
        Me.TextBox18.MaxLength = 100
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(266, 21)
        Me.TextBox18.TabIndex = 13
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Location = New System.Drawing.Point(156, 62)
        Me.TextBox17.MaxLength = 100
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(266, 21)
        Me.TextBox17.TabIndex = 12
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Location = New System.Drawing.Point(156, 34)
        Me.TextBox16.MaxLength = 100
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(266, 21)
        Me.TextBox16.TabIndex = 11
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 21)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(992, 224)
        Me.XGrid1.TabIndex = 187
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
        Me.Label45.Size = New System.Drawing.Size(992, 21)
        Me.Label45.TabIndex = 149
        Me.Label45.Text = "."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Controls.Add(Me.Label100)
        Me.Panel6.Controls.Add(Me.KurGuncelleCheck)
        Me.Panel6.Controls.Add(Me.CHB_Kapat)
        Me.Panel6.Controls.Add(Me.SimpleButton7)
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Controls.Add(Me.Tsayi1)
        Me.Panel6.Controls.Add(Me.Label89)
        Me.Panel6.Controls.Add(Me.ComboBox23)
        Me.Panel6.Controls.Add(Me.Label90)
        Me.Panel6.Controls.Add(Me.Grp_Barkod)
        Me.Panel6.Controls.Add(Me.CheckBox1)
        Me.Panel6.Controls.Add(Me.GroupBox7)
        Me.Panel6.Controls.Add(Me.ComboBox10)
        Me.Panel6.Controls.Add(Me.Label46)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.FTUR)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.ComboBox9)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.Label42)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.ComboBox7)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.Label41)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.TextBox9)
        Me.Panel6.Controls.Add(Me.KKON)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.K_ID)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.TextBox12)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.TextBox19)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Button14)
        Me.Panel6.Controls.Add(Me.L_FLISTE)
        Me.Panel6.Controls.Add(Me.B_FLST)
        Me.Panel6.Controls.Add(Me.L_FLBAS)
        Me.Panel6.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel6.Controls.Add(Me.Label53)
        Me.Panel6.Controls.Add(Me.B_RezDep)
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Controls.Add(Me.TextBox13)
        Me.Panel6.Controls.Add(Me.Label55)
        Me.Panel6.Controls.Add(Me.Label56)
        Me.Panel6.Controls.Add(Me.ComboBox14)
        Me.Panel6.Controls.Add(Me.Label57)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(992, 200)
        Me.Panel6.TabIndex = 152
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox4.Controls.Add(Me.CB_Fatura)
        Me.GroupBox4.Controls.Add(Me.ComboBox4)
        Me.GroupBox4.Controls.Add(Me.Button21)
        Me.GroupBox4.Controls.Add(Me.DG4)
        Me.GroupBox4.Location = New System.Drawing.Point(529, 140)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(228, 102)
        Me.GroupBox4.TabIndex = 141
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Alış/Satış Faturaları"
        Me.GroupBox4.Visible = False
        '
        'CB_Fatura
        '
        Me.CB_Fatura.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Fatura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Fatura.Location = New System.Drawing.Point(48, 45)
        Me.CB_Fatura.Name = "CB_Fatura"
        Me.CB_Fatura.Size = New System.Drawing.Size(179, 23)
        Me.CB_Fatura.TabIndex = 145
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(47, 20)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(179, 23)
        Me.ComboBox4.TabIndex = 144
        '
        'Button21
        '
        Me.Button21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button21.Appearance.Options.UseFont = True
        Me.Button21.Appearance.Options.UseForeColor = True
        Me.Button21.Location = New System.Drawing.Point(47, 73)
        Me.Button21.LookAndFeel.SkinName = "Lilian"
        Me.Button21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(179, 22)
        Me.Button21.TabIndex = 143
        Me.Button21.Text = "&Gizle"
        '
        'DG4
        '
        Me.DG4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG4.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DG4.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DG4.CaptionText = "Tüm Alış/Satış Faturalarının Listesi   (Stok Bazında)"
        Me.DG4.DataMember = ""
        Me.DG4.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DG4.Location = New System.Drawing.Point(9, 19)
        Me.DG4.Name = "DG4"
        Me.DG4.Size = New System.Drawing.Size(37, 73)
        Me.DG4.TabIndex = 142
        '
        'Label100
        '
        Me.Label100.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Red
        Me.Label100.Location = New System.Drawing.Point(575, 180)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(408, 17)
        Me.Label100.TabIndex = 222
        '
        'KurGuncelleCheck
        '
        Me.KurGuncelleCheck.AutoSize = True
        Me.KurGuncelleCheck.Location = New System.Drawing.Point(385, 179)
        Me.KurGuncelleCheck.Name = "KurGuncelleCheck"
        Me.KurGuncelleCheck.Size = New System.Drawing.Size(166, 19)
        Me.KurGuncelleCheck.TabIndex = 221
        Me.KurGuncelleCheck.Text = "Kurları Otomatik Güncelle"
        Me.KurGuncelleCheck.UseVisualStyleBackColor = True
        '
        'CHB_Kapat
        '
        Me.CHB_Kapat.AutoSize = True
        Me.CHB_Kapat.Location = New System.Drawing.Point(278, 179)
        Me.CHB_Kapat.Name = "CHB_Kapat"
        Me.CHB_Kapat.Size = New System.Drawing.Size(102, 19)
        Me.CHB_Kapat.TabIndex = 221
        Me.CHB_Kapat.Text = "Siparişi Kapat"
        Me.CHB_Kapat.UseVisualStyleBackColor = True
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseFont = True
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.Location = New System.Drawing.Point(906, 86)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(79, 38)
        Me.SimpleButton7.TabIndex = 216
        Me.SimpleButton7.Text = "Sipariş Cari"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.DG3)
        Me.GroupBox3.Controls.Add(Me.Button18)
        Me.GroupBox3.Controls.Add(Me.ComboBox5)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Location = New System.Drawing.Point(627, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(174, 97)
        Me.GroupBox3.TabIndex = 138
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Siparişler"
        Me.GroupBox3.Visible = False
        '
        'DG3
        '
        Me.DG3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.DataSource = Nothing
        Me.DG3.Location = New System.Drawing.Point(6, 20)
        Me.DG3.Name = "DG3"
        Me.DG3.RowCount = 0
        Me.DG3.Size = New System.Drawing.Size(0, 71)
        Me.DG3.TabIndex = 143
        Me.DG3.X_RowCount = 0
        Me.DG3.X_Secili_Satir = 0
        Me.DG3.X_Secili_Sutun = ""
        '
        'Button18
        '
        Me.Button18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button18.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button18.Appearance.Options.UseFont = True
        Me.Button18.Appearance.Options.UseForeColor = True
        Me.Button18.Location = New System.Drawing.Point(-16, 60)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(182, 21)
        Me.Button18.TabIndex = 137
        Me.Button18.Text = "Gizle"
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(-16, 20)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(182, 21)
        Me.ComboBox5.TabIndex = 142
        '
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(-15, 93)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Tümü"
        '
        'RadioButton4
        '
        Me.RadioButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton4.Location = New System.Drawing.Point(-16, 70)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton4.TabIndex = 139
        Me.RadioButton4.Text = "Kapanan"
        '
        'RadioButton5
        '
        Me.RadioButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton5.Location = New System.Drawing.Point(-16, 47)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton5.TabIndex = 138
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "Bekleyen"
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi1.Location = New System.Drawing.Point(200, 179)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(57, 20)
        Me.Tsayi1.TabIndex = 215
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(164, 178)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(42, 20)
        Me.Label89.TabIndex = 214
        Me.Label89.Text = "Kuru"
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox23.Location = New System.Drawing.Point(95, 178)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox23.TabIndex = 213
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(9, 180)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(80, 20)
        Me.Label90.TabIndex = 212
        Me.Label90.Text = "Döviz Türü"
        '
        'Grp_Barkod
        '
        Me.Grp_Barkod.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Grp_Barkod.Controls.Add(Me.SimpleButton6)
        Me.Grp_Barkod.Controls.Add(Me.Label75)
        Me.Grp_Barkod.Controls.Add(Me.TxtBarkod)
        Me.Grp_Barkod.Location = New System.Drawing.Point(264, 24)
        Me.Grp_Barkod.Name = "Grp_Barkod"
        Me.Grp_Barkod.Size = New System.Drawing.Size(328, 94)
        Me.Grp_Barkod.TabIndex = 211
        Me.Grp_Barkod.TabStop = False
        Me.Grp_Barkod.Text = "Barkod Girişi"
        Me.Grp_Barkod.Visible = False
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(218, 41)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(90, 21)
        Me.SimpleButton6.TabIndex = 59
        Me.SimpleButton6.Text = "&Kapat"
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(9, 42)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(53, 20)
        Me.Label75.TabIndex = 58
        Me.Label75.Text = "Barkod"
        '
        'TxtBarkod
        '
        Me.TxtBarkod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBarkod.Location = New System.Drawing.Point(68, 41)
        Me.TxtBarkod.MaxLength = 20
        Me.TxtBarkod.Name = "TxtBarkod"
        Me.TxtBarkod.Size = New System.Drawing.Size(146, 21)
        Me.TxtBarkod.TabIndex = 57
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(521, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(133, 19)
        Me.CheckBox1.TabIndex = 210
        Me.CheckBox1.Text = "Gelecekden Sipariş"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.SimpleButton3)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Controls.Add(Me.Label68)
        Me.GroupBox7.Controls.Add(Me.Label67)
        Me.GroupBox7.Controls.Add(Me.Label66)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Controls.Add(Me.Label64)
        Me.GroupBox7.Controls.Add(Me.Label63)
        Me.GroupBox7.Controls.Add(Me.Label62)
        Me.GroupBox7.Controls.Add(Me.Label61)
        Me.GroupBox7.Controls.Add(Me.Label60)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.Label58)
        Me.GroupBox7.Location = New System.Drawing.Point(45, 27)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(175, 38)
        Me.GroupBox7.TabIndex = 209
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Sipariş Satır Detayı"
        Me.GroupBox7.Visible = False
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Location = New System.Drawing.Point(111, 23)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(58, 72)
        Me.SimpleButton3.TabIndex = 71
        Me.SimpleButton3.Text = "Çıkış"
        '
        'Label71
        '
        Me.Label71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.BackColor = System.Drawing.Color.White
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Location = New System.Drawing.Point(13, 61)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(95, 34)
        Me.Label71.TabIndex = 70
        Me.Label71.Text = "../../...."
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.BackColor = System.Drawing.Color.White
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Location = New System.Drawing.Point(-54, 61)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(66, 34)
        Me.Label70.TabIndex = 69
        Me.Label70.Text = "0"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label69
        '
        Me.Label69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.BackColor = System.Drawing.Color.White
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Location = New System.Drawing.Point(-122, 61)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(66, 34)
        Me.Label69.TabIndex = 68
        Me.Label69.Text = "0"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.BackColor = System.Drawing.Color.White
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Location = New System.Drawing.Point(-189, 61)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(66, 34)
        Me.Label68.TabIndex = 67
        Me.Label68.Text = "0"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.BackColor = System.Drawing.Color.White
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(-256, 61)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(66, 34)
        Me.Label67.TabIndex = 66
        Me.Label67.Text = "0"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label66
        '
        Me.Label66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BackColor = System.Drawing.Color.White
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(166, 61)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(0, 34)
        Me.Label66.TabIndex = 65
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.White
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Location = New System.Drawing.Point(18, 61)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(147, 34)
        Me.Label65.TabIndex = 64
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(13, 24)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(95, 34)
        Me.Label64.TabIndex = 63
        Me.Label64.Text = "En Erken Termin Tarihi"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(-54, 24)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(66, 34)
        Me.Label63.TabIndex = 62
        Me.Label63.Text = "Max. Sipariş"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(-122, 24)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(66, 34)
        Me.Label62.TabIndex = 61
        Me.Label62.Text = "Rezerve Olan"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(-189, 24)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(66, 34)
        Me.Label61.TabIndex = 60
        Me.Label61.Text = "Gelecek Olan"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Location = New System.Drawing.Point(-256, 24)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(66, 34)
        Me.Label60.TabIndex = 59
        Me.Label60.Text = "Mevcut Stok"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(166, 24)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(0, 34)
        Me.Label59.TabIndex = 58
        Me.Label59.Text = "Stok Adı"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(18, 24)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(147, 34)
        Me.Label58.TabIndex = 57
        Me.Label58.Text = "Stok kodu"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Location = New System.Drawing.Point(95, 131)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(159, 23)
        Me.ComboBox10.TabIndex = 152
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label46.Location = New System.Drawing.Point(7, 132)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(82, 20)
        Me.Label46.TabIndex = 151
        Me.Label46.Text = "İletişim Türü"
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.ImageOptions.Image = CType(resources.GetObject("Button7.ImageOptions.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(804, 86)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 38)
        Me.Button7.TabIndex = 107
        Me.Button7.Text = "&Kaydet"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(327, 32)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(182, 21)
        Me.TextBox8.TabIndex = 3
        '
        'FTUR
        '
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(7, 9)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(318, 18)
        Me.FTUR.TabIndex = 82
        Me.FTUR.Text = "< Sipariş Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(805, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Location = New System.Drawing.Point(437, 128)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(59, 23)
        Me.ComboBox9.TabIndex = 150
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(886, 33)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(99, 22)
        Me.TextBox5.TabIndex = 4
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label42.Location = New System.Drawing.Point(382, 128)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(49, 26)
        Me.Label42.TabIndex = 149
        Me.Label42.Text = "Stok Rezerve"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Location = New System.Drawing.Point(326, 128)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(54, 23)
        Me.ComboBox7.TabIndex = 147
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(96, 34)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(127, 21)
        Me.TextBox7.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.Location = New System.Drawing.Point(261, 126)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(63, 26)
        Me.Label41.TabIndex = 146
        Me.Label41.Text = "Cariye Yansıt"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(260, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 20)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Belge No"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(913, 10)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(70, 16)
        Me.LinkLabel1.TabIndex = 126
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 157)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(95, 156)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(401, 21)
        Me.TextBox9.TabIndex = 10
        '
        'KKON
        '
        Me.KKON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(328, 9)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(657, 18)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button10
        '
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Location = New System.Drawing.Point(226, 34)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 22)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "F5"
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(886, 57)
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(99, 22)
        Me.TextBox3.TabIndex = 7
        '
        'K_ID
        '
        Me.K_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(686, 31)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(114, 22)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(805, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 20)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "Teslim Tarihi"
        '
        'Button12
        '
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Location = New System.Drawing.Point(226, 81)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 22)
        Me.Button12.TabIndex = 9
        Me.Button12.Text = "..."
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(7, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 20)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "Depo Kodu"
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(327, 55)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(473, 22)
        Me.Label27.TabIndex = 95
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(96, 82)
        Me.TextBox12.MaxLength = 30
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(127, 21)
        Me.TextBox12.TabIndex = 8
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Blue
        Me.Label28.Location = New System.Drawing.Point(260, 55)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 20)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Cari Adı"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(260, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 20)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Depo Adı"
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(96, 58)
        Me.TextBox19.MaxLength = 30
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(127, 21)
        Me.TextBox19.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(327, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(473, 22)
        Me.Label21.TabIndex = 74
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(7, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = "Cari Kodu"
        '
        'Button14
        '
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Location = New System.Drawing.Point(226, 57)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 22)
        Me.Button14.TabIndex = 6
        Me.Button14.Text = "..."
        '
        'L_FLISTE
        '
        Me.L_FLISTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_FLISTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_FLISTE.Location = New System.Drawing.Point(575, 129)
        Me.L_FLISTE.Name = "L_FLISTE"
        Me.L_FLISTE.Size = New System.Drawing.Size(196, 22)
        Me.L_FLISTE.TabIndex = 201
        '
        'B_FLST
        '
        Me.B_FLST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_FLST.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_FLST.Appearance.Options.UseForeColor = True
        Me.B_FLST.Location = New System.Drawing.Point(771, 128)
        Me.B_FLST.LookAndFeel.SkinName = "Lilian"
        Me.B_FLST.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_FLST.Name = "B_FLST"
        Me.B_FLST.Size = New System.Drawing.Size(30, 24)
        Me.B_FLST.TabIndex = 200
        Me.B_FLST.Text = "..."
        '
        'L_FLBAS
        '
        Me.L_FLBAS.Location = New System.Drawing.Point(499, 131)
        Me.L_FLBAS.Name = "L_FLBAS"
        Me.L_FLBAS.Size = New System.Drawing.Size(73, 20)
        Me.L_FLBAS.TabIndex = 199
        Me.L_FLBAS.Text = "Fiyat Listesi"
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(575, 155)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(228, 23)
        Me.CB_IS_SUBE.TabIndex = 155
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label53.Location = New System.Drawing.Point(500, 158)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(73, 20)
        Me.Label53.TabIndex = 154
        Me.Label53.Text = "İşlem Şubesi"
        '
        'B_RezDep
        '
        Me.B_RezDep.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_RezDep.Appearance.Options.UseForeColor = True
        Me.B_RezDep.Location = New System.Drawing.Point(226, 104)
        Me.B_RezDep.LookAndFeel.SkinName = "Lilian"
        Me.B_RezDep.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_RezDep.Name = "B_RezDep"
        Me.B_RezDep.Size = New System.Drawing.Size(30, 22)
        Me.B_RezDep.TabIndex = 203
        Me.B_RezDep.Text = "..."
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(7, 106)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(88, 20)
        Me.Label54.TabIndex = 204
        Me.Label54.Text = "Rez.Çık.Depo"
        '
        'TextBox13
        '
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Location = New System.Drawing.Point(96, 105)
        Me.TextBox13.MaxLength = 30
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(127, 21)
        Me.TextBox13.TabIndex = 202
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(260, 101)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(65, 20)
        Me.Label55.TabIndex = 205
        Me.Label55.Text = "Rez.D.Adı"
        '
        'Label56
        '
        Me.Label56.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Location = New System.Drawing.Point(327, 102)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(473, 22)
        Me.Label56.TabIndex = 206
        '
        'ComboBox14
        '
        Me.ComboBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox14.Location = New System.Drawing.Point(807, 154)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(178, 23)
        Me.ComboBox14.TabIndex = 208
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label57.Location = New System.Drawing.Point(808, 130)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(177, 20)
        Me.Label57.TabIndex = 207
        Me.Label57.Text = "Satış Personeli"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label91)
        Me.Panel5.Controls.Add(Me.Label92)
        Me.Panel5.Controls.Add(Me.GRP_DOku)
        Me.Panel5.Controls.Add(Me.Label96)
        Me.Panel5.Controls.Add(Me.Label97)
        Me.Panel5.Controls.Add(Me.Label50)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.Label47)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.H_Islem)
        Me.Panel5.Controls.Add(Me.H_Combo)
        Me.Panel5.Controls.Add(Me.H_Label)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.ComboBox8)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.TextBox20)
        Me.Panel5.Controls.Add(Me.Ldegis)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 462)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(992, 118)
        Me.Panel5.TabIndex = 151
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.BackColor = System.Drawing.Color.DimGray
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(802, 69)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(77, 18)
        Me.Label91.TabIndex = 203
        Me.Label91.Text = "Döviz.Top."
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label92.Location = New System.Drawing.Point(881, 69)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(108, 18)
        Me.Label92.TabIndex = 202
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GRP_DOku
        '
        Me.GRP_DOku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton4)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton5)
        Me.GRP_DOku.Controls.Add(Me.RadioButton6)
        Me.GRP_DOku.Controls.Add(Me.RadioButton7)
        Me.GRP_DOku.Controls.Add(Me.RadioButton8)
        Me.GRP_DOku.Controls.Add(Me.Label74)
        Me.GRP_DOku.Location = New System.Drawing.Point(555, 20)
        Me.GRP_DOku.Name = "GRP_DOku"
        Me.GRP_DOku.Size = New System.Drawing.Size(207, 101)
        Me.GRP_DOku.TabIndex = 201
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
        Me.SimpleButton4.Location = New System.Drawing.Point(122, 68)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton4.TabIndex = 193
        Me.SimpleButton4.Text = "Vazgeç"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Location = New System.Drawing.Point(6, 68)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton5.TabIndex = 192
        Me.SimpleButton5.Text = "Dosya Ara"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(122, 43)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(56, 19)
        Me.RadioButton6.TabIndex = 179
        Me.RadioButton6.Text = "Virgül"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Location = New System.Drawing.Point(72, 43)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(46, 19)
        Me.RadioButton7.TabIndex = 178
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Tab"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(14, 43)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton8.TabIndex = 177
        Me.RadioButton8.Text = "Boşluk"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(11, 23)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(162, 20)
        Me.Label74.TabIndex = 176
        Me.Label74.Text = "Ayraç"
        '
        'Label96
        '
        Me.Label96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label96.BackColor = System.Drawing.Color.DimGray
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(801, 50)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(78, 18)
        Me.Label96.TabIndex = 199
        Me.Label96.Text = "Tevkifat Tutarı"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label97.Location = New System.Drawing.Point(881, 50)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(108, 18)
        Me.Label97.TabIndex = 200
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.BackColor = System.Drawing.Color.DimGray
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(608, 69)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(78, 18)
        Me.Label50.TabIndex = 192
        Me.Label50.Text = "G.İskonto Top."
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label51.Location = New System.Drawing.Point(688, 69)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(107, 18)
        Me.Label51.TabIndex = 191
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.DimGray
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(608, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(78, 18)
        Me.Label47.TabIndex = 189
        Me.Label47.Text = "Toplam"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label49.Location = New System.Drawing.Point(688, 31)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(107, 18)
        Me.Label49.TabIndex = 190
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.DimGray
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(608, 88)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(78, 18)
        Me.Label43.TabIndex = 150
        Me.Label43.Text = "Ara Toplam"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label44.Location = New System.Drawing.Point(688, 88)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(107, 18)
        Me.Label44.TabIndex = 151
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(801, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 18)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Genel Toplam"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(881, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 18)
        Me.Label5.TabIndex = 104
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DimGray
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(801, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 18)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = " Kdv Toplamı"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(881, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 18)
        Me.Label12.TabIndex = 109
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(608, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 18)
        Me.Label18.TabIndex = 110
        Me.Label18.Text = "K.İskonto Top."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.Location = New System.Drawing.Point(688, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 18)
        Me.Label17.TabIndex = 111
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'H_Islem
        '
        Me.H_Islem.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.H_Islem.Appearance.ForeColor = System.Drawing.Color.Black
        Me.H_Islem.Appearance.Options.UseFont = True
        Me.H_Islem.Appearance.Options.UseForeColor = True
        Me.H_Islem.Appearance.Options.UseTextOptions = True
        Me.H_Islem.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.H_Islem.Location = New System.Drawing.Point(450, 28)
        Me.H_Islem.LookAndFeel.SkinName = "Lilian"
        Me.H_Islem.LookAndFeel.UseDefaultLookAndFeel = False
        Me.H_Islem.Name = "H_Islem"
        Me.H_Islem.Size = New System.Drawing.Size(130, 24)
        Me.H_Islem.TabIndex = 198
        Me.H_Islem.Text = "İşlemi Gerçekleştir."
        '
        'H_Combo
        '
        Me.H_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.H_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_Combo.Location = New System.Drawing.Point(259, 28)
        Me.H_Combo.Name = "H_Combo"
        Me.H_Combo.Size = New System.Drawing.Size(185, 21)
        Me.H_Combo.TabIndex = 197
        '
        'H_Label
        '
        Me.H_Label.Location = New System.Drawing.Point(160, 30)
        Me.H_Label.Name = "H_Label"
        Me.H_Label.Size = New System.Drawing.Size(93, 20)
        Me.H_Label.TabIndex = 196
        Me.H_Label.Text = "Hızlı İşlem"
        '
        'Button8
        '
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(450, 58)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 51)
        Me.Button8.TabIndex = 21
        Me.Button8.Text = "&Kapat"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Button28)
        Me.Panel1.Controls.Add(Me.Button27)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.sg1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 20)
        Me.Panel1.TabIndex = 80
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(472, 2)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(109, 16)
        Me.Label88.TabIndex = 148
        Me.Label88.Text = "[Ins]  Kalem Ekle"
        '
        'Button28
        '
        Me.Button28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button28.Appearance.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button28.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button28.Appearance.Options.UseFont = True
        Me.Button28.Appearance.Options.UseForeColor = True
        Me.Button28.Location = New System.Drawing.Point(735, -1)
        Me.Button28.LookAndFeel.SkinName = "Lilian"
        Me.Button28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(115, 22)
        Me.Button28.TabIndex = 147
        Me.Button28.Text = "Ödeme Sevkiyat"
        '
        'Button27
        '
        Me.Button27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button27.Appearance.Font = New System.Drawing.Font("Arial", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button27.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button27.Appearance.Options.UseFont = True
        Me.Button27.Appearance.Options.UseForeColor = True
        Me.Button27.Location = New System.Drawing.Point(849, -1)
        Me.Button27.LookAndFeel.SkinName = "Lilian"
        Me.Button27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(134, 22)
        Me.Button27.TabIndex = 146
        Me.Button27.Text = "Fiş İçinde Arama"
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(346, 2)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(119, 16)
        Me.Label48.TabIndex = 136
        Me.Label48.Text = "[F7]  Stok Miktarları"
        '
        'Label37
        '
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(224, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 16)
        Me.Label37.TabIndex = 135
        Me.Label37.Text = "[F6]  Brm.Fiy.Bul"
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(126, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(78, 16)
        Me.Label35.TabIndex = 134
        Me.Label35.Text = "[F3]  Fiyatlar"
        '
        'sg1
        '
        Me.sg1.ForeColor = System.Drawing.Color.White
        Me.sg1.Location = New System.Drawing.Point(2, 1)
        Me.sg1.Name = "sg1"
        Me.sg1.Size = New System.Drawing.Size(94, 18)
        Me.sg1.TabIndex = 125
        Me.sg1.Text = "Sürekli giriş"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.SkyBlue
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(261, 56)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(183, 27)
        Me.Label30.TabIndex = 106
        Me.Label30.Text = "Genel İskonto [F5] = Tutar Dağıt  / [F6] = Yüzde Dağıt"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Location = New System.Drawing.Point(159, 58)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(94, 23)
        Me.ComboBox8.TabIndex = 148
        '
        'Button11
        '
        Me.Button11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseFont = True
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.ImageOptions.Image = CType(resources.GetObject("Button11.ImageOptions.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(4, 32)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(65, 79)
        Me.Button11.TabIndex = 18
        Me.Button11.Text = "&Yeni"
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseFont = True
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.ImageOptions.Image = CType(resources.GetObject("BFis_Kaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(75, 31)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(79, 80)
        Me.BFis_Kaydet.TabIndex = 10
        Me.BFis_Kaydet.Text = "&Onayla"
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(261, 85)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(183, 21)
        Me.TextBox20.TabIndex = 105
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ldegis
        '
        Me.Ldegis.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Ldegis.ForeColor = System.Drawing.Color.Red
        Me.Ldegis.Location = New System.Drawing.Point(417, 86)
        Me.Ldegis.Name = "Ldegis"
        Me.Ldegis.Size = New System.Drawing.Size(27, 20)
        Me.Ldegis.TabIndex = 112
        Me.Ldegis.Text = "0"
        Me.Ldegis.Visible = False
        '
        'Button23
        '
        Me.Button23.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = True
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.ImageOptions.Image = CType(resources.GetObject("Button23.ImageOptions.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(159, 83)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(94, 28)
        Me.Button23.TabIndex = 118
        Me.Button23.Text = "Yaz&dır"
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
        Me.TabControl1.Size = New System.Drawing.Size(1006, 609)
        Me.TabControl1.TabIndex = 0
        '
        'Kisa_Menu
        '
        Me.Kisa_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StokMiktarListesiToolStripMenuItem, Me.FişiKopyalaToolStripMenuItem, Me.ToolStripMenuItem1, Me.AlışFaturaListesiToolStripMenuItem, Me.SiparişListesiToolStripMenuItem, Me.VerilenSiparişListesiToolStripMenuItem, Me.ToolStripMenuItem3, Me.SiparişKarlılıkDurumuToolStripMenuItem, Me.ToolStripMenuItem2, Me.BelgeyiYedekleToolStripMenuItem, Me.DeğerleriYedekleToolStripMenuItem, Me.SiparişBağlıEvrakListesiToolStripMenuItem, Me.ÜretimMalzemeİhtiyaçListesiToolStripMenuItem, Me.KdvTefkifatıToolStripMenuItem, Me.KDVOranMatrahBiToolStripMenuItem, Me.SatırSiparişDeğerleriniYükleToolStripMenuItem, Me.ArayaSatırEkleToolStripMenuItem, Me.TahsilatİşlemleriToolStripMenuItem})
        Me.Kisa_Menu.Name = "Kisa_Menu"
        Me.Kisa_Menu.Size = New System.Drawing.Size(283, 400)
        '
        'StokMiktarListesiToolStripMenuItem
        '
        Me.StokMiktarListesiToolStripMenuItem.Name = "StokMiktarListesiToolStripMenuItem"
        Me.StokMiktarListesiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.StokMiktarListesiToolStripMenuItem.Text = "Seçilenleri Stok Miktar Listesinde Göster"
        '
        'FişiKopyalaToolStripMenuItem
        '
        Me.FişiKopyalaToolStripMenuItem.Name = "FişiKopyalaToolStripMenuItem"
        Me.FişiKopyalaToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.FişiKopyalaToolStripMenuItem.Text = "Fişi Kopyala"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem1.Text = "Seçilenlerin Gruplarını Güncelle"
        '
        'AlışFaturaListesiToolStripMenuItem
        '
        Me.AlışFaturaListesiToolStripMenuItem.Name = "AlışFaturaListesiToolStripMenuItem"
        Me.AlışFaturaListesiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.AlışFaturaListesiToolStripMenuItem.Text = "Alış Fatura Listesi"
        '
        'SiparişListesiToolStripMenuItem
        '
        Me.SiparişListesiToolStripMenuItem.Name = "SiparişListesiToolStripMenuItem"
        Me.SiparişListesiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.SiparişListesiToolStripMenuItem.Text = "Alınan Sipariş Listesi"
        '
        'VerilenSiparişListesiToolStripMenuItem
        '
        Me.VerilenSiparişListesiToolStripMenuItem.Name = "VerilenSiparişListesiToolStripMenuItem"
        Me.VerilenSiparişListesiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.VerilenSiparişListesiToolStripMenuItem.Text = "Verilen Sipariş Listesi"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem3.Text = "Sipariş Satır Detayı"
        '
        'SiparişKarlılıkDurumuToolStripMenuItem
        '
        Me.SiparişKarlılıkDurumuToolStripMenuItem.Name = "SiparişKarlılıkDurumuToolStripMenuItem"
        Me.SiparişKarlılıkDurumuToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.SiparişKarlılıkDurumuToolStripMenuItem.Text = "Sipariş Karlılık Durumu"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(282, 22)
        Me.ToolStripMenuItem2.Text = "Stok Yeterlilik Durumu"
        '
        'BelgeyiYedekleToolStripMenuItem
        '
        Me.BelgeyiYedekleToolStripMenuItem.Name = "BelgeyiYedekleToolStripMenuItem"
        Me.BelgeyiYedekleToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.BelgeyiYedekleToolStripMenuItem.Text = "Belgeyi Yedekle"
        '
        'DeğerleriYedekleToolStripMenuItem
        '
        Me.DeğerleriYedekleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Miktar_Yay, Me.BrmFiyat_Yay, Me.Kdv_Yay, Me.Iskonto_Yay, Me.SatırAciklama_Yay, Me.Personel_Yay})
        Me.DeğerleriYedekleToolStripMenuItem.Name = "DeğerleriYedekleToolStripMenuItem"
        Me.DeğerleriYedekleToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.DeğerleriYedekleToolStripMenuItem.Text = "Değeri Yay"
        '
        'Miktar_Yay
        '
        Me.Miktar_Yay.Name = "Miktar_Yay"
        Me.Miktar_Yay.Size = New System.Drawing.Size(153, 22)
        Me.Miktar_Yay.Tag = "1"
        Me.Miktar_Yay.Text = "Miktar"
        '
        'BrmFiyat_Yay
        '
        Me.BrmFiyat_Yay.Name = "BrmFiyat_Yay"
        Me.BrmFiyat_Yay.Size = New System.Drawing.Size(153, 22)
        Me.BrmFiyat_Yay.Tag = "2"
        Me.BrmFiyat_Yay.Text = "Brm Fiyat"
        '
        'Kdv_Yay
        '
        Me.Kdv_Yay.Name = "Kdv_Yay"
        Me.Kdv_Yay.Size = New System.Drawing.Size(153, 22)
        Me.Kdv_Yay.Tag = "3"
        Me.Kdv_Yay.Text = "Kdv"
        '
        'Iskonto_Yay
        '
        Me.Iskonto_Yay.Name = "Iskonto_Yay"
        Me.Iskonto_Yay.Size = New System.Drawing.Size(153, 22)
        Me.Iskonto_Yay.Tag = "4"
        Me.Iskonto_Yay.Text = "İskonto"
        '
        'SatırAciklama_Yay
        '
        Me.SatırAciklama_Yay.Name = "SatırAciklama_Yay"
        Me.SatırAciklama_Yay.Size = New System.Drawing.Size(153, 22)
        Me.SatırAciklama_Yay.Tag = "5"
        Me.SatırAciklama_Yay.Text = "Satır Açıklama"
        '
        'Personel_Yay
        '
        Me.Personel_Yay.Name = "Personel_Yay"
        Me.Personel_Yay.Size = New System.Drawing.Size(153, 22)
        Me.Personel_Yay.Tag = "6"
        Me.Personel_Yay.Text = "Personel Bilgisi"
        '
        'SiparişBağlıEvrakListesiToolStripMenuItem
        '
        Me.SiparişBağlıEvrakListesiToolStripMenuItem.Name = "SiparişBağlıEvrakListesiToolStripMenuItem"
        Me.SiparişBağlıEvrakListesiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.SiparişBağlıEvrakListesiToolStripMenuItem.Text = "Sipariş Bağlı Evrak Listesi"
        '
        'ÜretimMalzemeİhtiyaçListesiToolStripMenuItem
        '
        Me.ÜretimMalzemeİhtiyaçListesiToolStripMenuItem.Name = "ÜretimMalzemeİhtiyaçListesiToolStripMenuItem"
        Me.ÜretimMalzemeİhtiyaçListesiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.ÜretimMalzemeİhtiyaçListesiToolStripMenuItem.Text = "Üretim Malzeme İhtiyaç Listesi"
        '
        'KdvTefkifatıToolStripMenuItem
        '
        Me.KdvTefkifatıToolStripMenuItem.Name = "KdvTefkifatıToolStripMenuItem"
        Me.KdvTefkifatıToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.KdvTefkifatıToolStripMenuItem.Text = "KDV Tevkifatı Uygula"
        '
        'KDVOranMatrahBiToolStripMenuItem
        '
        Me.KDVOranMatrahBiToolStripMenuItem.Name = "KDVOranMatrahBiToolStripMenuItem"
        Me.KDVOranMatrahBiToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.KDVOranMatrahBiToolStripMenuItem.Text = "KDV Oran Matrah Bilgisi"
        '
        'SatırSiparişDeğerleriniYükleToolStripMenuItem
        '
        Me.SatırSiparişDeğerleriniYükleToolStripMenuItem.Name = "SatırSiparişDeğerleriniYükleToolStripMenuItem"
        Me.SatırSiparişDeğerleriniYükleToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.SatırSiparişDeğerleriniYükleToolStripMenuItem.Text = "Satır Sipariş Değerlerini Yükle"
        '
        'ArayaSatırEkleToolStripMenuItem
        '
        Me.ArayaSatırEkleToolStripMenuItem.Name = "ArayaSatırEkleToolStripMenuItem"
        Me.ArayaSatırEkleToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.ArayaSatırEkleToolStripMenuItem.Text = "Araya Satır Ekle"
        '
        'TahsilatİşlemleriToolStripMenuItem
        '
        Me.TahsilatİşlemleriToolStripMenuItem.Name = "TahsilatİşlemleriToolStripMenuItem"
        Me.TahsilatİşlemleriToolStripMenuItem.Size = New System.Drawing.Size(282, 22)
        Me.TahsilatİşlemleriToolStripMenuItem.Text = "Tahsilat İşlemleri"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SU_MenuItem7, Me.SU_MenuItem8})
        '
        'SU_MenuItem7
        '
        Me.SU_MenuItem7.Index = 0
        Me.SU_MenuItem7.Text = "Alınan Sipariş Olarak Kopyala"
        '
        'SU_MenuItem8
        '
        Me.SU_MenuItem8.Index = 1
        Me.SU_MenuItem8.Text = "Verilen Sipariş Olarak Kopyala"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem2, Me.MenuItem1})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Ekle"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "Güncelle"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "İncele"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "Rapor"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "Seçilen Siparişlerin Durumunu Kapatılabilir Yap"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 6
        Me.MenuItem1.Text = "Seçilen Siparişlerin Durumunu Artık Kapatılmayacak Yap"
        '
        'SIPARIS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1006, 609)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "SIPARIS"
        Me.Text = "Sipariş Takibi"
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GBKDVT.ResumeLayout(False)
        Me.GBKDVT.PerformLayout()
        Me.S_GRP_GUN.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DG4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.Grp_Barkod.ResumeLayout(False)
        Me.Grp_Barkod.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GRP_DOku.ResumeLayout(False)
        Me.GRP_DOku.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Kisa_Menu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
