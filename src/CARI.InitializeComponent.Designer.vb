Partial Public Class CARI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button66 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button65 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button64 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Cmb_Filce = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Button63 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TbTarih6 = New eyaz.TbTarih()
        Me.TbTarih7 = New eyaz.TbTarih()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TN_AKur = New eyaz.TNsayi()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.CB_DAlacak = New System.Windows.Forms.ComboBox()
        Me.CB_DBorc = New System.Windows.Forms.ComboBox()
        Me.TN_BKur = New eyaz.TNsayi()
        Me.L_CARI_FAT_DBORC = New System.Windows.Forms.Label()
        Me.L_CARI_FAT_DALACAK = New System.Windows.Forms.Label()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Ttextbox3 = New eyaz.TbTarih()
        Me.Ttextbox4 = New eyaz.TbTarih()
        Me.B_Tan_Adres = New DevExpress.XtraEditors.SimpleButton()
        Me.Button59 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Button54 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox88 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Button24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button22 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox62 = New System.Windows.Forms.TextBox()
        Me.L_CARI_FAT_GSM2 = New System.Windows.Forms.Label()
        Me.TextBox60 = New System.Windows.Forms.TextBox()
        Me.TextBox61 = New System.Windows.Forms.TextBox()
        Me.L_CARI_FAT_TEL3 = New System.Windows.Forms.Label()
        Me.L_CARI_FAT_TEL2 = New System.Windows.Forms.Label()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_CARI_FATADR3 = New System.Windows.Forms.Label()
        Me.L_CARI_FATADR2 = New System.Windows.Forms.Label()
        Me.L_CARI_FATADR1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.L_CARI_FAT_WEB = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.L_CARI_FAT_EPOSTA = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.L_CARI_FAT_GSM1 = New System.Windows.Forms.Label()
        Me.L_CARI_FAT_FAX = New System.Windows.Forms.Label()
        Me.L_CARI_FAT_TEL1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.Tsayi3 = New eyaz.Tsayi()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TNsayi2 = New eyaz.Tsayi()
        Me.TNsayi1 = New eyaz.Tsayi()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.TextBox65 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TIC_AYVADE = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.L_CARI_TIC_SATPER = New System.Windows.Forms.Label()
        Me.TextBox63 = New System.Windows.Forms.TextBox()
        Me.TextBox59 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.L_CARI_TIC_ALVADE = New System.Windows.Forms.Label()
        Me.TextBox58 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TIC_SATVADE = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.L_CARI_TIC_RISK_ASIM = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.L_CARI_TIC_ALACAK = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.L_CARI_TIC_BORC = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.L_CARI_TIC_BAKIYE = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TIC_ISK_ORAN = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TIC_ISK_TUT = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TIC_RISK_LIM = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox51 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TIC_VERGINOSU = New System.Windows.Forms.Label()
        Me.L_CARI_TIC_VERGIDAIRESI = New System.Windows.Forms.Label()
        Me.TabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox55 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox44 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox48 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox49 = New System.Windows.Forms.TextBox()
        Me.TextBox50 = New System.Windows.Forms.TextBox()
        Me.TabPage17 = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.XGrid3 = New eyaz.XGrid()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.XGrid4 = New eyaz.XGrid()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TNsayi3 = New eyaz.TNsayi()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.TabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.TextBox86 = New System.Windows.Forms.TextBox()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.DGV6 = New eyaz.XGrid()
        Me.CGrp1 = New GALBEREX.CGruplar()
        Me.Button58 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button57 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button56 = New DevExpress.XtraEditors.SimpleButton()
        Me.G4 = New System.Windows.Forms.TextBox()
        Me.G3 = New System.Windows.Forms.TextBox()
        Me.G2 = New System.Windows.Forms.TextBox()
        Me.G1 = New System.Windows.Forms.TextBox()
        Me.Button53 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button52 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button51 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button50 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_CARI_TIC_HES_TUR = New System.Windows.Forms.Label()
        Me.L_CARI_TIC_HES_GRP = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox64 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox57 = New System.Windows.Forms.TextBox()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.MUH_L2 = New System.Windows.Forms.Label()
        Me.MUH_TEXT = New System.Windows.Forms.TextBox()
        Me.MUH_BUT = New DevExpress.XtraEditors.SimpleButton()
        Me.MUH_L1 = New System.Windows.Forms.Label()
        Me.TextBox52 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TextBox53 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox54 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.DG4 = New eyaz.XGrid()
        Me.TabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.DG1 = New eyaz.XGrid()
        Me.TabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.DG2 = New eyaz.XGrid()
        Me.TabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button29 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.H_BTUR = New System.Windows.Forms.Label()
        Me.H_ALACAK = New System.Windows.Forms.Label()
        Me.H_BORC = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.H_BAKIYE = New System.Windows.Forms.Label()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage10 = New DevExpress.XtraTab.XtraTabPage()
        Me.Button42 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button61 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button62 = New DevExpress.XtraEditors.SimpleButton()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Button49 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button48 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button36 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ADI = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ARSIV = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Button39 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button40 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ACIKLAMA = New System.Windows.Forms.TextBox()
        Me.D_ORJINAL = New System.Windows.Forms.TextBox()
        Me.D_TARIH = New eyaz.TbTarih()
        Me.D_BELGENO = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Button38 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_GRUP = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.Button37 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button35 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button34 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button33 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage11 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.TextBox85 = New System.Windows.Forms.TextBox()
        Me.TextBox84 = New System.Windows.Forms.TextBox()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox79 = New System.Windows.Forms.TextBox()
        Me.TextBox78 = New System.Windows.Forms.TextBox()
        Me.TextBox77 = New System.Windows.Forms.TextBox()
        Me.TextBox76 = New System.Windows.Forms.TextBox()
        Me.TextBox75 = New System.Windows.Forms.TextBox()
        Me.TextBox74 = New System.Windows.Forms.TextBox()
        Me.TextBox73 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox82 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox81 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox80 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox72 = New System.Windows.Forms.TextBox()
        Me.TextBox71 = New System.Windows.Forms.TextBox()
        Me.TextBox70 = New System.Windows.Forms.TextBox()
        Me.TextBox69 = New System.Windows.Forms.TextBox()
        Me.TextBox68 = New System.Windows.Forms.TextBox()
        Me.TextBox67 = New System.Windows.Forms.TextBox()
        Me.TextBox66 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage12 = New DevExpress.XtraTab.XtraTabPage()
        Me.XGrid5 = New eyaz.XGrid()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.TbTarih8 = New eyaz.TbTarih()
        Me.TbTarih9 = New eyaz.TbTarih()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage13 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid6 = New eyaz.XGrid()
        Me.DGV5 = New eyaz.XGrid()
        Me.Button47 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.H_DBTUR = New System.Windows.Forms.Label()
        Me.H_DALACAK = New System.Windows.Forms.Label()
        Me.H_DBORC = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.H_DBAKIYE = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Button46 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage16 = New DevExpress.XtraTab.XtraTabPage()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.XGrid2 = New eyaz.XGrid()
        Me.TabPage18 = New DevExpress.XtraTab.XtraTabPage()
        Me.XGrid7 = New eyaz.XGrid()
        Me.Tb_SipTar2 = New eyaz.TbTarih()
        Me.SimpleButton25 = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_SipDurum = New System.Windows.Forms.ComboBox()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.CB_SipTur = New System.Windows.Forms.ComboBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Txt_SipStok = New System.Windows.Forms.TextBox()
        Me.SimpleButton24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Lbl_SipStok = New System.Windows.Forms.Label()
        Me.Tb_SipTar1 = New eyaz.TbTarih()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.L_CARI_TCKIMLIK = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.L_CARI_ILGILI = New System.Windows.Forms.Label()
        Me.L_CARI_ADI = New System.Windows.Forms.Label()
        Me.L_CARI_KODU = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.L_CARI_UNVAN1 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.L_CARI_ALTER_ADI = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.L_CARI_HIZLI_ISLEM = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox56 = New System.Windows.Forms.TextBox()
        Me.L_CARI_UNVAN2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.L_CARI_DURUM = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.TV1 = New System.Windows.Forms.TreeView()
        Me.S_LBul = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Tmetin9 = New eyaz.Tmetin()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Tmetin8 = New eyaz.Tmetin()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Tmetin7 = New eyaz.Tmetin()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Tmetin6 = New eyaz.Tmetin()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Tmetin5 = New eyaz.Tmetin()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Tmetin4 = New eyaz.Tmetin()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Tmetin3 = New eyaz.Tmetin()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Tmetin2 = New eyaz.Tmetin()
        Me.Tmetin1 = New eyaz.Tmetin()
        Me.S_Bul = New DevExpress.XtraEditors.SimpleButton()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.S_Cikis = New DevExpress.XtraEditors.SimpleButton()
        Me.S_Ekle = New DevExpress.XtraEditors.SimpleButton()
        Me.S_Duzelt = New DevExpress.XtraEditors.SimpleButton()
        Me.S_Incele = New DevExpress.XtraEditors.SimpleButton()
        Me.S_Rapor = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AşagıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YukarıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KaydetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Panel1.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.Button66)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.Button65)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Button64)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.B_ARA)
        Me.Panel1.Controls.Add(Me.B_SIL)
        Me.Panel1.Controls.Add(Me.B_YENI)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 546)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1129, 36)
        Me.Panel1.TabIndex = 19
        'SimpleButton3
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImageOptions.Image = My.Resources.Resources.devam
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(814, 1)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(72, 34)
        Me.SimpleButton3.TabIndex = 99
        Me.SimpleButton3.Text = "SMS"
        'Button66
        Me.Button66.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button66.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button66.Appearance.Options.UseFont = True
        Me.Button66.Appearance.Options.UseForeColor = True
        Me.Button66.ImageOptions.Image = CType(resources.GetObject("Button66.ImageOptions.Image"), System.Drawing.Image)
        Me.Button66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button66.Location = New System.Drawing.Point(736, 1)
        Me.Button66.LookAndFeel.SkinName = "Lilian"
        Me.Button66.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(72, 34)
        Me.Button66.TabIndex = 98
        Me.Button66.Text = "&Etiket"
        'B_CIK
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.ImageOptions.Image = CType(resources.GetObject("B_CIK.ImageOptions.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(1053, 1)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(72, 34)
        Me.B_CIK.TabIndex = 21
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        'Button65
        Me.Button65.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button65.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button65.Appearance.Options.UseFont = True
        Me.Button65.Appearance.Options.UseForeColor = True
        Me.Button65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button65.Location = New System.Drawing.Point(677, 1)
        Me.Button65.LookAndFeel.SkinName = "Lilian"
        Me.Button65.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(46, 34)
        Me.Button65.TabIndex = 97
        Me.Button65.Text = ">"
        'Button32
        Me.Button32.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button32.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button32.Appearance.Options.UseFont = True
        Me.Button32.Appearance.Options.UseForeColor = True
        Me.Button32.ImageOptions.Image = CType(resources.GetObject("Button32.ImageOptions.Image"), System.Drawing.Image)
        Me.Button32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button32.Location = New System.Drawing.Point(436, 1)
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(72, 34)
        Me.Button32.TabIndex = 50
        Me.Button32.Text = "Yedekle"
        'Button64
        Me.Button64.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button64.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button64.Appearance.Options.UseFont = True
        Me.Button64.Appearance.Options.UseForeColor = True
        Me.Button64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button64.Location = New System.Drawing.Point(628, 1)
        Me.Button64.LookAndFeel.SkinName = "Lilian"
        Me.Button64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(46, 34)
        Me.Button64.TabIndex = 96
        Me.Button64.Text = "<"
        'Button8
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"), System.Drawing.Image)
        Me.Button8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button8.Location = New System.Drawing.Point(340, 1)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(88, 34)
        Me.Button8.TabIndex = 49
        Me.Button8.Text = "&Ekstre"
        'Button3
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(263, 1)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 34)
        Me.Button3.TabIndex = 48
        Me.Button3.Text = "&Rapor"
        'B_ARA
        Me.B_ARA.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_ARA.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_ARA.Appearance.Options.UseFont = True
        Me.B_ARA.Appearance.Options.UseForeColor = True
        Me.B_ARA.ImageOptions.Image = CType(resources.GetObject("B_ARA.ImageOptions.Image"), System.Drawing.Image)
        Me.B_ARA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_ARA.Location = New System.Drawing.Point(181, 1)
        Me.B_ARA.LookAndFeel.SkinName = "Lilian"
        Me.B_ARA.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.Size = New System.Drawing.Size(72, 34)
        Me.B_ARA.TabIndex = 19
        Me.B_ARA.Text = "&Ara"
        'B_SIL
        Me.B_SIL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_SIL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_SIL.Appearance.Options.UseFont = True
        Me.B_SIL.Appearance.Options.UseForeColor = True
        Me.B_SIL.ImageOptions.Image = CType(resources.GetObject("B_SIL.ImageOptions.Image"), System.Drawing.Image)
        Me.B_SIL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_SIL.Location = New System.Drawing.Point(540, 1)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(72, 34)
        Me.B_SIL.TabIndex = 20
        Me.B_SIL.Text = "Sil"
        'B_YENI
        Me.B_YENI.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_YENI.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_YENI.Appearance.Options.UseFont = True
        Me.B_YENI.Appearance.Options.UseForeColor = True
        Me.B_YENI.ImageOptions.Image = CType(resources.GetObject("B_YENI.ImageOptions.Image"), System.Drawing.Image)
        Me.B_YENI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_YENI.Location = New System.Drawing.Point(100, 1)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(72, 34)
        Me.B_YENI.TabIndex = 18
        Me.B_YENI.Text = "&Yeni"
        'B_KAYIT
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.ImageOptions.Image = CType(resources.GetObject("B_KAYIT.ImageOptions.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(18, 1)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(74, 34)
        Me.B_KAYIT.TabIndex = 17
        Me.B_KAYIT.Text = "&Kaydet"
        'TabControl1
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.TabControl1.HeaderOrientation = DevExpress.XtraTab.TabOrientation.Horizontal
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabPage = Me.TabPage1
        Me.TabControl1.Size = New System.Drawing.Size(1129, 375)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPage1, Me.TabPage3, Me.TabPage5, Me.TabPage17, Me.TabPage4, Me.TabPage8, Me.TabPage7, Me.TabPage6, Me.TabPage9, Me.TabPage10, Me.TabPage11, Me.TabPage12, Me.TabPage13, Me.TabPage16, Me.TabPage18})
        'TabPage1
        Me.TabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage1.Controls.Add(Me.SimpleButton4)
        Me.TabPage1.Controls.Add(Me.Cmb_Filce)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.Button63)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.Panel10)
        Me.TabPage1.Controls.Add(Me.B_Tan_Adres)
        Me.TabPage1.Controls.Add(Me.Button59)
        Me.TabPage1.Controls.Add(Me.ComboBox11)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.Button54)
        Me.TabPage1.Controls.Add(Me.TextBox88)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Button24)
        Me.TabPage1.Controls.Add(Me.Button23)
        Me.TabPage1.Controls.Add(Me.Button22)
        Me.TabPage1.Controls.Add(Me.Button21)
        Me.TabPage1.Controls.Add(Me.Button20)
        Me.TabPage1.Controls.Add(Me.Button19)
        Me.TabPage1.Controls.Add(Me.TextBox62)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_GSM2)
        Me.TabPage1.Controls.Add(Me.TextBox60)
        Me.TabPage1.Controls.Add(Me.TextBox61)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_TEL3)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_TEL2)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.L_CARI_FATADR3)
        Me.TabPage1.Controls.Add(Me.L_CARI_FATADR2)
        Me.TabPage1.Controls.Add(Me.L_CARI_FATADR1)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_WEB)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_EPOSTA)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_GSM1)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_FAX)
        Me.TabPage1.Controls.Add(Me.L_CARI_FAT_TEL1)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage1.Text = "Fatura adresi"
        'SimpleButton4
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton4.Location = New System.Drawing.Point(336, 184)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(52, 26)
        Me.SimpleButton4.TabIndex = 164
        Me.SimpleButton4.Text = "İlçe Ekle"
        Me.SimpleButton4.Visible = False
        'Cmb_Filce
        Me.Cmb_Filce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Filce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Cmb_Filce.Location = New System.Drawing.Point(127, 184)
        Me.Cmb_Filce.Name = "Cmb_Filce"
        Me.Cmb_Filce.Size = New System.Drawing.Size(203, 24)
        Me.Cmb_Filce.TabIndex = 162
        Me.Cmb_Filce.Visible = False
        'Label70
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label70.ForeColor = System.Drawing.Color.DimGray
        Me.Label70.Location = New System.Drawing.Point(16, 187)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(83, 20)
        Me.Label70.TabIndex = 163
        Me.Label70.Text = "İlçe"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label70.Visible = False
        'Button63
        Me.Button63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button63.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button63.Appearance.Options.UseForeColor = True
        Me.Button63.ImageOptions.Image = My.Resources.Resources.folderopen
        Me.Button63.Location = New System.Drawing.Point(127, 270)
        Me.Button63.LookAndFeel.SkinName = "Lilian"
        Me.Button63.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(203, 28)
        Me.Button63.TabIndex = 159
        Me.Button63.Text = "&Diğer Sevk Adresleri"
        'TextBox7
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(128, 97)
        Me.TextBox7.MaxLength = 50
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(204, 22)
        Me.TextBox7.TabIndex = 3
        'Panel10
        Me.Panel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.Controls.Add(Me.TbTarih6)
        Me.Panel10.Controls.Add(Me.TbTarih7)
        Me.Panel10.Controls.Add(Me.Label21)
        Me.Panel10.Controls.Add(Me.TN_AKur)
        Me.Panel10.Controls.Add(Me.Label123)
        Me.Panel10.Controls.Add(Me.CB_DAlacak)
        Me.Panel10.Controls.Add(Me.CB_DBorc)
        Me.Panel10.Controls.Add(Me.TN_BKur)
        Me.Panel10.Controls.Add(Me.L_CARI_FAT_DBORC)
        Me.Panel10.Controls.Add(Me.L_CARI_FAT_DALACAK)
        Me.Panel10.Controls.Add(Me.Tsayi1)
        Me.Panel10.Controls.Add(Me.Tsayi2)
        Me.Panel10.Controls.Add(Me.Ttextbox3)
        Me.Panel10.Controls.Add(Me.Ttextbox4)
        Me.Panel10.Location = New System.Drawing.Point(336, 210)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(672, 68)
        Me.Panel10.TabIndex = 161
        'TbTarih6
        Me.TbTarih6.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih6.BackColor = System.Drawing.Color.White
        Me.TbTarih6.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih6.Location = New System.Drawing.Point(573, 5)
        Me.TbTarih6.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih6.Name = "TbTarih6"
        Me.TbTarih6.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih6.TabIndex = 179
        'TbTarih7
        Me.TbTarih7.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih7.BackColor = System.Drawing.Color.White
        Me.TbTarih7.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih7.Location = New System.Drawing.Point(573, 30)
        Me.TbTarih7.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih7.Name = "TbTarih7"
        Me.TbTarih7.Size = New System.Drawing.Size(90, 24)
        Me.TbTarih7.TabIndex = 180
        'Label21
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
