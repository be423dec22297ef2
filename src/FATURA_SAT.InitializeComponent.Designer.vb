Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    'NOT: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FATURA_SAT))
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Button36 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button35 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New eyaz.XGrid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CB_Tarih = New System.Windows.Forms.ComboBox()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.CbMs1 = New eyaz.CbMs()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.TbSaat2 = New eyaz.TBSaat()
        Me.TbSaat1 = New eyaz.TBSaat()
        Me.Button45 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.K_Combo = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.K_Label = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.D_Combo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.D_Label = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GBKDVT = New System.Windows.Forms.GroupBox()
        Me.KDVT_YUV = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.KDVT_TUT = New System.Windows.Forms.TextBox()
        Me.KDVT_OR = New System.Windows.Forms.TextBox()
        Me.B_KDVT1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LKDVT2 = New System.Windows.Forms.Label()
        Me.LKDVT1 = New System.Windows.Forms.Label()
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
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TbTarih6 = New eyaz.TbTarih()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.XGrid2 = New eyaz.XGrid()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Button25 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button26 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.XGrid3 = New eyaz.XGrid()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CB_ihracat = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Tsayi1 = New eyaz.TNsayi()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Button44 = New DevExpress.XtraEditors.SimpleButton()
        Me.ADRES_SEVK = New System.Windows.Forms.ComboBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.L_SATSAY = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.L_SAT = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label27 = New System.Windows.Forms.TextBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label45x = New System.Windows.Forms.Label()
        Me.L_FLISTE = New System.Windows.Forms.Label()
        Me.B_FLST = New DevExpress.XtraEditors.SimpleButton()
        Me.L_FLBAS = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Lbl_Limit = New System.Windows.Forms.Label()
        Me.TbSaat3 = New eyaz.TBSaat()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Button33 = New DevExpress.XtraEditors.SimpleButton()
        Me.GRP_DOku = New System.Windows.Forms.GroupBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.H_Islem = New DevExpress.XtraEditors.SimpleButton()
        Me.H_Combo = New System.Windows.Forms.ComboBox()
        Me.H_Label = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label48 = New System.Windows.Forms.Label()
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
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem51 = New System.Windows.Forms.MenuItem()
        Me.MenuItem52 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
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
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem44 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu4 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem45 = New System.Windows.Forms.MenuItem()
        Me.MenuItem46 = New System.Windows.Forms.MenuItem()
        Me.MenuItem47 = New System.Windows.Forms.MenuItem()
        Me.MenuItem48 = New System.Windows.Forms.MenuItem()
        Me.MenuItem49 = New System.Windows.Forms.MenuItem()
        Me.TabPage1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.GroupBox8.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.GroupBox1.SuspendLayout
        Me.Panel7.SuspendLayout
        Me.GBKDVT.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.Panel6.SuspendLayout
        Me.GroupBox4.SuspendLayout
        Me.GroupBox9.SuspendLayout
        Me.Panel5.SuspendLayout
        Me.GroupBox7.SuspendLayout
        Me.GRP_DOku.SuspendLayout
        Me.Panel1.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.SuspendLayout
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.CausesValidation = false
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1108, 544)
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
        Me.GroupBox2.Size = New System.Drawing.Size(1108, 544)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox8)
        Me.Panel4.Controls.Add(Me.DGV1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 184)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1102, 307)
        Me.Panel4.TabIndex = 173
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom _
                    Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.CheckBox3)
        Me.GroupBox8.Controls.Add(Me.Button36)
        Me.GroupBox8.Controls.Add(Me.Button35)
        Me.GroupBox8.Controls.Add(Me.Label71)
        Me.GroupBox8.Controls.Add(Me.ComboBox17)
        Me.GroupBox8.Location = New System.Drawing.Point(414, 185)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(266, 116)
        Me.GroupBox8.TabIndex = 165
        Me.GroupBox8.TabStop = false
        Me.GroupBox8.Text = "Rapor Seçenekleri"
        Me.GroupBox8.Visible = false
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(88, 72)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(108, 34)
        Me.CheckBox3.TabIndex = 148
        Me.CheckBox3.Text = "Tüm Carilerde Perakende Hariç"
        '
        'Button36
        '
        Me.Button36.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button36.Appearance.Options.UseFont = true
        Me.Button36.Appearance.Options.UseForeColor = true
        Me.Button36.Location = New System.Drawing.Point(198, 72)
        Me.Button36.LookAndFeel.SkinName = "Lilian"
        Me.Button36.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(58, 32)
        Me.Button36.TabIndex = 147
        Me.Button36.Text = "&Gizle"
        '
        'Button35
        '
        Me.Button35.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button35.Appearance.Options.UseFont = true
        Me.Button35.Appearance.Options.UseForeColor = true
        Me.Button35.ImageOptions.Image = CType(resources.GetObject("Button35.ImageOptions.Image"),System.Drawing.Image)
        Me.Button35.Location = New System.Drawing.Point(10, 74)
        Me.Button35.LookAndFeel.SkinName = "Lilian"
        Me.Button35.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(74, 32)
        Me.Button35.TabIndex = 146
        Me.Button35.Text = "Ra&por"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(6, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(250, 18)
        Me.Label71.TabIndex = 70
        Me.Label71.Text = "Rapor Sıralaması"
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.Items.AddRange(New Object() {"Tutarı Büyükten Küçüğe Göre", "Tutarı Küçükten Büyüğe Göre", "Belge Numarası Küçükten Büyük", "Belge Numarası Büyükten Küçük", "Sadece Cari Miktar ve Tutarları"})
        Me.ComboBox17.Location = New System.Drawing.Point(6, 42)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(250, 23)
        Me.ComboBox17.TabIndex = 11
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(1102, 307)
        Me.DGV1.TabIndex = 166
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(3, 174)
        Me.Splitter1.MinExtra = 5
        Me.Splitter1.MinSize = 5
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1102, 10)
        Me.Splitter1.TabIndex = 172
        Me.Splitter1.TabStop = false
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label47)
        Me.Panel3.Controls.Add(Me.CB_Tarih)
        Me.Panel3.Controls.Add(Me.TbTarih3)
        Me.Panel3.Controls.Add(Me.TbTarih4)
        Me.Panel3.Controls.Add(Me.CbM_Sube)
        Me.Panel3.Controls.Add(Me.Label98)
        Me.Panel3.Controls.Add(Me.TbTarih2)
        Me.Panel3.Controls.Add(Me.TbTarih1)
        Me.Panel3.Controls.Add(Me.CbMs1)
        Me.Panel3.Controls.Add(Me.TextBox32)
        Me.Panel3.Controls.Add(Me.Label84)
        Me.Panel3.Controls.Add(Me.TextBox33)
        Me.Panel3.Controls.Add(Me.Label95)
        Me.Panel3.Controls.Add(Me.TbSaat2)
        Me.Panel3.Controls.Add(Me.TbSaat1)
        Me.Panel3.Controls.Add(Me.Button45)
        Me.Panel3.Controls.Add(Me.Label87)
        Me.Panel3.Controls.Add(Me.Label86)
        Me.Panel3.Controls.Add(Me.LinkLabel4)
        Me.Panel3.Controls.Add(Me.TextBox29)
        Me.Panel3.Controls.Add(Me.Label83)
        Me.Panel3.Controls.Add(Me.TextBox28)
        Me.Panel3.Controls.Add(Me.Label82)
        Me.Panel3.Controls.Add(Me.Label81)
        Me.Panel3.Controls.Add(Me.ComboBox20)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.ComboBox8)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Label55)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.K_Combo)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.K_Label)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.D_Combo)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.D_Label)
        Me.Panel3.Controls.Add(Me.TextBox14)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.V_SQL)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.ComboBox7)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1102, 157)
        Me.Panel3.TabIndex = 169
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(2, 236)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(86, 20)
        Me.Label47.TabIndex = 199
        Me.Label47.Text = "Kayıt Tarihi"
        '
        'CB_Tarih
        '
        Me.CB_Tarih.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Tarih.Location = New System.Drawing.Point(89, 236)
        Me.CB_Tarih.Name = "CB_Tarih"
        Me.CB_Tarih.Size = New System.Drawing.Size(101, 23)
        Me.CB_Tarih.TabIndex = 198
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(194, 236)
        Me.TbTarih3.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih3.TabIndex = 197
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(293, 236)
        Me.TbTarih4.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih4.TabIndex = 196
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = true
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(89, 156)
        Me.CbM_Sube.Margin = New System.Windows.Forms.Padding(4)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(936, 25)
        Me.CbM_Sube.TabIndex = 193
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label98.Location = New System.Drawing.Point(3, 158)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(86, 20)
        Me.Label98.TabIndex = 192
        Me.Label98.Text = "İşlem Şubesi"
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(91, 55)
        Me.TbTarih2.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 188
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(91, 31)
        Me.TbTarih1.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 187
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = true
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(253, 3)
        Me.CbMs1.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(527, 25)
        Me.CbMs1.TabIndex = 186
        '
        'TextBox32
        '
        Me.TextBox32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox32.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox32.Location = New System.Drawing.Point(502, 184)
        Me.TextBox32.MaxLength = 100
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(594, 22)
        Me.TextBox32.TabIndex = 185
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(392, 208)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(109, 20)
        Me.Label84.TabIndex = 184
        Me.Label84.Text = "Fatura Açıklaması"
        '
        'TextBox33
        '
        Me.TextBox33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox33.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox33.Location = New System.Drawing.Point(502, 208)
        Me.TextBox33.MaxLength = 30
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(594, 22)
        Me.TextBox33.TabIndex = 183
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(392, 184)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(109, 20)
        Me.Label95.TabIndex = 182
        Me.Label95.Text = "Fatura Cari Adı"
        '
        'TbSaat2
        '
        Me.TbSaat2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TbSaat2.BackColor = System.Drawing.Color.White
        Me.TbSaat2.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat2.Location = New System.Drawing.Point(951, 4)
        Me.TbSaat2.Name = "TbSaat2"
        Me.TbSaat2.Size = New System.Drawing.Size(74, 24)
        Me.TbSaat2.TabIndex = 181
        '
        'TbSaat1
        '
        Me.TbSaat1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TbSaat1.BackColor = System.Drawing.Color.White
        Me.TbSaat1.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat1.Location = New System.Drawing.Point(871, 4)
        Me.TbSaat1.Name = "TbSaat1"
        Me.TbSaat1.Size = New System.Drawing.Size(75, 24)
        Me.TbSaat1.TabIndex = 180
        '
        'Button45
        '
        Me.Button45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button45.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button45.Appearance.Options.UseForeColor = true
        Me.Button45.Location = New System.Drawing.Point(749, 102)
        Me.Button45.LookAndFeel.SkinName = "Lilian"
        Me.Button45.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(31, 24)
        Me.Button45.TabIndex = 179
        Me.Button45.Text = "..."
        '
        'Label87
        '
        Me.Label87.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Location = New System.Drawing.Point(91, 103)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(658, 23)
        Me.Label87.TabIndex = 178
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label86.Location = New System.Drawing.Point(3, 105)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(84, 16)
        Me.Label86.TabIndex = 177
        Me.Label86.Text = "Sevk Adresi"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel4.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel4.Location = New System.Drawing.Point(5, 5)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(79, 16)
        Me.LinkLabel4.TabIndex = 175
        Me.LinkLabel4.TabStop = true
        Me.LinkLabel4.Text = "Form Tanımı"
        Me.LinkLabel4.UseCompatibleTextRendering = true
        '
        'TextBox29
        '
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox29.Location = New System.Drawing.Point(90, 208)
        Me.TextBox29.MaxLength = 100
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(296, 22)
        Me.TextBox29.TabIndex = 173
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(3, 208)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(86, 20)
        Me.Label83.TabIndex = 172
        Me.Label83.Text = "Cari Adı"
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox28.Location = New System.Drawing.Point(90, 184)
        Me.TextBox28.MaxLength = 30
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(296, 22)
        Me.TextBox28.TabIndex = 171
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(3, 184)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(86, 20)
        Me.Label82.TabIndex = 170
        Me.Label82.Text = "Cari Kodu"
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label81.Location = New System.Drawing.Point(214, 133)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(38, 16)
        Me.Label81.TabIndex = 169
        Me.Label81.Text = "H.Kod"
        '
        'ComboBox20
        '
        Me.ComboBox20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.Location = New System.Drawing.Point(253, 128)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(527, 23)
        Me.ComboBox20.TabIndex = 168
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Baş.Tar."
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(185, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Location = New System.Drawing.Point(90, 128)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(68, 23)
        Me.ComboBox8.TabIndex = 144
        Me.ComboBox8.Visible = false
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = true
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"),System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1030, 5)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 144)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "&Bul"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(253, 54)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(527, 21)
        Me.TextBox4.TabIndex = 4
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label55.Location = New System.Drawing.Point(785, 8)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(78, 20)
        Me.Label55.TabIndex = 162
        Me.Label55.Text = "Saat Aralığı"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(185, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Belge Türü"
        '
        'K_Combo
        '
        Me.K_Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.K_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_Combo.Location = New System.Drawing.Point(871, 80)
        Me.K_Combo.Name = "K_Combo"
        Me.K_Combo.Size = New System.Drawing.Size(155, 23)
        Me.K_Combo.TabIndex = 157
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(185, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Belge No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K_Label
        '
        Me.K_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.K_Label.Location = New System.Drawing.Point(784, 81)
        Me.K_Label.Name = "K_Label"
        Me.K_Label.Size = New System.Drawing.Size(81, 20)
        Me.K_Label.TabIndex = 156
        Me.K_Label.Text = "Kullanıcı"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(253, 30)
        Me.TextBox11.MaxLength = 50
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(527, 21)
        Me.TextBox11.TabIndex = 3
        '
        'D_Combo
        '
        Me.D_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.D_Combo.Location = New System.Drawing.Point(90, 128)
        Me.D_Combo.Name = "D_Combo"
        Me.D_Combo.Size = New System.Drawing.Size(121, 23)
        Me.D_Combo.TabIndex = 155
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 81)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Cari Hesap"
        '
        'D_Label
        '
        Me.D_Label.Location = New System.Drawing.Point(3, 130)
        Me.D_Label.Name = "D_Label"
        Me.D_Label.Size = New System.Drawing.Size(86, 20)
        Me.D_Label.TabIndex = 154
        Me.D_Label.Text = "Depo"
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(91, 79)
        Me.TextBox14.MaxLength = 30
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(92, 21)
        Me.TextBox14.TabIndex = 6
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = true
        Me.Button1.Location = New System.Drawing.Point(185, 78)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(29, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "..."
        '
        'V_SQL
        '
        Me.V_SQL.Location = New System.Drawing.Point(91, 7)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(92, 21)
        Me.V_SQL.TabIndex = 150
        Me.V_SQL.Visible = false
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(215, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(565, 23)
        Me.Label9.TabIndex = 61
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label25.Location = New System.Drawing.Point(785, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 18)
        Me.Label25.TabIndex = 143
        Me.Label25.Text = "Grubu"
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(871, 55)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(155, 23)
        Me.ComboBox3.TabIndex = 8
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Location = New System.Drawing.Point(871, 31)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(155, 23)
        Me.ComboBox7.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(784, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 20)
        Me.Label15.TabIndex = 160
        Me.Label15.Text = "Onay Drumu"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button21)
        Me.Panel2.Controls.Add(Me.Label53)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Button19)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 491)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1102, 50)
        Me.Panel2.TabIndex = 168
        '
        'Button21
        '
        Me.Button21.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button21.Appearance.Options.UseFont = true
        Me.Button21.Appearance.Options.UseForeColor = true
        Me.Button21.ImageOptions.Image = CType(resources.GetObject("Button21.ImageOptions.Image"),System.Drawing.Image)
        Me.Button21.Location = New System.Drawing.Point(624, 3)
        Me.Button21.LookAndFeel.SkinName = "Lilian"
        Me.Button21.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(67, 44)
        Me.Button21.TabIndex = 161
        Me.Button21.Text = "Kopyala"
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(926, 5)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(113, 20)
        Me.Label53.TabIndex = 158
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = true
        Me.Button5.Appearance.Options.UseForeColor = true
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"),System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(565, 3)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 44)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "&Sil"
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = true
        Me.Button3.Appearance.Options.UseForeColor = true
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"),System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(253, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 44)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Ekle"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = true
        Me.Button6.Appearance.Options.UseForeColor = true
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"),System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1045, 3)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(56, 44)
        Me.Button6.TabIndex = 12
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Button4
        '
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = true
        Me.Button4.Appearance.Options.UseForeColor = true
        Me.Button4.ImageOptions.Image = CType(resources.GetObject("Button4.ImageOptions.Image"),System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(315, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 44)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Düzelt"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(89, 17)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(160, 23)
        Me.ComboBox2.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 34)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Eklenecek Belge Türü"
        '
        'Button9
        '
        Me.Button9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = true
        Me.Button9.Appearance.Options.UseForeColor = true
        Me.Button9.ImageOptions.Image = CType(resources.GetObject("Button9.ImageOptions.Image"),System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(377, 3)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(60, 44)
        Me.Button9.TabIndex = 70
        Me.Button9.Text = "&İncele"
        '
        'Label40
        '
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label40.Location = New System.Drawing.Point(871, 5)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(54, 20)
        Me.Label40.TabIndex = 159
        Me.Label40.Text = "Kdv :"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(926, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(113, 20)
        Me.Label32.TabIndex = 74
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(871, 26)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(54, 20)
        Me.Label31.TabIndex = 75
        Me.Label31.Text = "Tutar :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button19
        '
        Me.Button19.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button19.Appearance.Options.UseFont = true
        Me.Button19.Appearance.Options.UseForeColor = true
        Me.Button19.ImageOptions.Image = CType(resources.GetObject("Button19.ImageOptions.Image"),System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(439, 3)
        Me.Button19.LookAndFeel.SkinName = "Lilian"
        Me.Button19.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 44)
        Me.Button19.TabIndex = 145
        Me.Button19.Text = "&Rapor"
        '
        'TabPage2
        '
        Me.TabPage2.AllowDrop = true
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.CausesValidation = false
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1108, 544)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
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
        Me.GroupBox1.Size = New System.Drawing.Size(1108, 544)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = false
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Gainsboro
        Me.Splitter2.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(3, 210)
        Me.Splitter2.MinExtra = 5
        Me.Splitter2.MinSize = 5
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1102, 5)
        Me.Splitter2.TabIndex = 177
        Me.Splitter2.TabStop = false
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.BIRIMLER)
        Me.Panel7.Controls.Add(Me.XGrid1)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.GBKDVT)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 210)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1102, 196)
        Me.Panel7.TabIndex = 176
        '
        'BIRIMLER
        '
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.BIRIMLER.FormattingEnabled = true
        Me.BIRIMLER.Location = New System.Drawing.Point(3, 24)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(112, 23)
        Me.BIRIMLER.TabIndex = 183
        Me.BIRIMLER.TabStop = false
        Me.BIRIMLER.Visible = false
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 21)
        Me.XGrid1.Margin = New System.Windows.Forms.Padding(4)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1102, 175)
        Me.XGrid1.TabIndex = 17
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
        Me.Label45.Size = New System.Drawing.Size(1102, 21)
        Me.Label45.TabIndex = 181
        Me.Label45.Text = "."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBKDVT
        '
        Me.GBKDVT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GBKDVT.Controls.Add(Me.KDVT_YUV)
        Me.GBKDVT.Controls.Add(Me.Label72)
        Me.GBKDVT.Controls.Add(Me.KDVT_TUT)
        Me.GBKDVT.Controls.Add(Me.KDVT_OR)
        Me.GBKDVT.Controls.Add(Me.B_KDVT1)
        Me.GBKDVT.Controls.Add(Me.LKDVT2)
        Me.GBKDVT.Controls.Add(Me.LKDVT1)
        Me.GBKDVT.Location = New System.Drawing.Point(810, 83)
        Me.GBKDVT.Name = "GBKDVT"
        Me.GBKDVT.Size = New System.Drawing.Size(285, 102)
        Me.GBKDVT.TabIndex = 154
        Me.GBKDVT.TabStop = false
        Me.GBKDVT.Text = "KDV Tevkifatı && Yuvarlaması"
        Me.GBKDVT.Visible = false
        '
        'KDVT_YUV
        '
        Me.KDVT_YUV.Location = New System.Drawing.Point(175, 72)
        Me.KDVT_YUV.Name = "KDVT_YUV"
        Me.KDVT_YUV.Size = New System.Drawing.Size(100, 21)
        Me.KDVT_YUV.TabIndex = 28
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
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
        Me.KDVT_TUT.ReadOnly = true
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
        Me.B_KDVT1.Appearance.Options.UseForeColor = true
        Me.B_KDVT1.Location = New System.Drawing.Point(8, 76)
        Me.B_KDVT1.LookAndFeel.SkinName = "Lilian"
        Me.B_KDVT1.LookAndFeel.UseDefaultLookAndFeel = false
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
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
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
        Me.GroupBox3.Location = New System.Drawing.Point(346, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(444, 164)
        Me.GroupBox3.TabIndex = 130
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Fatura Cari Bilgileri"
        Me.GroupBox3.Visible = false
        '
        'Button42
        '
        Me.Button42.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button42.Appearance.Options.UseForeColor = true
        Me.Button42.Location = New System.Drawing.Point(183, 134)
        Me.Button42.LookAndFeel.SkinName = "Lilian"
        Me.Button42.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(96, 26)
        Me.Button42.TabIndex = 142
        Me.Button42.Text = "Faturadan Al"
        '
        'Button41
        '
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseForeColor = true
        Me.Button41.Location = New System.Drawing.Point(82, 134)
        Me.Button41.LookAndFeel.SkinName = "Lilian"
        Me.Button41.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(96, 26)
        Me.Button41.TabIndex = 141
        Me.Button41.Text = "Temizle"
        '
        'Button40
        '
        Me.Button40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button40.Appearance.Options.UseForeColor = true
        Me.Button40.Location = New System.Drawing.Point(397, 18)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(30, 24)
        Me.Button40.TabIndex = 140
        Me.Button40.Text = "..."
        '
        'Button16
        '
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseForeColor = true
        Me.Button16.Location = New System.Drawing.Point(309, 134)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = false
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
        Me.TextBox18.Size = New System.Drawing.Size(344, 21)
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
        Me.TextBox17.Size = New System.Drawing.Size(344, 21)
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
        Me.TextBox16.Size = New System.Drawing.Size(344, 21)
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
        Me.TextBox15.Size = New System.Drawing.Size(315, 21)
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
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Controls.Add(Me.GroupBox9)
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Controls.Add(Me.CB_ihracat)
        Me.Panel6.Controls.Add(Me.Label44)
        Me.Panel6.Controls.Add(Me.Tsayi1)
        Me.Panel6.Controls.Add(Me.Label89)
        Me.Panel6.Controls.Add(Me.ComboBox23)
        Me.Panel6.Controls.Add(Me.Label90)
        Me.Panel6.Controls.Add(Me.Button44)
        Me.Panel6.Controls.Add(Me.ADRES_SEVK)
        Me.Panel6.Controls.Add(Me.Label79)
        Me.Panel6.Controls.Add(Me.LinkLabel3)
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.FTUR)
        Me.Panel6.Controls.Add(Me.Label49)
        Me.Panel6.Controls.Add(Me.TextBox24)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.CheckBox2)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.ComboBox14)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.L_SATSAY)
        Me.Panel6.Controls.Add(Me.TextBox9)
        Me.Panel6.Controls.Add(Me.L_SAT)
        Me.Panel6.Controls.Add(Me.KKON)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.K_ID)
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.ComboBox6)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.TextBox12)
        Me.Panel6.Controls.Add(Me.Button17)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.Button14)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.TextBox19)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.TextBox6)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label45x)
        Me.Panel6.Controls.Add(Me.L_FLISTE)
        Me.Panel6.Controls.Add(Me.B_FLST)
        Me.Panel6.Controls.Add(Me.L_FLBAS)
        Me.Panel6.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel6.Controls.Add(Me.Label99)
        Me.Panel6.Controls.Add(Me.SimpleButton2)
        Me.Panel6.Controls.Add(Me.Lbl_Limit)
        Me.Panel6.Controls.Add(Me.TbSaat3)
        Me.Panel6.Controls.Add(Me.Label46)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1102, 193)
        Me.Panel6.TabIndex = 174
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox4.Controls.Add(Me.TbTarih6)
        Me.GroupBox4.Controls.Add(Me.TbTarih5)
        Me.GroupBox4.Controls.Add(Me.XGrid2)
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.TextBox31)
        Me.GroupBox4.Controls.Add(Me.ComboBox22)
        Me.GroupBox4.Controls.Add(Me.ComboBox21)
        Me.GroupBox4.Controls.Add(Me.Button25)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.Button26)
        Me.GroupBox4.Location = New System.Drawing.Point(647, 36)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(452, 140)
        Me.GroupBox4.TabIndex = 138
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Siparişler"
        Me.GroupBox4.Visible = false
        '
        'TbTarih6
        '
        Me.TbTarih6.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TbTarih6.BackColor = System.Drawing.Color.White
        Me.TbTarih6.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih6.Location = New System.Drawing.Point(352, 12)
        Me.TbTarih6.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih6.Name = "TbTarih6"
        Me.TbTarih6.Size = New System.Drawing.Size(94, 23)
        Me.TbTarih6.TabIndex = 192
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(259, 12)
        Me.TbTarih5.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(92, 23)
        Me.TbTarih5.TabIndex = 191
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(6, 17)
        Me.XGrid2.Margin = New System.Windows.Forms.Padding(4)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(246, 117)
        Me.XGrid2.TabIndex = 190
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = true
        Me.CheckBox4.Location = New System.Drawing.Point(264, 131)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(62, 19)
        Me.CheckBox4.TabIndex = 183
        Me.CheckBox4.Text = "Arama"
        Me.CheckBox4.UseVisualStyleBackColor = true
        '
        'TextBox31
        '
        Me.TextBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Location = New System.Drawing.Point(264, 152)
        Me.TextBox31.MaxLength = 30
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(186, 21)
        Me.TextBox31.TabIndex = 182
        '
        'ComboBox22
        '
        Me.ComboBox22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox22.Location = New System.Drawing.Point(340, 130)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(107, 21)
        Me.ComboBox22.TabIndex = 181
        '
        'ComboBox21
        '
        Me.ComboBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox21.Location = New System.Drawing.Point(340, 63)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(107, 21)
        Me.ComboBox21.TabIndex = 180
        '
        'Button25
        '
        Me.Button25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button25.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Button25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button25.Appearance.Options.UseFont = true
        Me.Button25.Appearance.Options.UseForeColor = true
        Me.Button25.Location = New System.Drawing.Point(340, 86)
        Me.Button25.LookAndFeel.SkinName = "Lilian"
        Me.Button25.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(107, 22)
        Me.Button25.TabIndex = 143
        Me.Button25.Text = "Aktar"
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(259, 37)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(188, 21)
        Me.ComboBox5.TabIndex = 142
        '
        'RadioButton3
        '
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(264, 110)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Tümü"
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(264, 87)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton2.TabIndex = 139
        Me.RadioButton2.Text = "Kapanan"
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Checked = true
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(264, 64)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton1.TabIndex = 138
        Me.RadioButton1.TabStop = true
        Me.RadioButton1.Text = "Bekleyen"
        '
        'Button26
        '
        Me.Button26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button26.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Button26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button26.Appearance.Options.UseFont = true
        Me.Button26.Appearance.Options.UseForeColor = true
        Me.Button26.Location = New System.Drawing.Point(340, 108)
        Me.Button26.LookAndFeel.SkinName = "Lilian"
        Me.Button26.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(107, 21)
        Me.Button26.TabIndex = 137
        Me.Button26.Text = "Gizle"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox9.Controls.Add(Me.XGrid3)
        Me.GroupBox9.Controls.Add(Me.SimpleButton1)
        Me.GroupBox9.Controls.Add(Me.ComboBox24)
        Me.GroupBox9.Controls.Add(Me.ComboBox1)
        Me.GroupBox9.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox9.Location = New System.Drawing.Point(279, 14)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(361, 166)
        Me.GroupBox9.TabIndex = 185
        Me.GroupBox9.TabStop = false
        Me.GroupBox9.Text = "Teklifler"
        Me.GroupBox9.Visible = false
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Location = New System.Drawing.Point(7, 16)
        Me.XGrid3.Margin = New System.Windows.Forms.Padding(4)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(183, 144)
        Me.XGrid3.TabIndex = 191
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = true
        Me.SimpleButton1.Appearance.Options.UseForeColor = true
        Me.SimpleButton1.Location = New System.Drawing.Point(194, 69)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = false
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(162, 26)
        Me.SimpleButton1.TabIndex = 183
        Me.SimpleButton1.Text = "&Gizle"
        '
        'ComboBox24
        '
        Me.ComboBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox24.Location = New System.Drawing.Point(194, 42)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox24.TabIndex = 181
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(194, 14)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(162, 21)
        Me.ComboBox1.TabIndex = 143
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label26.Location = New System.Drawing.Point(913, 132)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 20)
        Me.Label26.TabIndex = 206
        Me.Label26.Text = "İhracat Fat."
        '
        'CB_ihracat
        '
        Me.CB_ihracat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CB_ihracat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.CB_ihracat.ForeColor = System.Drawing.Color.Green
        Me.CB_ihracat.Location = New System.Drawing.Point(1000, 131)
        Me.CB_ihracat.Name = "CB_ihracat"
        Me.CB_ihracat.Size = New System.Drawing.Size(91, 21)
        Me.CB_ihracat.TabIndex = 205
        Me.CB_ihracat.Text = "İhracat Fat."
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label44.Location = New System.Drawing.Point(775, 36)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(30, 20)
        Me.Label44.TabIndex = 201
        Me.Label44.Text = "R.L."
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Tsayi1.Location = New System.Drawing.Point(196, 136)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(57, 20)
        Me.Tsayi1.TabIndex = 10
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(160, 135)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(42, 20)
        Me.Label89.TabIndex = 182
        Me.Label89.Text = "Kuru"
        '
        'ComboBox23
        '
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox23.Location = New System.Drawing.Point(91, 135)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(65, 21)
        Me.ComboBox23.TabIndex = 9
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(2, 137)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(88, 20)
        Me.Label90.TabIndex = 180
        Me.Label90.Text = "Döviz Türü"
        '
        'Button44
        '
        Me.Button44.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button44.Appearance.Options.UseForeColor = true
        Me.Button44.Location = New System.Drawing.Point(479, 107)
        Me.Button44.LookAndFeel.SkinName = "Lilian"
        Me.Button44.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(30, 24)
        Me.Button44.TabIndex = 176
        Me.Button44.TabStop = false
        Me.Button44.Text = "..."
        '
        'ADRES_SEVK
        '
        Me.ADRES_SEVK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ADRES_SEVK.Location = New System.Drawing.Point(337, 108)
        Me.ADRES_SEVK.Name = "ADRES_SEVK"
        Me.ADRES_SEVK.Size = New System.Drawing.Size(141, 23)
        Me.ADRES_SEVK.TabIndex = 11
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(258, 108)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(76, 20)
        Me.Label79.TabIndex = 175
        Me.Label79.Text = "Sevk Adresi"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel3.Location = New System.Drawing.Point(913, 10)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(106, 16)
        Me.LinkLabel3.TabIndex = 173
        Me.LinkLabel3.TabStop = true
        Me.LinkLabel3.Text = "Hareket Kodları"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(1020, 10)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(74, 16)
        Me.LinkLabel1.TabIndex = 125
        Me.LinkLabel1.TabStop = true
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'FTUR
        '
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(3, 9)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(330, 18)
        Me.FTUR.TabIndex = 82
        Me.FTUR.Text = "< Fatura Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label49.Location = New System.Drawing.Point(910, 109)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(86, 20)
        Me.Label49.TabIndex = 146
        Me.Label49.Text = "Vade Tarihi"
        '
        'TextBox24
        '
        Me.TextBox24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox24.Location = New System.Drawing.Point(1000, 108)
        Me.TextBox24.MaxLength = 10
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(95, 22)
        Me.TextBox24.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(910, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        '
        'CheckBox2
        '
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Checked = true
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(256, 36)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(78, 19)
        Me.CheckBox2.TabIndex = 165
        Me.CheckBox2.TabStop = false
        Me.CheckBox2.Text = "Belge No"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox5.Location = New System.Drawing.Point(1000, 34)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(95, 22)
        Me.TextBox5.TabIndex = 6
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!)
        Me.ComboBox14.Location = New System.Drawing.Point(337, 136)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(173, 21)
        Me.ComboBox14.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(2, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label54.Location = New System.Drawing.Point(257, 138)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 20)
        Me.Label54.TabIndex = 163
        Me.Label54.Text = "Satış Personeli"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(92, 34)
        Me.TextBox7.MaxLength = 50
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(127, 21)
        Me.TextBox7.TabIndex = 24
        Me.TextBox7.TabStop = false
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right)),System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(337, 33)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(348, 21)
        Me.TextBox8.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(3, 58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 158
        Me.Label29.TabStop = true
        Me.Label29.Text = "Cari Kodu"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(5, 162)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        '
        'L_SATSAY
        '
        Me.L_SATSAY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.L_SATSAY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.L_SATSAY.Location = New System.Drawing.Point(870, 138)
        Me.L_SATSAY.Name = "L_SATSAY"
        Me.L_SATSAY.Size = New System.Drawing.Size(36, 20)
        Me.L_SATSAY.TabIndex = 157
        Me.L_SATSAY.Text = "0"
        Me.L_SATSAY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(91, 162)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(417, 21)
        Me.TextBox9.TabIndex = 13
        '
        'L_SAT
        '
        Me.L_SAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.L_SAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.L_SAT.Location = New System.Drawing.Point(835, 138)
        Me.L_SAT.Name = "L_SAT"
        Me.L_SAT.Size = New System.Drawing.Size(34, 20)
        Me.L_SAT.TabIndex = 156
        Me.L_SAT.Text = "Satır :"
        '
        'KKON
        '
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(337, 9)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(762, 18)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        '
        'Button10
        '
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = true
        Me.Button10.Location = New System.Drawing.Point(222, 34)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 22)
        Me.Button10.TabIndex = 25
        Me.Button10.TabStop = false
        Me.Button10.Text = "F5"
        '
        'K_ID
        '
        Me.K_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(686, 33)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(88, 21)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button12
        '
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = true
        Me.Button12.Location = New System.Drawing.Point(222, 82)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 22)
        Me.Button12.TabIndex = 3
        Me.Button12.Text = "..."
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right)),System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Location = New System.Drawing.Point(594, 136)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(235, 23)
        Me.ComboBox6.TabIndex = 12
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(3, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 20)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "Depo Kodu"
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(92, 82)
        Me.TextBox12.MaxLength = 30
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(127, 21)
        Me.TextBox12.TabIndex = 4
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button17.Appearance.Options.UseFont = true
        Me.Button17.Appearance.Options.UseForeColor = true
        Me.Button17.Location = New System.Drawing.Point(1000, 154)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(94, 33)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "Fatura Cari"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(256, 83)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 20)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Depo Adı"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right)),System.Windows.Forms.AnchorStyles)
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(337, 83)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(571, 22)
        Me.Label21.TabIndex = 74
        '
        'Button14
        '
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseForeColor = true
        Me.Button14.Location = New System.Drawing.Point(222, 58)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 22)
        Me.Button14.TabIndex = 1
        Me.Button14.Text = "..."
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right)),System.Windows.Forms.AnchorStyles)
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(337, 59)
        Me.Label27.MaxLength = 50
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(437, 21)
        Me.Label27.TabIndex = 128
        Me.Label27.TabStop = false
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(92, 58)
        Me.TextBox19.MaxLength = 30
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(127, 21)
        Me.TextBox19.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(256, 59)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 20)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Cari Adı"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox6.Location = New System.Drawing.Point(1000, 83)
        Me.TextBox6.MaxLength = 10
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(95, 22)
        Me.TextBox6.TabIndex = 7
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = true
        Me.Button7.Appearance.Options.UseForeColor = true
        Me.Button7.ImageOptions.Image = CType(resources.GetObject("Button7.ImageOptions.Image"),System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(910, 155)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(86, 32)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "&Kaydet"
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.TextBox3.Location = New System.Drawing.Point(1076, 58)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(19, 22)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Visible = false
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(910, 60)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(184, 20)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "Faturaya Bağlı İrsaliyeleri Göster"
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(910, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 20)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "İrsaliye Tarihi"
        '
        'Label45x
        '
        Me.Label45x.Location = New System.Drawing.Point(509, 137)
        Me.Label45x.Name = "Label45x"
        Me.Label45x.Size = New System.Drawing.Size(84, 20)
        Me.Label45x.TabIndex = 141
        Me.Label45x.Text = "Fatura Grubu"
        '
        'L_FLISTE
        '
        Me.L_FLISTE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right)),System.Windows.Forms.AnchorStyles)
        Me.L_FLISTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_FLISTE.Location = New System.Drawing.Point(593, 109)
        Me.L_FLISTE.Name = "L_FLISTE"
        Me.L_FLISTE.Size = New System.Drawing.Size(285, 22)
        Me.L_FLISTE.TabIndex = 198
        '
        'B_FLST
        '
        Me.B_FLST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.B_FLST.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_FLST.Appearance.Options.UseForeColor = true
        Me.B_FLST.Location = New System.Drawing.Point(879, 108)
        Me.B_FLST.LookAndFeel.SkinName = "Lilian"
        Me.B_FLST.LookAndFeel.UseDefaultLookAndFeel = false
        Me.B_FLST.Name = "B_FLST"
        Me.B_FLST.Size = New System.Drawing.Size(30, 24)
        Me.B_FLST.TabIndex = 10
        Me.B_FLST.Text = "..."
        '
        'L_FLBAS
        '
        Me.L_FLBAS.Location = New System.Drawing.Point(511, 111)
        Me.L_FLBAS.Name = "L_FLBAS"
        Me.L_FLBAS.Size = New System.Drawing.Size(79, 20)
        Me.L_FLBAS.TabIndex = 195
        Me.L_FLBAS.Text = "Fiyat Listesi"
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top _
                    Or (System.Windows.Forms.AnchorStyles.Left _
                    Or System.Windows.Forms.AnchorStyles.Right)),System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(593, 163)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(316, 23)
        Me.CB_IS_SUBE.TabIndex = 14
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label99.Location = New System.Drawing.Point(511, 165)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(73, 20)
        Me.Label99.TabIndex = 192
        Me.Label99.Text = "İşlem Şubesi"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = true
        Me.SimpleButton2.Appearance.Options.UseForeColor = true
        Me.SimpleButton2.Location = New System.Drawing.Point(6, 106)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = false
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(246, 22)
        Me.SimpleButton2.TabIndex = 199
        Me.SimpleButton2.TabStop = false
        Me.SimpleButton2.Text = "Fatura Kapat"
        '
        'Lbl_Limit
        '
        Me.Lbl_Limit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Lbl_Limit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Limit.ForeColor = System.Drawing.Color.Red
        Me.Lbl_Limit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lbl_Limit.Location = New System.Drawing.Point(809, 35)
        Me.Lbl_Limit.Name = "Lbl_Limit"
        Me.Lbl_Limit.Size = New System.Drawing.Size(100, 21)
        Me.Lbl_Limit.TabIndex = 200
        Me.Lbl_Limit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbSaat3
        '
        Me.TbSaat3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TbSaat3.BackColor = System.Drawing.Color.White
        Me.TbSaat3.Enabled = false
        Me.TbSaat3.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat3.Location = New System.Drawing.Point(809, 57)
        Me.TbSaat3.Name = "TbSaat3"
        Me.TbSaat3.Size = New System.Drawing.Size(100, 24)
        Me.TbSaat3.TabIndex = 203
        Me.TbSaat3.TabStop = false
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label46.Location = New System.Drawing.Point(776, 59)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(32, 20)
        Me.Label46.TabIndex = 202
        Me.Label46.Text = "Saat"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox7)
        Me.Panel5.Controls.Add(Me.GRP_DOku)
        Me.Panel5.Controls.Add(Me.Label96)
        Me.Panel5.Controls.Add(Me.Label97)
        Me.Panel5.Controls.Add(Me.Label91)
        Me.Panel5.Controls.Add(Me.Label92)
        Me.Panel5.Controls.Add(Me.Label93)
        Me.Panel5.Controls.Add(Me.Label94)
        Me.Panel5.Controls.Add(Me.Label75)
        Me.Panel5.Controls.Add(Me.Label76)
        Me.Panel5.Controls.Add(Me.Label73)
        Me.Panel5.Controls.Add(Me.Label74)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label52)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.H_Islem)
        Me.Panel5.Controls.Add(Me.H_Combo)
        Me.Panel5.Controls.Add(Me.H_Label)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.ComboBox13)
        Me.Panel5.Controls.Add(Me.TextBox20)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.ComboBox25)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 406)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1102, 135)
        Me.Panel5.TabIndex = 173
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.Controls.Add(Me.Label58)
        Me.GroupBox7.Controls.Add(Me.Label59)
        Me.GroupBox7.Controls.Add(Me.Label60)
        Me.GroupBox7.Controls.Add(Me.Label61)
        Me.GroupBox7.Controls.Add(Me.Label62)
        Me.GroupBox7.Controls.Add(Me.Label63)
        Me.GroupBox7.Controls.Add(Me.Label64)
        Me.GroupBox7.Controls.Add(Me.Button33)
        Me.GroupBox7.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox7.Location = New System.Drawing.Point(222, 133)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(332, 93)
        Me.GroupBox7.TabIndex = 155
        Me.GroupBox7.TabStop = false
        Me.GroupBox7.Text = "Puanlandırma Tablosu"
        Me.GroupBox7.Visible = false
        '
        'Label57
        '
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label57.Location = New System.Drawing.Point(112, 64)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(149, 18)
        Me.Label57.TabIndex = 165
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label58
        '
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label58.Location = New System.Drawing.Point(112, 48)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(149, 18)
        Me.Label58.TabIndex = 164
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label59
        '
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label59.Location = New System.Drawing.Point(112, 32)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(149, 18)
        Me.Label59.TabIndex = 163
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label60
        '
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label60.Location = New System.Drawing.Point(112, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(149, 18)
        Me.Label60.TabIndex = 162
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.DimGray
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(8, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(98, 18)
        Me.Label61.TabIndex = 161
        Me.Label61.Text = "Geçmiş Puanları"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.DimGray
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(8, 32)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(98, 18)
        Me.Label62.TabIndex = 160
        Me.Label62.Text = "Şimdi Kazanılan"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.DimGray
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(8, 48)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(98, 18)
        Me.Label63.TabIndex = 159
        Me.Label63.Text = "Toplam Puan"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.DimGray
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(8, 64)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(98, 18)
        Me.Label64.TabIndex = 158
        Me.Label64.Text = "Puan TL Karşılığı"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button33
        '
        Me.Button33.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button33.Appearance.Options.UseForeColor = true
        Me.Button33.Location = New System.Drawing.Point(263, 16)
        Me.Button33.LookAndFeel.SkinName = "Lilian"
        Me.Button33.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(55, 68)
        Me.Button33.TabIndex = 23
        Me.Button33.Text = "Kapat"
        '
        'GRP_DOku
        '
        Me.GRP_DOku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton4)
        Me.GRP_DOku.Controls.Add(Me.SimpleButton3)
        Me.GRP_DOku.Controls.Add(Me.RadioButton4)
        Me.GRP_DOku.Controls.Add(Me.RadioButton5)
        Me.GRP_DOku.Controls.Add(Me.RadioButton6)
        Me.GRP_DOku.Location = New System.Drawing.Point(576, 28)
        Me.GRP_DOku.Name = "GRP_DOku"
        Me.GRP_DOku.Size = New System.Drawing.Size(134, 96)
        Me.GRP_DOku.TabIndex = 200
        Me.GRP_DOku.TabStop = false
        Me.GRP_DOku.Text = "Dosyadan Oku"
        Me.GRP_DOku.Visible = false
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = true
        Me.SimpleButton4.Appearance.Options.UseForeColor = true
        Me.SimpleButton4.Location = New System.Drawing.Point(70, 68)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = false
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(58, 25)
        Me.SimpleButton4.TabIndex = 193
        Me.SimpleButton4.Text = "Vazgeç"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = true
        Me.SimpleButton3.Appearance.Options.UseForeColor = true
        Me.SimpleButton3.Location = New System.Drawing.Point(6, 68)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = false
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(58, 25)
        Me.SimpleButton3.TabIndex = 192
        Me.SimpleButton3.Text = "Dosya Ara"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = true
        Me.RadioButton4.Location = New System.Drawing.Point(8, 43)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(56, 19)
        Me.RadioButton4.TabIndex = 179
        Me.RadioButton4.Text = "Virgül"
        Me.RadioButton4.UseVisualStyleBackColor = true
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = true
        Me.RadioButton5.Checked = true
        Me.RadioButton5.Location = New System.Drawing.Point(75, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(46, 19)
        Me.RadioButton5.TabIndex = 178
        Me.RadioButton5.TabStop = true
        Me.RadioButton5.Text = "Tab"
        Me.RadioButton5.UseVisualStyleBackColor = true
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = true
        Me.RadioButton6.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton6.TabIndex = 177
        Me.RadioButton6.Text = "Boşluk"
        Me.RadioButton6.UseVisualStyleBackColor = true
        '
        'Label96
        '
        Me.Label96.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label96.BackColor = System.Drawing.Color.DimGray
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(719, 110)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(77, 18)
        Me.Label96.TabIndex = 197
        Me.Label96.Text = "Tevkifat Tutarı"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label97.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label97.Location = New System.Drawing.Point(799, 110)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(107, 18)
        Me.Label97.TabIndex = 198
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label91.BackColor = System.Drawing.Color.DimGray
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(913, 91)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(77, 18)
        Me.Label91.TabIndex = 192
        Me.Label91.Text = "Döviz.Top."
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label92.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label92.Location = New System.Drawing.Point(991, 91)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(109, 18)
        Me.Label92.TabIndex = 191
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label93
        '
        Me.Label93.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label93.BackColor = System.Drawing.Color.DimGray
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(719, 65)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(77, 18)
        Me.Label93.TabIndex = 190
        Me.Label93.Text = "G.İskonto Top."
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label94
        '
        Me.Label94.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label94.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label94.Location = New System.Drawing.Point(799, 65)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(107, 18)
        Me.Label94.TabIndex = 189
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label75.BackColor = System.Drawing.Color.DimGray
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Location = New System.Drawing.Point(913, 65)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(77, 18)
        Me.Label75.TabIndex = 181
        Me.Label75.Text = "Ö.i.v. Toplam"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label76.Location = New System.Drawing.Point(991, 65)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(109, 18)
        Me.Label76.TabIndex = 182
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label73.BackColor = System.Drawing.Color.DimGray
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label73.ForeColor = System.Drawing.Color.White
        Me.Label73.Location = New System.Drawing.Point(719, 27)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(77, 18)
        Me.Label73.TabIndex = 179
        Me.Label73.Text = "Toplam"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label74.Location = New System.Drawing.Point(799, 27)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(107, 18)
        Me.Label74.TabIndex = 180
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(913, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(77, 18)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Genel Toplam"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label5.Location = New System.Drawing.Point(991, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 18)
        Me.Label5.TabIndex = 104
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DimGray
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(913, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 18)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "Kdv Toplamı"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.DimGray
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label52.ForeColor = System.Drawing.Color.White
        Me.Label52.Location = New System.Drawing.Point(913, 27)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(77, 18)
        Me.Label52.TabIndex = 160
        Me.Label52.Text = "ÖTV Toplamı"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label12.Location = New System.Drawing.Point(991, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 18)
        Me.Label12.TabIndex = 109
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label51.Location = New System.Drawing.Point(991, 27)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(109, 18)
        Me.Label51.TabIndex = 159
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(719, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 18)
        Me.Label18.TabIndex = 110
        Me.Label18.Text = "K.İskonto Top."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label17.Location = New System.Drawing.Point(799, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 18)
        Me.Label17.TabIndex = 111
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.DimGray
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(719, 91)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(77, 18)
        Me.Label33.TabIndex = 126
        Me.Label33.Text = "Ara Toplam"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label34.Location = New System.Drawing.Point(799, 91)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(107, 18)
        Me.Label34.TabIndex = 127
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button8
        '
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = true
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"),System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(449, 65)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(121, 59)
        Me.Button8.TabIndex = 23
        Me.Button8.TabStop = false
        Me.Button8.Tag = "0"
        Me.Button8.Text = "&Kapat"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(166, 58)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(67, 20)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Yazıcı"
        '
        'H_Islem
        '
        Me.H_Islem.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.H_Islem.Appearance.ForeColor = System.Drawing.Color.Black
        Me.H_Islem.Appearance.Options.UseFont = true
        Me.H_Islem.Appearance.Options.UseForeColor = true
        Me.H_Islem.Location = New System.Drawing.Point(451, 32)
        Me.H_Islem.LookAndFeel.SkinName = "Lilian"
        Me.H_Islem.LookAndFeel.UseDefaultLookAndFeel = false
        Me.H_Islem.Name = "H_Islem"
        Me.H_Islem.Size = New System.Drawing.Size(120, 25)
        Me.H_Islem.TabIndex = 21
        Me.H_Islem.TabStop = false
        Me.H_Islem.Text = "İşlemi Gerçekleştir."
        '
        'H_Combo
        '
        Me.H_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.H_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.H_Combo.Location = New System.Drawing.Point(238, 33)
        Me.H_Combo.Name = "H_Combo"
        Me.H_Combo.Size = New System.Drawing.Size(207, 21)
        Me.H_Combo.TabIndex = 20
        Me.H_Combo.TabStop = false
        '
        'H_Label
        '
        Me.H_Label.Location = New System.Drawing.Point(165, 33)
        Me.H_Label.Name = "H_Label"
        Me.H_Label.Size = New System.Drawing.Size(117, 20)
        Me.H_Label.TabIndex = 193
        Me.H_Label.Text = "Hızlı İşlem"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(6, 88)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(227, 44)
        Me.Label30.TabIndex = 106
        Me.Label30.Text = "Genel İskonto(KDV) [F5] = Tutar Dağıt  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)& "[F6] = Yüzde Dağıt "& Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)& "Genel İskonto [Shift + F5] = Tutar D"& _
            "ağıt"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button11
        '
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseForeColor = true
        Me.Button11.ImageOptions.Image = CType(resources.GetObject("Button11.ImageOptions.Image"),System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(6, 25)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(70, 59)
        Me.Button11.TabIndex = 22
        Me.Button11.TabStop = false
        Me.Button11.Text = "&Yeni"
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = true
        Me.BFis_Kaydet.Appearance.Options.UseTextOptions = true
        Me.BFis_Kaydet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.BFis_Kaydet.ImageOptions.Image = CType(resources.GetObject("BFis_Kaydet.ImageOptions.Image"),System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(82, 25)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = false
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(77, 59)
        Me.BFis_Kaydet.TabIndex = 18
        Me.BFis_Kaydet.TabStop = false
        Me.BFis_Kaydet.Text = "Onayla"
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox13.Location = New System.Drawing.Point(239, 60)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(113, 22)
        Me.ComboBox13.TabIndex = 162
        Me.ComboBox13.TabStop = false
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(239, 101)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(113, 21)
        Me.TextBox20.TabIndex = 105
        Me.TextBox20.TabStop = false
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button23
        '
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = true
        Me.Button23.Appearance.Options.UseForeColor = true
        Me.Button23.Location = New System.Drawing.Point(357, 87)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(86, 37)
        Me.Button23.TabIndex = 19
        Me.Button23.TabStop = false
        Me.Button23.Text = "&Yazdır"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label48)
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
        Me.Panel1.Size = New System.Drawing.Size(1102, 20)
        Me.Panel1.TabIndex = 80
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(614, 4)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(90, 16)
        Me.Label48.TabIndex = 137
        Me.Label48.Text = "[F8]  Miktar Bul"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(713, 4)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(116, 16)
        Me.Label88.TabIndex = 136
        Me.Label88.Text = "[Ins]  Kalem Ekle"
        '
        'Button32
        '
        Me.Button32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Button32.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Button32.Appearance.ForeColor = System.Drawing.Color.Red
        Me.Button32.Appearance.Options.UseFont = true
        Me.Button32.Appearance.Options.UseForeColor = true
        Me.Button32.Location = New System.Drawing.Point(1001, -2)
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = false
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(99, 24)
        Me.Button32.TabIndex = 135
        Me.Button32.Text = "Seri &Lot Çıkışı"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label50.ForeColor = System.Drawing.Color.White
        Me.Label50.Location = New System.Drawing.Point(498, 4)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(114, 16)
        Me.Label50.TabIndex = 134
        Me.Label50.Text = "[F7] Stok Miktarları"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(405, 4)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 16)
        Me.Label43.TabIndex = 133
        Me.Label43.Text = "[F6]  Brm.Fiy.Bul"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(270, 3)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(132, 16)
        Me.Label42.TabIndex = 131
        Me.Label42.Text = "[F4]  Birim / Döviz Çevir"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(185, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(79, 16)
        Me.Label41.TabIndex = 130
        Me.Label41.Text = "[F3]  Fiyat Bilgi"
        '
        'CheckBox1
        '
        Me.CheckBox1.Checked = true
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(102, 2)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(80, 18)
        Me.CheckBox1.TabIndex = 126
        Me.CheckBox1.Text = "Fat.Kal.Bir."
        '
        'sg1
        '
        Me.sg1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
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
        Me.ComboBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162,Byte))
        Me.ComboBox25.Location = New System.Drawing.Point(358, 60)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(85, 21)
        Me.ComboBox25.TabIndex = 199
        Me.ComboBox25.TabStop = false
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5, Me.MenuItem6, Me.MenuItem12, Me.MenuItem7, Me.MenuItem14, Me.MenuItem15, Me.MenuItem8, Me.MenuItem39, Me.MenuItem9, Me.MenuItem10, Me.MenuItem13, Me.MenuItem1, Me.MenuItem26, Me.MenuItem2, Me.MenuItem16, Me.MenuItem18, Me.MenuItem27, Me.MenuItem42, Me.MenuItem28, Me.MenuItem30, Me.MenuItem29, Me.MenuItem31, Me.MenuItem17, Me.MenuItem32, Me.MenuItem40, Me.MenuItem50})
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Text = "Stok Kart Bilgisi"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Detay Bilgi"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "İrsaliye Bağlantıları"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "Sipariş Bağlantıları"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "Taksitli Satış"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 5
        Me.MenuItem12.Text = "Stok Hareketleri"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "Ek Notlar"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 7
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem51, Me.MenuItem52, Me.MenuItem19})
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
        'MenuItem2
        '
        Me.MenuItem2.Index = 16
        Me.MenuItem2.Text = "Stok Kart  Fiyatlarını Güncelle"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 17
        Me.MenuItem16.Text = "Fiş İçerisinde Arama"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 18
        Me.MenuItem18.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 19
        Me.MenuItem27.Text = "Sorulan Ürünler"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 20
        Me.MenuItem42.Text = "Verilen Sipariş Oluştur"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 21
        Me.MenuItem28.Text = "Fiyatları % Arttır"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 22
        Me.MenuItem30.Text = "Fiyat % Artışını Geri Al"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 23
        Me.MenuItem29.Text = "Fiyatları % Eksilt"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 24
        Me.MenuItem31.Text = "Ajandaya Kaydet"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 25
        Me.MenuItem17.Text = "Belgeyi Yedekle"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 26
        Me.MenuItem32.Text = "Fatura Karlılık Durumu"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 27
        Me.MenuItem40.Text = "Stok Yeterlilik Durumu"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 28
        Me.MenuItem50.Text = "Araya Satır Ekle"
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
        Me.TabControl1.Size = New System.Drawing.Size(1116, 570)
        Me.TabControl1.TabIndex = 0
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem37, Me.MenuItem38, Me.MenuItem44})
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
        'MenuItem44
        '
        Me.MenuItem44.Index = 6
        Me.MenuItem44.Text = "Belgeleri Yedekle"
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
        'FATURA_SAT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1116, 570)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "FATURA_SAT"
        Me.ShowIcon = false
        Me.Text = "Satış Faturaları"
        Me.TabPage1.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.Panel4.ResumeLayout(false)
        Me.GroupBox8.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.TabPage2.ResumeLayout(false)
        Me.GroupBox1.ResumeLayout(false)
        Me.Panel7.ResumeLayout(false)
        Me.GBKDVT.ResumeLayout(false)
        Me.GBKDVT.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.Panel6.ResumeLayout(false)
        Me.Panel6.PerformLayout
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox9.ResumeLayout(false)
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        Me.GroupBox7.ResumeLayout(false)
        Me.GRP_DOku.ResumeLayout(false)
        Me.GRP_DOku.PerformLayout
        Me.Panel1.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
End Class
