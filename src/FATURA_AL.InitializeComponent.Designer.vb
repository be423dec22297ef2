Partial Class FATURA_AL
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FATURA_AL))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV1 = New eyaz.XGrid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.CB_Tarih = New System.Windows.Forms.ComboBox()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.CbMs1 = New eyaz.CbMs()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.K_Combo = New System.Windows.Forms.ComboBox()
        Me.K_Label = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.D_Combo = New System.Windows.Forms.ComboBox()
        Me.D_Label = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button25 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.XGrid2 = New eyaz.XGrid()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.XGrid1 = New eyaz.XGrid()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GM_KES2_TUTAR = New System.Windows.Forms.Label()
        Me.GM_KES1_TUTAR = New System.Windows.Forms.Label()
        Me.GM_KES_TOPLAM = New System.Windows.Forms.Label()
        Me.GM_KES2_ORAN = New System.Windows.Forms.TextBox()
        Me.GM_KES1_ORAN = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.GM_KES2 = New System.Windows.Forms.Label()
        Me.GM_KES1 = New System.Windows.Forms.Label()
        Me.Button34 = New DevExpress.XtraEditors.SimpleButton()
        Me.GBKDVT = New System.Windows.Forms.GroupBox()
        Me.KDVT_YUV = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.KDVT_TUT = New System.Windows.Forms.TextBox()
        Me.KDVT_OR = New System.Windows.Forms.TextBox()
        Me.B_KDVT1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LKDVT2 = New System.Windows.Forms.Label()
        Me.LKDVT1 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button42 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button40 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.KES_T_3 = New eyaz.TNsayi()
        Me.KES_T_2 = New eyaz.TNsayi()
        Me.KES_T_1 = New eyaz.TNsayi()
        Me.KES_O_3 = New eyaz.TNsayi()
        Me.KES_O_2 = New eyaz.TNsayi()
        Me.KES_O_1 = New eyaz.TNsayi()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.KES_TOPLAM = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.KES_3 = New System.Windows.Forms.Label()
        Me.KES_2 = New System.Windows.Forms.Label()
        Me.KES_1 = New System.Windows.Forms.Label()
        Me.Button22 = New DevExpress.XtraEditors.SimpleButton()
        Me.S_GRP_GUN = New System.Windows.Forms.GroupBox()
        Me.B_grup6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_grup_Kapat = New DevExpress.XtraEditors.SimpleButton()
        Me.C_grup6 = New System.Windows.Forms.ComboBox()
        Me.C_grup5 = New System.Windows.Forms.ComboBox()
        Me.L_GRP6 = New System.Windows.Forms.Label()
        Me.L_GRP5 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button30 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV3 = New System.Windows.Forms.DataGridView()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_SATSAY = New System.Windows.Forms.Label()
        Me.L_SAT = New System.Windows.Forms.Label()
        Me.Tsayi1 = New eyaz.TNsayi()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.LinkLabel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.XLabel45 = New System.Windows.Forms.Label()
        Me.L_FLISTE = New System.Windows.Forms.Label()
        Me.B_FLST = New DevExpress.XtraEditors.SimpleButton()
        Me.L_FLBAS = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.H_Islem = New DevExpress.XtraEditors.SimpleButton()
        Me.H_Combo = New System.Windows.Forms.ComboBox()
        Me.H_Label = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.sg1 = New System.Windows.Forms.CheckBox()
        Me.Button29 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.GRP_DOku = New System.Windows.Forms.GroupBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.MenuItem50 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem41 = New System.Windows.Forms.MenuItem()
        Me.Miktar_Yay = New System.Windows.Forms.MenuItem()
        Me.BrmFiyat_Yay = New System.Windows.Forms.MenuItem()
        Me.Kdv_Yay = New System.Windows.Forms.MenuItem()
        Me.Iskonto_Yay = New System.Windows.Forms.MenuItem()
        Me.Aciklama_Yay = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem47 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem40 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.SU = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem42 = New System.Windows.Forms.MenuItem()
        Me.MenuItem48 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.MenuItem45 = New System.Windows.Forms.MenuItem()
        Me.MenuItem46 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu4 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem43 = New System.Windows.Forms.MenuItem()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GBKDVT.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.S_GRP_GUN.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GRP_DOku.SuspendLayout()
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
        Me.TabPage1.Size = New System.Drawing.Size(1141, 564)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Splitter1)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1141, 564)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 175)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1135, 338)
        Me.Panel4.TabIndex = 163
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(1135, 338)
        Me.DGV1.TabIndex = 0
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(3, 165)
        Me.Splitter1.MinExtra = 5
        Me.Splitter1.MinSize = 5
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1135, 10)
        Me.Splitter1.TabIndex = 162
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TbTarih2)
        Me.Panel3.Controls.Add(Me.TbTarih1)
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.CB_Tarih)
        Me.Panel3.Controls.Add(Me.TbTarih3)
        Me.Panel3.Controls.Add(Me.TbTarih4)
        Me.Panel3.Controls.Add(Me.CbM_Sube)
        Me.Panel3.Controls.Add(Me.Label78)
        Me.Panel3.Controls.Add(Me.CbMs1)
        Me.Panel3.Controls.Add(Me.LinkLabel4)
        Me.Panel3.Controls.Add(Me.TextBox29)
        Me.Panel3.Controls.Add(Me.Label83)
        Me.Panel3.Controls.Add(Me.TextBox28)
        Me.Panel3.Controls.Add(Me.Label82)
        Me.Panel3.Controls.Add(Me.Label81)
        Me.Panel3.Controls.Add(Me.ComboBox14)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.ComboBox8)
        Me.Panel3.Controls.Add(Me.Label53)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.K_Combo)
        Me.Panel3.Controls.Add(Me.K_Label)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.D_Combo)
        Me.Panel3.Controls.Add(Me.D_Label)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.V_SQL)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.ComboBox7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.TextBox14)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1135, 148)
        Me.Panel3.TabIndex = 159
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(91, 42)
        Me.TbTarih2.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 205
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(91, 18)
        Me.TbTarih1.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 204
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(3, 194)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(86, 20)
        Me.Label61.TabIndex = 203
        Me.Label61.Text = "Kayıt Tarihi"
        '
        'CB_Tarih
        '
        Me.CB_Tarih.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Tarih.Location = New System.Drawing.Point(90, 194)
        Me.CB_Tarih.Name = "CB_Tarih"
        Me.CB_Tarih.Size = New System.Drawing.Size(122, 23)
        Me.CB_Tarih.TabIndex = 202
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(216, 194)
        Me.TbTarih3.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih3.TabIndex = 201
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(315, 194)
        Me.TbTarih4.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih4.TabIndex = 200
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(90, 119)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(969, 25)
        Me.CbM_Sube.TabIndex = 191
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label78.Location = New System.Drawing.Point(4, 122)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(86, 20)
        Me.Label78.TabIndex = 190
        Me.Label78.Text = "İşlem Şubesi"
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(260, 14)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(553, 25)
        Me.CbMs1.TabIndex = 179
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel4.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel4.Location = New System.Drawing.Point(3, 2)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(79, 16)
        Me.LinkLabel4.TabIndex = 178
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Form Tanımı"
        Me.LinkLabel4.UseCompatibleTextRendering = True
        '
        'TextBox29
        '
        Me.TextBox29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(90, 171)
        Me.TextBox29.MaxLength = 100
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(719, 22)
        Me.TextBox29.TabIndex = 177
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(3, 171)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(86, 20)
        Me.Label83.TabIndex = 176
        Me.Label83.Text = "Cari Adı"
        '
        'TextBox28
        '
        Me.TextBox28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(90, 147)
        Me.TextBox28.MaxLength = 30
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(719, 22)
        Me.TextBox28.TabIndex = 175
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(3, 147)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(86, 20)
        Me.Label82.TabIndex = 174
        Me.Label82.Text = "Cari Kodu"
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label81.Location = New System.Drawing.Point(218, 99)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(38, 16)
        Me.Label81.TabIndex = 170
        Me.Label81.Text = "H.Kod"
        '
        'ComboBox14
        '
        Me.ComboBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Location = New System.Drawing.Point(262, 93)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(551, 23)
        Me.ComboBox14.TabIndex = 158
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1063, 11)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 132)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "&Bul"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Baş.Tar."
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(186, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Location = New System.Drawing.Point(900, -16)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(160, 23)
        Me.ComboBox8.TabIndex = 147
        Me.ComboBox8.TabStop = False
        Me.ComboBox8.Visible = False
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.Location = New System.Drawing.Point(817, 67)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(78, 20)
        Me.Label53.TabIndex = 156
        Me.Label53.Text = "Onay"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(260, 43)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(554, 21)
        Me.TextBox4.TabIndex = 5
        '
        'K_Combo
        '
        Me.K_Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_Combo.Location = New System.Drawing.Point(899, 93)
        Me.K_Combo.Name = "K_Combo"
        Me.K_Combo.Size = New System.Drawing.Size(160, 23)
        Me.K_Combo.TabIndex = 153
        '
        'K_Label
        '
        Me.K_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_Label.Location = New System.Drawing.Point(819, 96)
        Me.K_Label.Name = "K_Label"
        Me.K_Label.Size = New System.Drawing.Size(78, 20)
        Me.K_Label.TabIndex = 152
        Me.K_Label.Text = "Kullanıcı"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        '
        'D_Combo
        '
        Me.D_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.D_Combo.Location = New System.Drawing.Point(90, 94)
        Me.D_Combo.Name = "D_Combo"
        Me.D_Combo.Size = New System.Drawing.Size(122, 23)
        Me.D_Combo.TabIndex = 151
        '
        'D_Label
        '
        Me.D_Label.Location = New System.Drawing.Point(3, 94)
        Me.D_Label.Name = "D_Label"
        Me.D_Label.Size = New System.Drawing.Size(86, 20)
        Me.D_Label.TabIndex = 150
        Me.D_Label.Text = "Depo"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(186, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Belge Türü"
        '
        'V_SQL
        '
        Me.V_SQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_SQL.Location = New System.Drawing.Point(900, 37)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(56, 21)
        Me.V_SQL.TabIndex = 149
        Me.V_SQL.TabStop = False
        Me.V_SQL.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(817, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Belge No"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.Location = New System.Drawing.Point(816, 39)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(81, 20)
        Me.Label38.TabIndex = 146
        Me.Label38.Text = "Fatura Grubu"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(900, 12)
        Me.TextBox11.MaxLength = 50
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(156, 21)
        Me.TextBox11.TabIndex = 6
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Location = New System.Drawing.Point(899, 37)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(160, 23)
        Me.ComboBox7.TabIndex = 145
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Cari Hesap"
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(899, 66)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(160, 23)
        Me.ComboBox3.TabIndex = 71
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(91, 67)
        Me.TextBox14.MaxLength = 30
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(92, 21)
        Me.TextBox14.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(216, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(597, 23)
        Me.Label9.TabIndex = 61
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(186, 66)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 24)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "..."
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button24)
        Me.Panel2.Controls.Add(Me.Label52)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Button25)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 513)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1135, 48)
        Me.Panel2.TabIndex = 158
        '
        'Button24
        '
        Me.Button24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button24.Appearance.Options.UseFont = True
        Me.Button24.Appearance.Options.UseForeColor = True
        Me.Button24.ImageOptions.Image = CType(resources.GetObject("Button24.ImageOptions.Image"), System.Drawing.Image)
        Me.Button24.Location = New System.Drawing.Point(632, 2)
        Me.Button24.LookAndFeel.SkinName = "Lilian"
        Me.Button24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(67, 43)
        Me.Button24.TabIndex = 162
        Me.Button24.Text = "Kopyala"
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(963, 3)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(115, 20)
        Me.Label52.TabIndex = 155
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(918, 3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(44, 20)
        Me.Label50.TabIndex = 154
        Me.Label50.Text = "Kdv  : "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(963, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(115, 20)
        Me.Label32.TabIndex = 72
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(918, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 20)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "Tutar : "
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1081, 3)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(51, 42)
        Me.Button6.TabIndex = 12
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(5, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 32)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Eklenecek Belge Türü"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(519, 3)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(67, 42)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "&Sil"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(261, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(61, 42)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Ekle"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.ImageOptions.Image = CType(resources.GetObject("Button4.ImageOptions.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(324, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(61, 42)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Düzelt"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(77, 17)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(180, 23)
        Me.ComboBox2.TabIndex = 8
        '
        'Button9
        '
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.ImageOptions.Image = CType(resources.GetObject("Button9.ImageOptions.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(388, 3)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 42)
        Me.Button9.TabIndex = 70
        Me.Button9.Text = "&İncele"
        '
        'Button25
        '
        Me.Button25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button25.Appearance.Options.UseForeColor = True
        Me.Button25.ImageOptions.Image = CType(resources.GetObject("Button25.ImageOptions.Image"), System.Drawing.Image)
        Me.Button25.Location = New System.Drawing.Point(451, 3)
        Me.Button25.LookAndFeel.SkinName = "Lilian"
        Me.Button25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 42)
        Me.Button25.TabIndex = 148
        Me.Button25.Text = "&Rapor"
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
        Me.TabPage2.Size = New System.Drawing.Size(1141, 564)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Splitter2)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1141, 564)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.XGrid2)
        Me.GroupBox3.Controls.Add(Me.CheckBox4)
        Me.GroupBox3.Controls.Add(Me.TextBox31)
        Me.GroupBox3.Controls.Add(Me.ComboBox15)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.ComboBox5)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.Button18)
        Me.GroupBox3.Location = New System.Drawing.Point(148, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(379, 167)
        Me.GroupBox3.TabIndex = 137
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Siparişler"
        Me.GroupBox3.Visible = False
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(11, 18)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(204, 142)
        Me.XGrid2.TabIndex = 191
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(219, 111)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(130, 19)
        Me.CheckBox4.TabIndex = 186
        Me.CheckBox4.Text = "Barkod Arama  [F3]"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'TextBox31
        '
        Me.TextBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Location = New System.Drawing.Point(220, 136)
        Me.TextBox31.MaxLength = 30
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(153, 21)
        Me.TextBox31.TabIndex = 185
        '
        'ComboBox15
        '
        Me.ComboBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox15.Location = New System.Drawing.Point(300, 41)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(73, 21)
        Me.ComboBox15.TabIndex = 179
        '
        'Button21
        '
        Me.Button21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button21.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button21.Appearance.Options.UseFont = True
        Me.Button21.Appearance.Options.UseForeColor = True
        Me.Button21.Location = New System.Drawing.Point(300, 64)
        Me.Button21.LookAndFeel.SkinName = "Lilian"
        Me.Button21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(73, 22)
        Me.Button21.TabIndex = 143
        Me.Button21.Text = "Aktar"
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(219, 17)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(154, 21)
        Me.ComboBox5.TabIndex = 142
        '
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(219, 87)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Tümü"
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(219, 64)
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
        Me.RadioButton1.Location = New System.Drawing.Point(219, 42)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton1.TabIndex = 138
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Bekleyen"
        '
        'Button18
        '
        Me.Button18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button18.Appearance.Options.UseFont = True
        Me.Button18.Appearance.Options.UseForeColor = True
        Me.Button18.Location = New System.Drawing.Point(300, 88)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(73, 21)
        Me.Button18.TabIndex = 137
        Me.Button18.Text = "Gizle"
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter2.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(3, 191)
        Me.Splitter2.MinExtra = 5
        Me.Splitter2.MinSize = 5
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1135, 10)
        Me.Splitter2.TabIndex = 178
        Me.Splitter2.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.BIRIMLER)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.XGrid1)
        Me.Panel7.Controls.Add(Me.GroupBox8)
        Me.Panel7.Controls.Add(Me.GBKDVT)
        Me.Panel7.Controls.Add(Me.GroupBox5)
        Me.Panel7.Controls.Add(Me.GroupBox4)
        Me.Panel7.Controls.Add(Me.S_GRP_GUN)
        Me.Panel7.Controls.Add(Me.GroupBox6)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 191)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1135, 238)
        Me.Panel7.TabIndex = 176
        '
        'BIRIMLER
        '
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIRIMLER.FormattingEnabled = True
        Me.BIRIMLER.Location = New System.Drawing.Point(0, 31)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(112, 23)
        Me.BIRIMLER.TabIndex = 182
        Me.BIRIMLER.TabStop = False
        Me.BIRIMLER.Visible = False
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.DimGray
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(0, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(1135, 28)
        Me.Label45.TabIndex = 180
        Me.Label45.Text = "."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Location = New System.Drawing.Point(0, 27)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1135, 210)
        Me.XGrid1.TabIndex = 20
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.GM_KES2_TUTAR)
        Me.GroupBox8.Controls.Add(Me.GM_KES1_TUTAR)
        Me.GroupBox8.Controls.Add(Me.GM_KES_TOPLAM)
        Me.GroupBox8.Controls.Add(Me.GM_KES2_ORAN)
        Me.GroupBox8.Controls.Add(Me.GM_KES1_ORAN)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.GM_KES2)
        Me.GroupBox8.Controls.Add(Me.GM_KES1)
        Me.GroupBox8.Controls.Add(Me.Button34)
        Me.GroupBox8.Location = New System.Drawing.Point(533, 69)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(305, 143)
        Me.GroupBox8.TabIndex = 170
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Gider Makbuzu Kesinti Listesi"
        Me.GroupBox8.Visible = False
        '
        'GM_KES2_TUTAR
        '
        Me.GM_KES2_TUTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GM_KES2_TUTAR.ForeColor = System.Drawing.Color.Black
        Me.GM_KES2_TUTAR.Location = New System.Drawing.Point(186, 81)
        Me.GM_KES2_TUTAR.Name = "GM_KES2_TUTAR"
        Me.GM_KES2_TUTAR.Size = New System.Drawing.Size(104, 22)
        Me.GM_KES2_TUTAR.TabIndex = 69
        Me.GM_KES2_TUTAR.Text = "0"
        Me.GM_KES2_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GM_KES1_TUTAR
        '
        Me.GM_KES1_TUTAR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GM_KES1_TUTAR.ForeColor = System.Drawing.Color.Black
        Me.GM_KES1_TUTAR.Location = New System.Drawing.Point(186, 52)
        Me.GM_KES1_TUTAR.Name = "GM_KES1_TUTAR"
        Me.GM_KES1_TUTAR.Size = New System.Drawing.Size(104, 22)
        Me.GM_KES1_TUTAR.TabIndex = 68
        Me.GM_KES1_TUTAR.Text = "0"
        Me.GM_KES1_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GM_KES_TOPLAM
        '
        Me.GM_KES_TOPLAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GM_KES_TOPLAM.ForeColor = System.Drawing.Color.Black
        Me.GM_KES_TOPLAM.Location = New System.Drawing.Point(148, 113)
        Me.GM_KES_TOPLAM.Name = "GM_KES_TOPLAM"
        Me.GM_KES_TOPLAM.Size = New System.Drawing.Size(142, 22)
        Me.GM_KES_TOPLAM.TabIndex = 67
        Me.GM_KES_TOPLAM.Text = "0"
        Me.GM_KES_TOPLAM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GM_KES2_ORAN
        '
        Me.GM_KES2_ORAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GM_KES2_ORAN.Location = New System.Drawing.Point(148, 80)
        Me.GM_KES2_ORAN.MaxLength = 20
        Me.GM_KES2_ORAN.Name = "GM_KES2_ORAN"
        Me.GM_KES2_ORAN.Size = New System.Drawing.Size(33, 21)
        Me.GM_KES2_ORAN.TabIndex = 62
        Me.GM_KES2_ORAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GM_KES1_ORAN
        '
        Me.GM_KES1_ORAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.GM_KES1_ORAN.Location = New System.Drawing.Point(148, 52)
        Me.GM_KES1_ORAN.MaxLength = 20
        Me.GM_KES1_ORAN.Name = "GM_KES1_ORAN"
        Me.GM_KES1_ORAN.Size = New System.Drawing.Size(33, 21)
        Me.GM_KES1_ORAN.TabIndex = 61
        Me.GM_KES1_ORAN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(12, 115)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(130, 20)
        Me.Label42.TabIndex = 60
        Me.Label42.Text = "TOPLAM"
        '
        'GM_KES2
        '
        Me.GM_KES2.Location = New System.Drawing.Point(12, 82)
        Me.GM_KES2.Name = "GM_KES2"
        Me.GM_KES2.Size = New System.Drawing.Size(130, 20)
        Me.GM_KES2.TabIndex = 58
        Me.GM_KES2.Text = "Fon Payı"
        '
        'GM_KES1
        '
        Me.GM_KES1.Location = New System.Drawing.Point(12, 54)
        Me.GM_KES1.Name = "GM_KES1"
        Me.GM_KES1.Size = New System.Drawing.Size(130, 20)
        Me.GM_KES1.TabIndex = 57
        Me.GM_KES1.Text = "Gelir Vergisi Oranı"
        '
        'Button34
        '
        Me.Button34.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button34.Appearance.Options.UseForeColor = True
        Me.Button34.Location = New System.Drawing.Point(12, 24)
        Me.Button34.LookAndFeel.SkinName = "Lilian"
        Me.Button34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(90, 22)
        Me.Button34.TabIndex = 22
        Me.Button34.Text = "&Kapat"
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
        Me.GBKDVT.Location = New System.Drawing.Point(899, 82)
        Me.GBKDVT.Name = "GBKDVT"
        Me.GBKDVT.Size = New System.Drawing.Size(215, 116)
        Me.GBKDVT.TabIndex = 153
        Me.GBKDVT.TabStop = False
        Me.GBKDVT.Text = "KDV Tevkifatı && Yuvarlaması"
        Me.GBKDVT.Visible = False
        '
        'KDVT_YUV
        '
        Me.KDVT_YUV.Location = New System.Drawing.Point(186, 73)
        Me.KDVT_YUV.Name = "KDVT_YUV"
        Me.KDVT_YUV.Size = New System.Drawing.Size(90, 21)
        Me.KDVT_YUV.TabIndex = 30
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label72.Location = New System.Drawing.Point(86, 78)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(96, 16)
        Me.Label72.TabIndex = 29
        Me.Label72.Text = "KDV Yuvarlama"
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
        Me.B_KDVT1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.B_KDVT1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KDVT1.Appearance.Options.UseFont = True
        Me.B_KDVT1.Appearance.Options.UseForeColor = True
        Me.B_KDVT1.Location = New System.Drawing.Point(10, 76)
        Me.B_KDVT1.LookAndFeel.SkinName = "Lilian"
        Me.B_KDVT1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KDVT1.Name = "B_KDVT1"
        Me.B_KDVT1.Size = New System.Drawing.Size(68, 22)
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
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Button42)
        Me.GroupBox5.Controls.Add(Me.Button41)
        Me.GroupBox5.Controls.Add(Me.Button40)
        Me.GroupBox5.Controls.Add(Me.Button16)
        Me.GroupBox5.Controls.Add(Me.TextBox21)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.TextBox18)
        Me.GroupBox5.Controls.Add(Me.Label64)
        Me.GroupBox5.Controls.Add(Me.TextBox17)
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.TextBox10)
        Me.GroupBox5.Controls.Add(Me.Label80)
        Me.GroupBox5.Controls.Add(Me.TextBox15)
        Me.GroupBox5.Controls.Add(Me.Label84)
        Me.GroupBox5.Location = New System.Drawing.Point(406, 28)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(106, 152)
        Me.GroupBox5.TabIndex = 188
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fatura Cari Bilgileri"
        Me.GroupBox5.Visible = False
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
        Me.TextBox21.Size = New System.Drawing.Size(344, 21)
        Me.TextBox21.TabIndex = 138
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(14, 113)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(63, 20)
        Me.Label63.TabIndex = 137
        Me.Label63.Text = "V.Dairesi"
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Location = New System.Drawing.Point(82, 88)
        Me.TextBox18.MaxLength = 50
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(344, 21)
        Me.TextBox18.TabIndex = 136
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(14, 90)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(63, 20)
        Me.Label64.TabIndex = 135
        Me.Label64.Text = "V.Nosu"
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Location = New System.Drawing.Point(82, 66)
        Me.TextBox17.MaxLength = 100
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(344, 21)
        Me.TextBox17.TabIndex = 134
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(14, 67)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(63, 20)
        Me.Label65.TabIndex = 133
        Me.Label65.Text = "Adres(2)"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(82, 43)
        Me.TextBox10.MaxLength = 100
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(344, 21)
        Me.TextBox10.TabIndex = 132
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(14, 45)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(63, 20)
        Me.Label80.TabIndex = 131
        Me.Label80.Text = "Adres(1)"
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Location = New System.Drawing.Point(82, 20)
        Me.TextBox15.MaxLength = 100
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(315, 21)
        Me.TextBox15.TabIndex = 130
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(14, 23)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(63, 20)
        Me.Label84.TabIndex = 129
        Me.Label84.Text = "Cari Adı"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.KES_T_3)
        Me.GroupBox4.Controls.Add(Me.KES_T_2)
        Me.GroupBox4.Controls.Add(Me.KES_T_1)
        Me.GroupBox4.Controls.Add(Me.KES_O_3)
        Me.GroupBox4.Controls.Add(Me.KES_O_2)
        Me.GroupBox4.Controls.Add(Me.KES_O_1)
        Me.GroupBox4.Controls.Add(Me.Label46)
        Me.GroupBox4.Controls.Add(Me.Label44)
        Me.GroupBox4.Controls.Add(Me.KES_TOPLAM)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.KES_3)
        Me.GroupBox4.Controls.Add(Me.KES_2)
        Me.GroupBox4.Controls.Add(Me.KES_1)
        Me.GroupBox4.Controls.Add(Me.Button22)
        Me.GroupBox4.Location = New System.Drawing.Point(89, 27)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(306, 171)
        Me.GroupBox4.TabIndex = 145
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Müstahsil Makbuzu Kesinti Listesi"
        Me.GroupBox4.Visible = False
        '
        'KES_T_3
        '
        Me.KES_T_3.BackColor = System.Drawing.Color.White
        Me.KES_T_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KES_T_3.Location = New System.Drawing.Point(186, 107)
        Me.KES_T_3.Name = "KES_T_3"
        Me.KES_T_3.Size = New System.Drawing.Size(104, 23)
        Me.KES_T_3.TabIndex = 191
        '
        'KES_T_2
        '
        Me.KES_T_2.BackColor = System.Drawing.Color.White
        Me.KES_T_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KES_T_2.Location = New System.Drawing.Point(186, 80)
        Me.KES_T_2.Name = "KES_T_2"
        Me.KES_T_2.Size = New System.Drawing.Size(104, 23)
        Me.KES_T_2.TabIndex = 190
        '
        'KES_T_1
        '
        Me.KES_T_1.BackColor = System.Drawing.Color.White
        Me.KES_T_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KES_T_1.Location = New System.Drawing.Point(186, 52)
        Me.KES_T_1.Name = "KES_T_1"
        Me.KES_T_1.Size = New System.Drawing.Size(104, 23)
        Me.KES_T_1.TabIndex = 189
        '
        'KES_O_3
        '
        Me.KES_O_3.BackColor = System.Drawing.Color.White
        Me.KES_O_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KES_O_3.Location = New System.Drawing.Point(148, 107)
        Me.KES_O_3.Name = "KES_O_3"
        Me.KES_O_3.Size = New System.Drawing.Size(33, 23)
        Me.KES_O_3.TabIndex = 188
        '
        'KES_O_2
        '
        Me.KES_O_2.BackColor = System.Drawing.Color.White
        Me.KES_O_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KES_O_2.Location = New System.Drawing.Point(148, 80)
        Me.KES_O_2.Name = "KES_O_2"
        Me.KES_O_2.Size = New System.Drawing.Size(33, 23)
        Me.KES_O_2.TabIndex = 187
        '
        'KES_O_1
        '
        Me.KES_O_1.BackColor = System.Drawing.Color.White
        Me.KES_O_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.KES_O_1.Location = New System.Drawing.Point(148, 51)
        Me.KES_O_1.Name = "KES_O_1"
        Me.KES_O_1.Size = New System.Drawing.Size(33, 23)
        Me.KES_O_1.TabIndex = 186
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(186, 29)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(103, 20)
        Me.Label46.TabIndex = 72
        Me.Label46.Text = "(TL) Tutar"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(148, 29)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(33, 20)
        Me.Label44.TabIndex = 71
        Me.Label44.Text = "%"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'KES_TOPLAM
        '
        Me.KES_TOPLAM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KES_TOPLAM.ForeColor = System.Drawing.Color.Black
        Me.KES_TOPLAM.Location = New System.Drawing.Point(148, 134)
        Me.KES_TOPLAM.Name = "KES_TOPLAM"
        Me.KES_TOPLAM.Size = New System.Drawing.Size(142, 22)
        Me.KES_TOPLAM.TabIndex = 67
        Me.KES_TOPLAM.Text = "0"
        Me.KES_TOPLAM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(12, 136)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(130, 20)
        Me.Label39.TabIndex = 60
        Me.Label39.Text = "TOPLAM"
        '
        'KES_3
        '
        Me.KES_3.Location = New System.Drawing.Point(12, 110)
        Me.KES_3.Name = "KES_3"
        Me.KES_3.Size = New System.Drawing.Size(130, 20)
        Me.KES_3.TabIndex = 59
        Me.KES_3.Text = "BAĞKUR"
        '
        'KES_2
        '
        Me.KES_2.Location = New System.Drawing.Point(12, 82)
        Me.KES_2.Name = "KES_2"
        Me.KES_2.Size = New System.Drawing.Size(130, 20)
        Me.KES_2.TabIndex = 58
        Me.KES_2.Text = "MERA FONU"
        '
        'KES_1
        '
        Me.KES_1.Location = New System.Drawing.Point(12, 54)
        Me.KES_1.Name = "KES_1"
        Me.KES_1.Size = New System.Drawing.Size(130, 20)
        Me.KES_1.TabIndex = 57
        Me.KES_1.Text = "STOPAJ"
        '
        'Button22
        '
        Me.Button22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button22.Appearance.Options.UseForeColor = True
        Me.Button22.Location = New System.Drawing.Point(12, 24)
        Me.Button22.LookAndFeel.SkinName = "Lilian"
        Me.Button22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(90, 22)
        Me.Button22.TabIndex = 22
        Me.Button22.Text = "&Kapat"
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
        Me.S_GRP_GUN.Location = New System.Drawing.Point(21, 94)
        Me.S_GRP_GUN.Name = "S_GRP_GUN"
        Me.S_GRP_GUN.Size = New System.Drawing.Size(91, 27)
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
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Button30)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.Label57)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.Label55)
        Me.GroupBox6.Controls.Add(Me.Label54)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Location = New System.Drawing.Point(733, 32)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(217, 31)
        Me.GroupBox6.TabIndex = 167
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "İade Edilebilecek Miktar"
        '
        'Button30
        '
        Me.Button30.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button30.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button30.Appearance.Options.UseFont = True
        Me.Button30.Appearance.Options.UseForeColor = True
        Me.Button30.Location = New System.Drawing.Point(354, 92)
        Me.Button30.LookAndFeel.SkinName = "Lilian"
        Me.Button30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(44, 21)
        Me.Button30.TabIndex = 138
        Me.Button30.Text = "&Gizle"
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Location = New System.Drawing.Point(248, 70)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(150, 20)
        Me.Label60.TabIndex = 64
        Me.Label60.Text = "0"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(130, 70)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(114, 20)
        Me.Label59.TabIndex = 63
        Me.Label59.Text = "0"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(10, 70)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(114, 20)
        Me.Label58.TabIndex = 62
        Me.Label58.Text = "0"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(248, 46)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(150, 20)
        Me.Label57.TabIndex = 61
        Me.Label57.Text = "İade Edilebilecek Miktarı"
        '
        'Label56
        '
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Location = New System.Drawing.Point(130, 46)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(114, 20)
        Me.Label56.TabIndex = 60
        Me.Label56.Text = "İade Miktarı"
        '
        'Label55
        '
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(10, 46)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(114, 20)
        Me.Label55.TabIndex = 59
        Me.Label55.Text = "Alış Miktarı"
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(60, 20)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(338, 20)
        Me.Label54.TabIndex = 58
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(10, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 20)
        Me.Label15.TabIndex = 57
        Me.Label15.Text = "Stok"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel6.Controls.Add(Me.GroupBox9)
        Me.Panel6.Controls.Add(Me.SimpleButton5)
        Me.Panel6.Controls.Add(Me.L_SATSAY)
        Me.Panel6.Controls.Add(Me.L_SAT)
        Me.Panel6.Controls.Add(Me.Tsayi1)
        Me.Panel6.Controls.Add(Me.Label69)
        Me.Panel6.Controls.Add(Me.ComboBox17)
        Me.Panel6.Controls.Add(Me.Label70)
        Me.Panel6.Controls.Add(Me.LinkLabel3)
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.FTUR)
        Me.Panel6.Controls.Add(Me.KKON)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label47)
        Me.Panel6.Controls.Add(Me.TextBox16)
        Me.Panel6.Controls.Add(Me.CheckBox2)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.TextBox9)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.K_ID)
        Me.Panel6.Controls.Add(Me.ComboBox6)
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.TextBox12)
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.TextBox6)
        Me.Panel6.Controls.Add(Me.Button14)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.TextBox19)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.XLabel45)
        Me.Panel6.Controls.Add(Me.L_FLISTE)
        Me.Panel6.Controls.Add(Me.B_FLST)
        Me.Panel6.Controls.Add(Me.L_FLBAS)
        Me.Panel6.Controls.Add(Me.Label79)
        Me.Panel6.Controls.Add(Me.SimpleButton2)
        Me.Panel6.Controls.Add(Me.Label62)
        Me.Panel6.Controls.Add(Me.ComboBox4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1135, 174)
        Me.Panel6.TabIndex = 174
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(574, 147)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(368, 23)
        Me.CB_IS_SUBE.TabIndex = 17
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
        Me.GroupBox9.Controls.Add(Me.ComboBox1)
        Me.GroupBox9.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox9.Location = New System.Drawing.Point(556, 94)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(282, 77)
        Me.GroupBox9.TabIndex = 186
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
        Me.SimpleButton1.Location = New System.Drawing.Point(114, 69)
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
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
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV3.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV3.Size = New System.Drawing.Size(89, 54)
        Me.DGV3.TabIndex = 182
        '
        'ComboBox24
        '
        Me.ComboBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox24.Location = New System.Drawing.Point(114, 42)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox24.TabIndex = 181
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(114, 14)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox1.TabIndex = 143
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Location = New System.Drawing.Point(1049, 122)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(86, 49)
        Me.SimpleButton5.TabIndex = 19
        Me.SimpleButton5.Text = "Fatura Cari"
        '
        'L_SATSAY
        '
        Me.L_SATSAY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SATSAY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SATSAY.Location = New System.Drawing.Point(896, 124)
        Me.L_SATSAY.Name = "L_SATSAY"
        Me.L_SATSAY.Size = New System.Drawing.Size(50, 20)
        Me.L_SATSAY.TabIndex = 155
        Me.L_SATSAY.Text = "0"
        Me.L_SATSAY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_SAT
        '
        Me.L_SAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SAT.Location = New System.Drawing.Point(860, 124)
        Me.L_SAT.Name = "L_SAT"
        Me.L_SAT.Size = New System.Drawing.Size(34, 20)
        Me.L_SAT.TabIndex = 154
        Me.L_SAT.Text = "Satır :"
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Tsayi1.Location = New System.Drawing.Point(337, 146)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(152, 20)
        Me.Tsayi1.TabIndex = 16
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(258, 147)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(73, 20)
        Me.Label69.TabIndex = 178
        Me.Label69.Text = "Döviz Kuru"
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox17.Location = New System.Drawing.Point(92, 146)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox17.TabIndex = 15
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(3, 148)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(88, 20)
        Me.Label70.TabIndex = 176
        Me.Label70.Text = "Döviz Türü"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel3.Location = New System.Drawing.Point(948, 3)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(96, 16)
        Me.LinkLabel3.TabIndex = 174
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Hareket Kodları"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(1044, 3)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(84, 16)
        Me.LinkLabel1.TabIndex = 125
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'FTUR
        '
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(3, 2)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(332, 18)
        Me.FTUR.TabIndex = 82
        Me.FTUR.Text = "< Fatura Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'KKON
        '
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(337, 2)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(795, 18)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(3, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.Location = New System.Drawing.Point(948, 98)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(86, 20)
        Me.Label47.TabIndex = 151
        Me.Label47.Text = "Vade Tarihi"
        '
        'TextBox16
        '
        Me.TextBox16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(1038, 96)
        Me.TextBox16.MaxLength = 10
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(94, 22)
        Me.TextBox16.TabIndex = 9
        '
        'CheckBox2
        '
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(258, 26)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(78, 19)
        Me.CheckBox2.TabIndex = 166
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "Belge No"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(948, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(4, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 156
        Me.Label29.TabStop = True
        Me.Label29.Text = "Cari Kodu"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(1038, 23)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(94, 22)
        Me.TextBox5.TabIndex = 6
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(93, 23)
        Me.TextBox7.MaxLength = 27
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(127, 21)
        Me.TextBox7.TabIndex = 1
        Me.TextBox7.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(338, 24)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(500, 21)
        Me.TextBox8.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(4, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(93, 121)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(396, 21)
        Me.TextBox9.TabIndex = 12
        '
        'Button10
        '
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Location = New System.Drawing.Point(223, 23)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 22)
        Me.Button10.TabIndex = 28
        Me.Button10.TabStop = False
        Me.Button10.Text = "F5"
        '
        'K_ID
        '
        Me.K_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(840, 24)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(65, 21)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Location = New System.Drawing.Point(574, 96)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(370, 23)
        Me.ComboBox6.TabIndex = 11
        '
        'Button12
        '
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Location = New System.Drawing.Point(223, 71)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 22)
        Me.Button12.TabIndex = 4
        Me.Button12.Text = "..."
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(4, 73)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 20)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "Depo Kodu"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(93, 71)
        Me.TextBox12.MaxLength = 30
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(127, 21)
        Me.TextBox12.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(908, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 32)
        Me.PictureBox1.TabIndex = 130
        Me.PictureBox1.TabStop = False
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(257, 73)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 20)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Depo Adı"
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(338, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(606, 22)
        Me.Label21.TabIndex = 74
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(1038, 71)
        Me.TextBox6.MaxLength = 10
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(94, 22)
        Me.TextBox6.TabIndex = 8
        '
        'Button14
        '
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Location = New System.Drawing.Point(223, 48)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 22)
        Me.Button14.TabIndex = 2
        Me.Button14.Text = "..."
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(1038, 47)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(94, 22)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.Visible = False
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(93, 47)
        Me.TextBox19.MaxLength = 30
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(127, 21)
        Me.TextBox19.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(948, 74)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 20)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "İrsaliye Tarihi"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(257, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 20)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Cari Adı"
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(948, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 20)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "İrsaliye Nosu"
        Me.Label22.Visible = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(338, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(606, 22)
        Me.Label27.TabIndex = 95
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.ImageOptions.Image = CType(resources.GetObject("Button7.ImageOptions.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(951, 122)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(94, 49)
        Me.Button7.TabIndex = 18
        Me.Button7.Text = "&Kaydet"
        '
        'XLabel45
        '
        Me.XLabel45.Location = New System.Drawing.Point(492, 97)
        Me.XLabel45.Name = "XLabel45"
        Me.XLabel45.Size = New System.Drawing.Size(83, 20)
        Me.XLabel45.TabIndex = 143
        Me.XLabel45.Text = "Fatura Grubu"
        '
        'L_FLISTE
        '
        Me.L_FLISTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_FLISTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_FLISTE.Location = New System.Drawing.Point(574, 122)
        Me.L_FLISTE.Name = "L_FLISTE"
        Me.L_FLISTE.Size = New System.Drawing.Size(249, 22)
        Me.L_FLISTE.TabIndex = 13
        '
        'B_FLST
        '
        Me.B_FLST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_FLST.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_FLST.Appearance.Options.UseForeColor = True
        Me.B_FLST.Location = New System.Drawing.Point(827, 121)
        Me.B_FLST.LookAndFeel.SkinName = "Lilian"
        Me.B_FLST.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_FLST.Name = "B_FLST"
        Me.B_FLST.Size = New System.Drawing.Size(30, 24)
        Me.B_FLST.TabIndex = 14
        Me.B_FLST.Text = "..."
        '
        'L_FLBAS
        '
        Me.L_FLBAS.Location = New System.Drawing.Point(492, 124)
        Me.L_FLBAS.Name = "L_FLBAS"
        Me.L_FLBAS.Size = New System.Drawing.Size(79, 20)
        Me.L_FLBAS.TabIndex = 199
        Me.L_FLBAS.Text = "Fiyat Listesi"
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label79.Location = New System.Drawing.Point(495, 148)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(73, 20)
        Me.Label79.TabIndex = 190
        Me.Label79.Text = "İşlem Şubesi"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(8, 95)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(246, 22)
        Me.SimpleButton2.TabIndex = 29
        Me.SimpleButton2.TabStop = False
        Me.SimpleButton2.Text = "Fatura Kapat"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label62.Location = New System.Drawing.Point(252, 97)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(82, 20)
        Me.Label62.TabIndex = 203
        Me.Label62.Text = "Satış Personeli"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox4.Location = New System.Drawing.Point(338, 96)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(151, 23)
        Me.ComboBox4.TabIndex = 10
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label76)
        Me.Panel5.Controls.Add(Me.Label77)
        Me.Panel5.Controls.Add(Me.Label74)
        Me.Panel5.Controls.Add(Me.Label75)
        Me.Panel5.Controls.Add(Me.Label71)
        Me.Panel5.Controls.Add(Me.Label73)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.H_Islem)
        Me.Panel5.Controls.Add(Me.H_Combo)
        Me.Panel5.Controls.Add(Me.H_Label)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.ComboBox13)
        Me.Panel5.Controls.Add(Me.TextBox20)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.GRP_DOku)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 429)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1135, 132)
        Me.Panel5.TabIndex = 173
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label76.BackColor = System.Drawing.Color.DimGray
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.White
        Me.Label76.Location = New System.Drawing.Point(749, 108)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(78, 18)
        Me.Label76.TabIndex = 193
        Me.Label76.Text = "Tevkifat Tutarı"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label77.Location = New System.Drawing.Point(829, 108)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(107, 18)
        Me.Label77.TabIndex = 194
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.BackColor = System.Drawing.Color.DimGray
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(941, 89)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(78, 18)
        Me.Label74.TabIndex = 188
        Me.Label74.Text = "Döviz.Top."
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label75.Location = New System.Drawing.Point(1021, 89)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(107, 18)
        Me.Label75.TabIndex = 187
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label71
        '
        Me.Label71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.BackColor = System.Drawing.Color.DimGray
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.White
        Me.Label71.Location = New System.Drawing.Point(749, 63)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(78, 18)
        Me.Label71.TabIndex = 186
        Me.Label71.Text = "G.İskonto Top."
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label73.Location = New System.Drawing.Point(829, 63)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(107, 18)
        Me.Label73.TabIndex = 185
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label41
        '
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.BackColor = System.Drawing.Color.DimGray
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(749, 25)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(78, 18)
        Me.Label41.TabIndex = 183
        Me.Label41.Text = "Toplam"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label43.Location = New System.Drawing.Point(829, 25)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(107, 18)
        Me.Label43.TabIndex = 184
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label26.Location = New System.Drawing.Point(1021, 63)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(107, 18)
        Me.Label26.TabIndex = 182
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.DimGray
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(941, 63)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 18)
        Me.Label25.TabIndex = 181
        Me.Label25.Text = "Ö.i.v. Toplam"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(941, 108)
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
        Me.Label5.Location = New System.Drawing.Point(1021, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 18)
        Me.Label5.TabIndex = 104
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label51.Location = New System.Drawing.Point(1021, 25)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(107, 18)
        Me.Label51.TabIndex = 158
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.DimGray
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(941, 25)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(78, 18)
        Me.Label49.TabIndex = 157
        Me.Label49.Text = "ÖTV Toplamı"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DimGray
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(941, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 18)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "Kdv Toplamı"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(1021, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 18)
        Me.Label12.TabIndex = 109
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(749, 44)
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
        Me.Label17.Location = New System.Drawing.Point(829, 44)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 18)
        Me.Label17.TabIndex = 111
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BackColor = System.Drawing.Color.DimGray
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(749, 89)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(78, 18)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "Ara Toplam"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label33.Location = New System.Drawing.Point(829, 89)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(107, 18)
        Me.Label33.TabIndex = 129
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button8
        '
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(436, 57)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(120, 66)
        Me.Button8.TabIndex = 26
        Me.Button8.TabStop = False
        Me.Button8.Text = "&Kapat"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(158, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(61, 20)
        Me.Label24.TabIndex = 192
        Me.Label24.Text = "Yazıcı"
        '
        'H_Islem
        '
        Me.H_Islem.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.H_Islem.Appearance.ForeColor = System.Drawing.Color.Black
        Me.H_Islem.Appearance.Options.UseFont = True
        Me.H_Islem.Appearance.Options.UseForeColor = True
        Me.H_Islem.Location = New System.Drawing.Point(436, 28)
        Me.H_Islem.LookAndFeel.SkinName = "Lilian"
        Me.H_Islem.LookAndFeel.UseDefaultLookAndFeel = False
        Me.H_Islem.Name = "H_Islem"
        Me.H_Islem.Size = New System.Drawing.Size(120, 25)
        Me.H_Islem.TabIndex = 23
        Me.H_Islem.TabStop = False
        Me.H_Islem.Text = "İşlemi Gerçekleştir."
        '
        'H_Combo
        '
        Me.H_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.H_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_Combo.Location = New System.Drawing.Point(223, 29)
        Me.H_Combo.Name = "H_Combo"
        Me.H_Combo.Size = New System.Drawing.Size(207, 21)
        Me.H_Combo.TabIndex = 22
        Me.H_Combo.TabStop = False
        '
        'H_Label
        '
        Me.H_Label.Location = New System.Drawing.Point(158, 29)
        Me.H_Label.Name = "H_Label"
        Me.H_Label.Size = New System.Drawing.Size(66, 20)
        Me.H_Label.TabIndex = 189
        Me.H_Label.Text = "Hızlı İşlem"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label66)
        Me.Panel1.Controls.Add(Me.Label68)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.sg1)
        Me.Panel1.Controls.Add(Me.Button29)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1135, 20)
        Me.Panel1.TabIndex = 80
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(717, 2)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(116, 16)
        Me.Label66.TabIndex = 136
        Me.Label66.Text = "[F8]  Fiyat Güncelle"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(595, 2)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(90, 16)
        Me.Label68.TabIndex = 135
        Me.Label68.Text = "[Ins]  Kalem Ekle"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(484, 3)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(116, 16)
        Me.Label48.TabIndex = 133
        Me.Label48.Text = "[F7]  Stok Miktarları"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(382, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(98, 16)
        Me.Label37.TabIndex = 132
        Me.Label37.Text = "[F6]  Brm.Fiy.Bul"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(276, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(102, 16)
        Me.Label36.TabIndex = 131
        Me.Label36.Text = "[F4]  Döviz Bilgisi"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(196, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(78, 16)
        Me.Label35.TabIndex = 130
        Me.Label35.Text = "[F3]  Fiyatlar"
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(106, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 18)
        Me.CheckBox1.TabIndex = 127
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Fat.Kal.Bir."
        '
        'sg1
        '
        Me.sg1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.sg1.ForeColor = System.Drawing.Color.White
        Me.sg1.Location = New System.Drawing.Point(2, 0)
        Me.sg1.Name = "sg1"
        Me.sg1.Size = New System.Drawing.Size(94, 18)
        Me.sg1.TabIndex = 124
        Me.sg1.TabStop = False
        Me.sg1.Text = "Sürekli giriş"
        '
        'Button29
        '
        Me.Button29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button29.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button29.Appearance.ForeColor = System.Drawing.Color.Red
        Me.Button29.Appearance.Options.UseFont = True
        Me.Button29.Appearance.Options.UseForeColor = True
        Me.Button29.Location = New System.Drawing.Point(1018, -1)
        Me.Button29.LookAndFeel.SkinName = "Lilian"
        Me.Button29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(111, 23)
        Me.Button29.TabIndex = 30
        Me.Button29.TabStop = False
        Me.Button29.Text = "Seri &Lot Girişi"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(8, 85)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(209, 42)
        Me.Label30.TabIndex = 106
        Me.Label30.Text = "Genel İskonto(KDV) [F5] = Tutar Dağıt   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[F6] = Yüzde Dağıt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "Genel İskonto [Shift + F5] = Tutar Dağıt   " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button11
        '
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.ImageOptions.Image = CType(resources.GetObject("Button11.ImageOptions.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(5, 24)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(54, 60)
        Me.Button11.TabIndex = 25
        Me.Button11.TabStop = False
        Me.Button11.Text = "&Yeni"
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.Appearance.Options.UseTextOptions = True
        Me.BFis_Kaydet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.BFis_Kaydet.ImageOptions.Image = CType(resources.GetObject("BFis_Kaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(65, 24)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(86, 60)
        Me.BFis_Kaydet.TabIndex = 21
        Me.BFis_Kaydet.TabStop = False
        Me.BFis_Kaydet.Text = "&Onayla"
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ComboBox13.Location = New System.Drawing.Point(223, 58)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(61, 21)
        Me.ComboBox13.TabIndex = 163
        Me.ComboBox13.TabStop = False
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(223, 102)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(148, 21)
        Me.TextBox20.TabIndex = 105
        Me.TextBox20.TabStop = False
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button23
        '
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = True
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.Location = New System.Drawing.Point(373, 57)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(57, 66)
        Me.Button23.TabIndex = 24
        Me.Button23.TabStop = False
        Me.Button23.Text = "&Yazdır"
        '
        'GRP_DOku
        '
        Me.GRP_DOku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton4)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton3)
        Me.GRP_DOku.Controls.Add(Me.RadioButton4)
        Me.GRP_DOku.Controls.Add(Me.RadioButton5)
        Me.GRP_DOku.Controls.Add(Me.RadioButton6)
        Me.GRP_DOku.Controls.Add(Me.Label40)
        Me.GRP_DOku.Location = New System.Drawing.Point(574, 29)
        Me.GRP_DOku.Name = "GRP_DOku"
        Me.GRP_DOku.Size = New System.Drawing.Size(207, 100)
        Me.GRP_DOku.TabIndex = 188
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
        Me.SimpleButton3.Size = New System.Drawing.Size(71, 25)
        Me.SimpleButton3.TabIndex = 192
        Me.SimpleButton3.Text = "Dosya Ara"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(122, 43)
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
        Me.RadioButton5.Location = New System.Drawing.Point(72, 43)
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
        Me.RadioButton6.Location = New System.Drawing.Point(14, 43)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton6.TabIndex = 177
        Me.RadioButton6.Text = "Boşluk"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(11, 23)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(162, 20)
        Me.Label40.TabIndex = 176
        Me.Label40.Text = "Ayraç"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem8, Me.MenuItem17, Me.MenuItem7, Me.MenuItem14, Me.MenuItem15, Me.MenuItem12, Me.MenuItem41, Me.MenuItem9, Me.MenuItem10, Me.MenuItem13, Me.MenuItem1, Me.MenuItem39, Me.MenuItem47, Me.MenuItem2, Me.MenuItem11, Me.MenuItem16, Me.MenuItem40, Me.MenuItem20, Me.MenuItem22, Me.MenuItem23, Me.MenuItem28, Me.SU, Me.MenuItem27, Me.MenuItem18, Me.MenuItem42, Me.MenuItem48, Me.MenuItem21})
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
        Me.MenuItem6.Text = "Kesinti Listesi"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 4
        Me.MenuItem8.Text = "Stok Hareketleri"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 5
        Me.MenuItem17.Text = "İade Miktarını Göster"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "Ek Notlar"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 7
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem49, Me.MenuItem50, Me.MenuItem19})
        Me.MenuItem14.Text = "Faturayı Muhasebeleştir"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 0
        Me.MenuItem49.Text = "Faturayı Muhasebeleştir"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 1
        Me.MenuItem50.Text = "Muhasebe Fişi Yazdır"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 2
        Me.MenuItem19.Text = "Muhasebe Fişi"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 8
        Me.MenuItem15.Text = "KDV Tevkifatı Uygula"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 9
        Me.MenuItem12.Text = "-"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 10
        Me.MenuItem41.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Miktar_Yay, Me.BrmFiyat_Yay, Me.Kdv_Yay, Me.Iskonto_Yay, Me.Aciklama_Yay})
        Me.MenuItem41.Text = "Değeri Yay"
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
        'MenuItem39
        '
        Me.MenuItem39.Index = 15
        Me.MenuItem39.Text = "Seçilenlerin Gruplarını Güncelle"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 16
        Me.MenuItem47.Text = "Seçilenlere Personel Ata"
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
        'MenuItem40
        '
        Me.MenuItem40.Index = 20
        Me.MenuItem40.Text = "Verilen Sipariş Oluştur"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 21
        Me.MenuItem20.Text = "Alınan Sipariş Oluştur"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 22
        Me.MenuItem22.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem24, Me.MenuItem25})
        Me.MenuItem22.Text = "Web Yayın"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 0
        Me.MenuItem24.Text = "Web de Yayınla"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "Web den Kaldır"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 23
        Me.MenuItem23.Text = "-"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 24
        Me.MenuItem28.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem29, Me.MenuItem30})
        Me.MenuItem28.Text = "Aktarımlar"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 0
        Me.MenuItem29.Text = "SFatura.ttx Olarak Dişarıya Yaz"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 1
        Me.MenuItem30.Text = "SFatura.ttx Text Olarak Dışarıdan Oku"
        '
        'SU
        '
        Me.SU.Index = 25
        Me.SU.Text = "Sorulan Ürünler"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 26
        Me.MenuItem27.Text = "Ajandaya Kaydet"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 27
        Me.MenuItem18.Text = "Belgeyi Yedekle"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 28
        Me.MenuItem42.Text = "Stok Yeterlilik Durumu"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 29
        Me.MenuItem48.Text = "Araya Satır Ekle"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 30
        Me.MenuItem21.Text = "-"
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
        Me.TabControl1.Size = New System.Drawing.Size(1149, 590)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.TabStop = False
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem32, Me.MenuItem31, Me.MenuItem44, Me.MenuItem45, Me.MenuItem46})
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 0
        Me.MenuItem32.Text = "Girilecek Miktar Kadar Bas"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 1
        Me.MenuItem31.Text = "Faturadaki Miktar Kadar Bas"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 2
        Me.MenuItem44.Text = "-"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 3
        Me.MenuItem45.Text = "Girilecek Miktar Kadar Grafik Bas"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 4
        Me.MenuItem46.Text = "Faturadaki Miktar Kadar Grafik Bas"
        '
        'ContextMenu4
        '
        Me.ContextMenu4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem37, Me.MenuItem38, Me.MenuItem43})
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 0
        Me.MenuItem33.Text = "Ekle"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 1
        Me.MenuItem34.Text = "Düzelt"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 2
        Me.MenuItem35.Text = "İncele"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 3
        Me.MenuItem36.Text = "Rapor"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 4
        Me.MenuItem37.Text = "Bağlı İrsaliyeler"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 5
        Me.MenuItem38.Text = "Depoları Güncelle"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 6
        Me.MenuItem43.Text = "Belgeleri Yedekle"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel2.BackColor = System.Drawing.Color.White
        Me.LinkLabel2.Image = My.Resources.Resources.help
        Me.LinkLabel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel2.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel2.Location = New System.Drawing.Point(1083, 3)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(62, 18)
        Me.LinkLabel2.TabIndex = 97
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Yardım"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'FATURA_AL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1149, 590)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "FATURA_AL"
        Me.Text = "Alış Faturaları"
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GBKDVT.ResumeLayout(False)
        Me.GBKDVT.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.S_GRP_GUN.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GRP_DOku.ResumeLayout(False)
        Me.GRP_DOku.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
