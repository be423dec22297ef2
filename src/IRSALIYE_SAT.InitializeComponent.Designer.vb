Partial Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IRSALIYE_SAT))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button27 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tmetin1 = New eyaz.Tmetin()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CbMs1 = New eyaz.CbMs()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button45 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.D_Combo = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button22 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button24 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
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
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.GBKDVT = New System.Windows.Forms.GroupBox()
        Me.KDVT_YUV = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.KDVT_TUT = New System.Windows.Forms.TextBox()
        Me.KDVT_OR = New System.Windows.Forms.TextBox()
        Me.B_KDVT1 = New DevExpress.XtraEditors.SimpleButton()
        Me.LKDVT2 = New System.Windows.Forms.Label()
        Me.LKDVT1 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.Button25 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button26 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tsayi1 = New eyaz.TNsayi()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.ADRES_SEVK = New System.Windows.Forms.ComboBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.L_SATSAY = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.L_SAT = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.L_FLISTE = New System.Windows.Forms.Label()
        Me.B_FLST = New DevExpress.XtraEditors.SimpleButton()
        Me.L_FLBAS = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.sg1 = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Ldegis = New System.Windows.Forms.Label()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.Miktar_Yay = New System.Windows.Forms.MenuItem()
        Me.BrmFiyat_Yay = New System.Windows.Forms.MenuItem()
        Me.Kdv_Yay = New System.Windows.Forms.MenuItem()
        Me.Iskonto_Yay = New System.Windows.Forms.MenuItem()
        Me.Aciklama_Yay = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GBKDVT.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        'TabPage1
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.CausesValidation = False
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(990, 564)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(990, 564)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "İşlem Listesi"
        'Panel4
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Controls.Add(Me.DGV1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 161)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(984, 350)
        Me.Panel4.TabIndex = 160
        'GroupBox3
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TbTarih2)
        Me.GroupBox3.Controls.Add(Me.Label47)
        Me.GroupBox3.Controls.Add(Me.Button28)
        Me.GroupBox3.Controls.Add(Me.Button27)
        Me.GroupBox3.Controls.Add(Me.Tmetin1)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.TbTarih1)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Location = New System.Drawing.Point(316, 221)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(363, 122)
        Me.GroupBox3.TabIndex = 169
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fatura Bilgileri"
        Me.GroupBox3.Visible = False
        'TbTarih2
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(125, 50)
        Me.TbTarih2.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(120, 24)
        Me.TbTarih2.TabIndex = 169
        'Label47
        Me.Label47.Location = New System.Drawing.Point(7, 54)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(86, 20)
        Me.Label47.TabIndex = 168
        Me.Label47.Text = "Vade Tarihi"
        'Button28
        Me.Button28.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button28.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button28.Appearance.Options.UseFont = True
        Me.Button28.Appearance.Options.UseForeColor = True
        Me.Button28.ImageOptions.Image = CType(resources.GetObject("Button28.ImageOptions.Image"), System.Drawing.Image)
        Me.Button28.Location = New System.Drawing.Point(251, 69)
        Me.Button28.LookAndFeel.SkinName = "Lilian"
        Me.Button28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(101, 42)
        Me.Button28.TabIndex = 167
        Me.Button28.Tag = "0"
        Me.Button28.Text = "&Cıkış"
        'Button27
        Me.Button27.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button27.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button27.Appearance.Options.UseFont = True
        Me.Button27.Appearance.Options.UseForeColor = True
        Me.Button27.ImageOptions.Image = CType(resources.GetObject("Button27.ImageOptions.Image"), System.Drawing.Image)
        Me.Button27.Location = New System.Drawing.Point(251, 20)
        Me.Button27.LookAndFeel.SkinName = "Lilian"
        Me.Button27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(101, 42)
        Me.Button27.TabIndex = 166
        Me.Button27.Text = "Fatura Oluştur"
        'Tmetin1
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Location = New System.Drawing.Point(125, 80)
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.Size = New System.Drawing.Size(120, 24)
        Me.Tmetin1.TabIndex = 42
        'Label35
        Me.Label35.Location = New System.Drawing.Point(7, 84)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(117, 20)
        Me.Label35.TabIndex = 41
        Me.Label35.Text = "Fatura Belge Nosu"
        'TbTarih1
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(125, 20)
        Me.TbTarih1.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(120, 24)
        Me.TbTarih1.TabIndex = 40
        'Label26
        Me.Label26.Location = New System.Drawing.Point(7, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 20)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "Fatura Tarihi"
        'DGV1
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(984, 350)
        Me.DGV1.TabIndex = 170
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        'Panel3
        Me.Panel3.Controls.Add(Me.CbMs1)
        Me.Panel3.Controls.Add(Me.CbM_Sube)
        Me.Panel3.Controls.Add(Me.Label52)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Button45)
        Me.Panel3.Controls.Add(Me.Label87)
        Me.Panel3.Controls.Add(Me.Label86)
        Me.Panel3.Controls.Add(Me.ComboBox6)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.D_Combo)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.V_SQL)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.TextBox14)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(984, 144)
        Me.Panel3.TabIndex = 158
        'CbMs1
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(267, 3)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(488, 25)
        Me.CbMs1.TabIndex = 194
        'CbM_Sube
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(91, 110)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(808, 25)
        Me.CbM_Sube.TabIndex = 191
        'Label52
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label52.Location = New System.Drawing.Point(5, 111)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(86, 20)
        Me.Label52.TabIndex = 190
        Me.Label52.Text = "İşlem Şubesi"
        'Label36
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.Location = New System.Drawing.Point(568, 79)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 20)
        Me.Label36.TabIndex = 183
        Me.Label36.Text = "Fat/Fatsz."
        'Button45
        Me.Button45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button45.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button45.Appearance.Options.UseForeColor = True
        Me.Button45.Location = New System.Drawing.Point(530, 83)
        Me.Button45.LookAndFeel.SkinName = "Lilian"
        Me.Button45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(32, 24)
        Me.Button45.TabIndex = 182
        Me.Button45.Text = "..."
        'Label87
        Me.Label87.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label87.Location = New System.Drawing.Point(91, 84)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(439, 23)
        Me.Label87.TabIndex = 181
        'Label86
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label86.Location = New System.Drawing.Point(3, 87)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(84, 16)
        Me.Label86.TabIndex = 180
        Me.Label86.Text = "Sevk Adresi"
        'ComboBox6
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Location = New System.Drawing.Point(638, 83)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(261, 23)
        Me.ComboBox6.TabIndex = 158
        'Label25
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.Location = New System.Drawing.Point(568, 59)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 20)
        Me.Label25.TabIndex = 157
        Me.Label25.Text = "Onay/Onysz."
        'Button2
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(907, 6)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 129)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "&Bul"
        'Label2
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Baş.Tar."
        'TextBox2
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(91, 34)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(97, 22)
        Me.TextBox2.TabIndex = 2
        'D_Combo
        Me.D_Combo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.D_Combo.Location = New System.Drawing.Point(758, 31)
        Me.D_Combo.Name = "D_Combo"
        Me.D_Combo.Size = New System.Drawing.Size(141, 23)
        Me.D_Combo.TabIndex = 156
        'Label7
        Me.Label7.Location = New System.Drawing.Point(191, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        'Label15
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(761, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 20)
        Me.Label15.TabIndex = 155
        Me.Label15.Text = "Satış Deposu"
        'V_SQL
        Me.V_SQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_SQL.Location = New System.Drawing.Point(909, 60)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(56, 21)
        Me.V_SQL.TabIndex = 153
        Me.V_SQL.Visible = False
        'TextBox4
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(267, 33)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(295, 21)
        Me.TextBox4.TabIndex = 5
        'ComboBox3
        Me.ComboBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(638, 58)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(261, 23)
        Me.ComboBox3.TabIndex = 71
        'TextBox1
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(91, 9)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(97, 22)
        Me.TextBox1.TabIndex = 0
        'Label9
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(221, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(341, 23)
        Me.Label9.TabIndex = 61
        'Label3
        Me.Label3.Location = New System.Drawing.Point(3, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        'Button1
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(189, 58)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(31, 24)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "..."
        'TextBox14
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Location = New System.Drawing.Point(91, 59)
        Me.TextBox14.MaxLength = 30
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(97, 21)
        Me.TextBox14.TabIndex = 3
        'Label1
        Me.Label1.Location = New System.Drawing.Point(191, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Belge Türü"
        'Label6
        Me.Label6.Location = New System.Drawing.Point(3, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Cari Hesap"
        'Label8
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(568, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Belge No"
        'TextBox11
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(638, 33)
        Me.TextBox11.MaxLength = 50
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(117, 21)
        Me.TextBox11.TabIndex = 6
        'Panel2
        Me.Panel2.Controls.Add(Me.Button22)
        Me.Panel2.Controls.Add(Me.Button24)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button15)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 511)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(984, 50)
        Me.Panel2.TabIndex = 157
        'Button22
        Me.Button22.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button22.Appearance.Options.UseFont = True
        Me.Button22.Appearance.Options.UseForeColor = True
        Me.Button22.Appearance.Options.UseTextOptions = True
        Me.Button22.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button22.ImageOptions.Image = CType(resources.GetObject("Button22.ImageOptions.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(691, 4)
        Me.Button22.LookAndFeel.SkinName = "Lilian"
        Me.Button22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(67, 42)
        Me.Button22.TabIndex = 165
        Me.Button22.Text = "Faturala"
        'Button24
        Me.Button24.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button24.Appearance.Options.UseFont = True
        Me.Button24.Appearance.Options.UseForeColor = True
        Me.Button24.ImageOptions.Image = CType(resources.GetObject("Button24.ImageOptions.Image"), System.Drawing.Image)
        Me.Button24.Location = New System.Drawing.Point(624, 4)
        Me.Button24.LookAndFeel.SkinName = "Lilian"
        Me.Button24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(66, 42)
        Me.Button24.TabIndex = 164
        Me.Button24.Text = "Kopyala"
        'Button6
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(761, 4)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(54, 42)
        Me.Button6.TabIndex = 12
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        'Label32
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(817, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(162, 22)
        Me.Label32.TabIndex = 78
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label31
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(817, 2)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(162, 22)
        Me.Label31.TabIndex = 79
        Me.Label31.Text = "Toplam Tutar"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.Location = New System.Drawing.Point(4, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 38)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Eklenecek Belge Türü"
        'Button5
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(555, 4)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 42)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Sil"
        'Button3
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(264, 4)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(61, 42)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Ekle"
        'Button15
        Me.Button15.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button15.Appearance.Options.UseFont = True
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.ImageOptions.Image = CType(resources.GetObject("Button15.ImageOptions.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(450, 4)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(61, 42)
        Me.Button15.TabIndex = 154
        Me.Button15.Text = "&Rapor"
        'Button4
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.ImageOptions.Image = CType(resources.GetObject("Button4.ImageOptions.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(326, 4)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(61, 42)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Düzelt"
        'ComboBox2
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(78, 20)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(182, 23)
        Me.ComboBox2.TabIndex = 8
        'Button9
        Me.Button9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.ImageOptions.Image = CType(resources.GetObject("Button9.ImageOptions.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(388, 4)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(61, 42)
        Me.Button9.TabIndex = 70
        Me.Button9.Text = "&İncele"
        'TabPage2
        Me.TabPage2.AllowDrop = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.CausesValidation = False
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(990, 564)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        'GroupBox1
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(990, 564)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = False
        'Panel7
        Me.Panel7.Controls.Add(Me.BIRIMLER)
        Me.Panel7.Controls.Add(Me.XGrid1)
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.GroupBox8)
        Me.Panel7.Controls.Add(Me.GBKDVT)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 172)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(984, 265)
        Me.Panel7.TabIndex = 180
        'BIRIMLER
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIRIMLER.FormattingEnabled = True
        Me.BIRIMLER.Location = New System.Drawing.Point(18, 78)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(175, 23)
        Me.BIRIMLER.TabIndex = 179
        Me.BIRIMLER.Visible = False
        'XGrid1
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 21)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(984, 244)
        Me.XGrid1.TabIndex = 19
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        'Label45
        Me.Label45.BackColor = System.Drawing.Color.DimGray
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(0, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(984, 21)
        Me.Label45.TabIndex = 177
        Me.Label45.Text = "."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'GroupBox8
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.GroupBox8.Controls.Add(Me.Label50)
        Me.GroupBox8.Controls.Add(Me.TextBox27)
        Me.GroupBox8.Controls.Add(Me.Label80)
        Me.GroupBox8.Location = New System.Drawing.Point(199, 37)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(315, 44)
        Me.GroupBox8.TabIndex = 194
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "İrsaliye Cari Bilgileri"
        Me.GroupBox8.Visible = False
        'Button42
        Me.Button42.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button42.Appearance.Options.UseForeColor = True
        Me.Button42.Location = New System.Drawing.Point(183, 134)
        Me.Button42.LookAndFeel.SkinName = "Lilian"
        Me.Button42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(96, 26)
        Me.Button42.TabIndex = 142
        Me.Button42.Text = "İrsaliyeden  Al"
        'Button41
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseForeColor = True
        Me.Button41.Location = New System.Drawing.Point(82, 134)
        Me.Button41.LookAndFeel.SkinName = "Lilian"
        Me.Button41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(96, 26)
        Me.Button41.TabIndex = 141
        Me.Button41.Text = "Temizle"
        'Button40
        Me.Button40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button40.Appearance.Options.UseForeColor = True
        Me.Button40.Location = New System.Drawing.Point(397, 18)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(30, 24)
        Me.Button40.TabIndex = 140
        Me.Button40.Text = "..."
        'SimpleButton8
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Location = New System.Drawing.Point(309, 134)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(118, 26)
        Me.SimpleButton8.TabIndex = 139
        Me.SimpleButton8.Text = "&Kapat"
        'TextBox23
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Location = New System.Drawing.Point(82, 111)
        Me.TextBox23.MaxLength = 50
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(344, 21)
        Me.TextBox23.TabIndex = 138
        'Label76
        Me.Label76.Location = New System.Drawing.Point(14, 113)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(63, 20)
        Me.Label76.TabIndex = 137
        Me.Label76.Text = "V.Dairesi"
        'TextBox24
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Location = New System.Drawing.Point(82, 88)
        Me.TextBox24.MaxLength = 50
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(344, 21)
        Me.TextBox24.TabIndex = 136
        'Label77
        Me.Label77.Location = New System.Drawing.Point(14, 90)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(63, 20)
        Me.Label77.TabIndex = 135
        Me.Label77.Text = "V.Nosu"
        'TextBox25
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Location = New System.Drawing.Point(82, 66)
        Me.TextBox25.MaxLength = 100
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(344, 21)
        Me.TextBox25.TabIndex = 134
        'Label78
        Me.Label78.Location = New System.Drawing.Point(14, 67)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(63, 20)
        Me.Label78.TabIndex = 133
        Me.Label78.Text = "Adres(2)"
        'TextBox26
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Location = New System.Drawing.Point(82, 43)
        Me.TextBox26.MaxLength = 100
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(344, 21)
        Me.TextBox26.TabIndex = 132
        'Label50
        Me.Label50.Location = New System.Drawing.Point(14, 45)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(63, 20)
        Me.Label50.TabIndex = 131
        Me.Label50.Text = "Adres(1)"
        'TextBox27
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Location = New System.Drawing.Point(82, 20)
        Me.TextBox27.MaxLength = 100
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(315, 21)
        Me.TextBox27.TabIndex = 130
        'Label80
        Me.Label80.Location = New System.Drawing.Point(14, 23)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(63, 20)
        Me.Label80.TabIndex = 129
        Me.Label80.Text = "Cari Adı"
        'GBKDVT
        Me.GBKDVT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBKDVT.Controls.Add(Me.KDVT_YUV)
        Me.GBKDVT.Controls.Add(Me.Label72)
        Me.GBKDVT.Controls.Add(Me.KDVT_TUT)
        Me.GBKDVT.Controls.Add(Me.KDVT_OR)
        Me.GBKDVT.Controls.Add(Me.B_KDVT1)
        Me.GBKDVT.Controls.Add(Me.LKDVT2)
        Me.GBKDVT.Controls.Add(Me.LKDVT1)
        Me.GBKDVT.Location = New System.Drawing.Point(731, 163)
        Me.GBKDVT.Name = "GBKDVT"
        Me.GBKDVT.Size = New System.Drawing.Size(114, 52)
        Me.GBKDVT.TabIndex = 155
        Me.GBKDVT.TabStop = False
        Me.GBKDVT.Text = "KDV Tevkifatı"
        Me.GBKDVT.Visible = False
        'KDVT_YUV
        Me.KDVT_YUV.Location = New System.Drawing.Point(184, 72)
        Me.KDVT_YUV.Name = "KDVT_YUV"
        Me.KDVT_YUV.Size = New System.Drawing.Size(90, 21)
        Me.KDVT_YUV.TabIndex = 32
        'Label72
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label72.Location = New System.Drawing.Point(80, 80)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(96, 16)
        Me.Label72.TabIndex = 31
        Me.Label72.Text = "KDV Yuvarlama"
        'KDVT_TUT
        Me.KDVT_TUT.Location = New System.Drawing.Point(154, 48)
        Me.KDVT_TUT.Name = "KDVT_TUT"
        Me.KDVT_TUT.ReadOnly = True
        Me.KDVT_TUT.Size = New System.Drawing.Size(122, 21)
        Me.KDVT_TUT.TabIndex = 26
        Me.KDVT_TUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'KDVT_OR
        Me.KDVT_OR.Location = New System.Drawing.Point(154, 26)
        Me.KDVT_OR.Name = "KDVT_OR"
        Me.KDVT_OR.Size = New System.Drawing.Size(122, 21)
        Me.KDVT_OR.TabIndex = 25
        'B_KDVT1
        Me.B_KDVT1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KDVT1.Appearance.Options.UseForeColor = True
        Me.B_KDVT1.Location = New System.Drawing.Point(10, 76)
        Me.B_KDVT1.LookAndFeel.SkinName = "Lilian"
        Me.B_KDVT1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KDVT1.Name = "B_KDVT1"
        Me.B_KDVT1.Size = New System.Drawing.Size(62, 22)
        Me.B_KDVT1.TabIndex = 23
        Me.B_KDVT1.Text = "Kapat"
        'LKDVT2
        Me.LKDVT2.Location = New System.Drawing.Point(10, 52)
        Me.LKDVT2.Name = "LKDVT2"
        Me.LKDVT2.Size = New System.Drawing.Size(140, 18)
        Me.LKDVT2.TabIndex = 1
        Me.LKDVT2.Text = "KDV Tevkifat Tutarı"
        'LKDVT1
        Me.LKDVT1.Location = New System.Drawing.Point(10, 28)
        Me.LKDVT1.Name = "LKDVT1"
        Me.LKDVT1.Size = New System.Drawing.Size(140, 18)
        Me.LKDVT1.TabIndex = 0
        Me.LKDVT1.Text = "KDV Tevkifat Oranı (%)"
        'Panel6
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Controls.Add(Me.SimpleButton2)
        Me.Panel6.Controls.Add(Me.Tsayi1)
        Me.Panel6.Controls.Add(Me.Label38)
        Me.Panel6.Controls.Add(Me.ComboBox7)
        Me.Panel6.Controls.Add(Me.Label39)
        Me.Panel6.Controls.Add(Me.Button21)
        Me.Panel6.Controls.Add(Me.ADRES_SEVK)
        Me.Panel6.Controls.Add(Me.Label79)
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.FTUR)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Controls.Add(Me.ComboBox14)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.Label54)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.CheckBox2)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.L_SATSAY)
        Me.Panel6.Controls.Add(Me.TextBox9)
        Me.Panel6.Controls.Add(Me.L_SAT)
        Me.Panel6.Controls.Add(Me.KKON)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.K_ID)
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.TextBox6)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.TextBox3)
        Me.Panel6.Controls.Add(Me.TextBox12)
        Me.Panel6.Controls.Add(Me.Label23)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.Button14)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.Label29)
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.TextBox19)
        Me.Panel6.Controls.Add(Me.L_FLISTE)
        Me.Panel6.Controls.Add(Me.B_FLST)
        Me.Panel6.Controls.Add(Me.L_FLBAS)
        Me.Panel6.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel6.Controls.Add(Me.Label53)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(984, 155)
        Me.Panel6.TabIndex = 178
        'GroupBox4
        Me.GroupBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox4.Controls.Add(Me.Button19)
        Me.GroupBox4.Controls.Add(Me.DGV2)
        Me.GroupBox4.Controls.Add(Me.Button25)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.Button26)
        Me.GroupBox4.Location = New System.Drawing.Point(241, -4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(365, 135)
        Me.GroupBox4.TabIndex = 173
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Siparişler"
        Me.GroupBox4.Visible = False
        'Button19
        Me.Button19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button19.Appearance.Options.UseForeColor = True
        Me.Button19.ImageOptions.Image = CType(resources.GetObject("Button19.ImageOptions.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(278, 42)
        Me.Button19.LookAndFeel.SkinName = "Lilian"
        Me.Button19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(81, 42)
        Me.Button19.TabIndex = 174
        Me.Button19.Text = "&Tablo"
        'DGV2
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV2.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGV2.Location = New System.Drawing.Point(6, 17)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(165, 131)
        Me.DGV2.TabIndex = 169
        'Button25
        Me.Button25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button25.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button25.Appearance.Options.UseFont = True
        Me.Button25.Appearance.Options.UseForeColor = True
        Me.Button25.Location = New System.Drawing.Point(179, 115)
        Me.Button25.LookAndFeel.SkinName = "Lilian"
        Me.Button25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(81, 33)
        Me.Button25.TabIndex = 143
        Me.Button25.Text = "Aktar"
        'ComboBox5
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(179, 17)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(182, 21)
        Me.ComboBox5.TabIndex = 142
        'RadioButton3
        Me.RadioButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(179, 90)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(58, 18)
        Me.RadioButton3.TabIndex = 140
        Me.RadioButton3.Text = "Tümü"
        'RadioButton2
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(179, 66)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(72, 18)
        Me.RadioButton2.TabIndex = 139
        Me.RadioButton2.Text = "Kapanan"
        'RadioButton1
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(179, 42)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(70, 18)
        Me.RadioButton1.TabIndex = 138
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Bekleyen"
        'Button26
        Me.Button26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button26.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button26.Appearance.Options.UseFont = True
        Me.Button26.Appearance.Options.UseForeColor = True
        Me.Button26.Location = New System.Drawing.Point(278, 115)
        Me.Button26.LookAndFeel.SkinName = "Lilian"
        Me.Button26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(81, 33)
        Me.Button26.TabIndex = 137
        Me.Button26.Text = "Gizle"
        'SimpleButton2
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(886, 117)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(94, 32)
        Me.SimpleButton2.TabIndex = 18
        Me.SimpleButton2.Text = "İrsaliye Cari"
        'Tsayi1
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi1.Location = New System.Drawing.Point(468, 126)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(63, 20)
        Me.Tsayi1.TabIndex = 15
        'Label38
        Me.Label38.Location = New System.Drawing.Point(389, 128)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(73, 20)
        Me.Label38.TabIndex = 183
        Me.Label38.Text = "Döviz Kuru"
        'ComboBox7
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox7.Location = New System.Drawing.Point(317, 125)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(69, 21)
        Me.ComboBox7.TabIndex = 14
        'Label39
        Me.Label39.Location = New System.Drawing.Point(238, 127)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(78, 20)
        Me.Label39.TabIndex = 181
        Me.Label39.Text = "Döviz Türü"
        'Button21
        Me.Button21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button21.Appearance.Options.UseForeColor = True
        Me.Button21.Location = New System.Drawing.Point(501, 99)
        Me.Button21.LookAndFeel.SkinName = "Lilian"
        Me.Button21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(30, 24)
        Me.Button21.TabIndex = 11
        Me.Button21.Text = "..."
        'ADRES_SEVK
        Me.ADRES_SEVK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ADRES_SEVK.Location = New System.Drawing.Point(317, 99)
        Me.ADRES_SEVK.Name = "ADRES_SEVK"
        Me.ADRES_SEVK.Size = New System.Drawing.Size(183, 23)
        Me.ADRES_SEVK.TabIndex = 10
        'Label79
        Me.Label79.Location = New System.Drawing.Point(240, 99)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(74, 20)
        Me.Label79.TabIndex = 179
        Me.Label79.Text = "Sevk Adresi"
        'PictureBox1
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(842, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 26)
        Me.PictureBox1.TabIndex = 128
        Me.PictureBox1.TabStop = False
        'LinkLabel1
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(892, 1)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(74, 16)
        Me.LinkLabel1.TabIndex = 127
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        'FTUR
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(5, 0)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(310, 18)
        Me.FTUR.TabIndex = 82
        Me.FTUR.Text = "< İrsaliye Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Label11
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(790, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        'TextBox5
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(880, 25)
        Me.TextBox5.MaxLength = 10
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(94, 22)
        Me.TextBox5.TabIndex = 6
        'ComboBox14
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ComboBox14.Location = New System.Drawing.Point(94, 99)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(143, 21)
        Me.ComboBox14.TabIndex = 9
        'Label14
        Me.Label14.Location = New System.Drawing.Point(4, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        'Label54
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label54.Location = New System.Drawing.Point(4, 102)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 20)
        Me.Label54.TabIndex = 174
        Me.Label54.Text = "Satış Personeli"
        'TextBox7
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(94, 25)
        Me.TextBox7.MaxLength = 50
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(111, 21)
        Me.TextBox7.TabIndex = 999
        'TextBox8
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(317, 26)
        Me.TextBox8.MaxLength = 50
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(402, 21)
        Me.TextBox8.TabIndex = 5
        'CheckBox2
        Me.CheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(241, 28)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(74, 20)
        Me.CheckBox2.TabIndex = 168
        Me.CheckBox2.Text = "Belge No"
        'Label16
        Me.Label16.Location = New System.Drawing.Point(3, 127)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        'L_SATSAY
        Me.L_SATSAY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SATSAY.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SATSAY.Location = New System.Drawing.Point(822, 95)
        Me.L_SATSAY.Name = "L_SATSAY"
        Me.L_SATSAY.Size = New System.Drawing.Size(50, 20)
        Me.L_SATSAY.TabIndex = 161
        Me.L_SATSAY.Text = "0"
        Me.L_SATSAY.TextAlign = System.Drawing.ContentAlignment.TopRight
        'TextBox9
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(94, 126)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(143, 21)
        Me.TextBox9.TabIndex = 13
        'L_SAT
        Me.L_SAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_SAT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_SAT.Location = New System.Drawing.Point(790, 95)
        Me.L_SAT.Name = "L_SAT"
        Me.L_SAT.Size = New System.Drawing.Size(34, 20)
        Me.L_SAT.TabIndex = 160
        Me.L_SAT.Text = "Satır :"
        'KKON
        Me.KKON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(317, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(657, 18)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Button10
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Location = New System.Drawing.Point(207, 25)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 22)
        Me.Button10.TabIndex = 1000
        Me.Button10.Text = "F5"
        'K_ID
        Me.K_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(720, 26)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(62, 22)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Button12
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Location = New System.Drawing.Point(207, 72)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 22)
        Me.Button12.TabIndex = 4
        Me.Button12.Text = "..."
        'TextBox6
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(880, 73)
        Me.TextBox6.MaxLength = 50
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(94, 22)
        Me.TextBox6.TabIndex = 8
        'Label19
        Me.Label19.Location = New System.Drawing.Point(5, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 20)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "Depo Kodu"
        'TextBox3
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(880, 49)
        Me.TextBox3.MaxLength = 10
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(94, 22)
        Me.TextBox3.TabIndex = 7
        'TextBox12
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(94, 73)
        Me.TextBox12.MaxLength = 30
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(111, 21)
        Me.TextBox12.TabIndex = 3
        'Label23
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(790, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 20)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "Sipariş Nosu"
        'Label20
        Me.Label20.Location = New System.Drawing.Point(241, 75)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 20)
        Me.Label20.TabIndex = 73
        Me.Label20.Text = "Depo Adı"
        'Label22
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(790, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 20)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "Fatura Nosu"
        'Label21
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(317, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(466, 22)
        Me.Label21.TabIndex = 74
        'Button7
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.ImageOptions.Image = CType(resources.GetObject("Button7.ImageOptions.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(787, 117)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(94, 32)
        Me.Button7.TabIndex = 17
        Me.Button7.Text = "&Kaydet"
        'Button14
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Location = New System.Drawing.Point(207, 48)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 22)
        Me.Button14.TabIndex = 2
        Me.Button14.Text = "..."
        'Label27
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Location = New System.Drawing.Point(317, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(466, 22)
        Me.Label27.TabIndex = 95
        'Label29
        Me.Label29.Location = New System.Drawing.Point(5, 51)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 93
        Me.Label29.Text = "Cari Kodu"
        'Label28
        Me.Label28.Location = New System.Drawing.Point(241, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(74, 20)
        Me.Label28.TabIndex = 94
        Me.Label28.Text = "Cari Adı"
        'TextBox19
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Location = New System.Drawing.Point(94, 49)
        Me.TextBox19.MaxLength = 30
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(111, 21)
        Me.TextBox19.TabIndex = 1
        'L_FLISTE
        Me.L_FLISTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_FLISTE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_FLISTE.Location = New System.Drawing.Point(612, 100)
        Me.L_FLISTE.Name = "L_FLISTE"
        Me.L_FLISTE.Size = New System.Drawing.Size(139, 22)
        Me.L_FLISTE.TabIndex = 201
        'B_FLST
        Me.B_FLST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_FLST.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_FLST.Appearance.Options.UseForeColor = True
        Me.B_FLST.Location = New System.Drawing.Point(752, 99)
        Me.B_FLST.LookAndFeel.SkinName = "Lilian"
        Me.B_FLST.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_FLST.Name = "B_FLST"
        Me.B_FLST.Size = New System.Drawing.Size(30, 24)
        Me.B_FLST.TabIndex = 12
        Me.B_FLST.Text = "..."
        'L_FLBAS
        Me.L_FLBAS.Location = New System.Drawing.Point(535, 102)
        Me.L_FLBAS.Name = "L_FLBAS"
        Me.L_FLBAS.Size = New System.Drawing.Size(75, 20)
        Me.L_FLBAS.TabIndex = 199
        Me.L_FLBAS.Text = "Fiyat Listesi"
        'CB_IS_SUBE
        Me.CB_IS_SUBE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(612, 125)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(171, 23)
        Me.CB_IS_SUBE.TabIndex = 16
        'Label53
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label53.Location = New System.Drawing.Point(534, 129)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(73, 20)
        Me.Label53.TabIndex = 190
        Me.Label53.Text = "İşlem Şubesi"
        'Panel5
        Me.Panel5.Controls.Add(Me.SimpleButton1)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.Label41)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button13)
        Me.Panel5.Controls.Add(Me.Button18)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.Button20)
        Me.Panel5.Controls.Add(Me.TextBox20)
        Me.Panel5.Controls.Add(Me.ComboBox4)
        Me.Panel5.Controls.Add(Me.Button17)
        Me.Panel5.Controls.Add(Me.Ldegis)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.Button16)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 437)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(984, 124)
        Me.Panel5.TabIndex = 177
        'SimpleButton1
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton1.Location = New System.Drawing.Point(459, 21)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(65, 98)
        Me.SimpleButton1.TabIndex = 24
        Me.SimpleButton1.Text = "Kare Barkod Aktar"
        'Label44
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.BackColor = System.Drawing.Color.DimGray
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(599, 23)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(78, 18)
        Me.Label44.TabIndex = 187
        Me.Label44.Text = "Toplam"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label46
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label46.Location = New System.Drawing.Point(679, 23)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(107, 18)
        Me.Label46.TabIndex = 188
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label42
        Me.Label42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.DimGray
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.White
        Me.Label42.Location = New System.Drawing.Point(793, 74)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(78, 18)
        Me.Label42.TabIndex = 179
        Me.Label42.Text = "Döviz.Top."
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label43
        Me.Label43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label43.Location = New System.Drawing.Point(873, 74)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(107, 18)
        Me.Label43.TabIndex = 178
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label40
        Me.Label40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.BackColor = System.Drawing.Color.DimGray
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(599, 61)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(78, 18)
        Me.Label40.TabIndex = 177
        Me.Label40.Text = "G.İskonto Top."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label41
        Me.Label41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.Location = New System.Drawing.Point(679, 61)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(107, 18)
        Me.Label41.TabIndex = 176
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Button8
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.ImageOptions.Image = CType(resources.GetObject("Button8.ImageOptions.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(530, 23)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(66, 96)
        Me.Button8.TabIndex = 29
        Me.Button8.Text = "&Kapat"
        'Label24
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label24.Location = New System.Drawing.Point(679, 80)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(107, 18)
        Me.Label24.TabIndex = 167
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label4
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(793, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 18)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Genel Toplam"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label34
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BackColor = System.Drawing.Color.DimGray
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(599, 80)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(78, 18)
        Me.Label34.TabIndex = 166
        Me.Label34.Text = "Ara Toplam"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label5
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(873, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 18)
        Me.Label5.TabIndex = 104
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label51
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label51.Location = New System.Drawing.Point(873, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(107, 18)
        Me.Label51.TabIndex = 165
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label49
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.DimGray
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.White
        Me.Label49.Location = New System.Drawing.Point(793, 23)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(78, 18)
        Me.Label49.TabIndex = 164
        Me.Label49.Text = "ÖTV Toplamı"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label13
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DimGray
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(793, 42)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 18)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "Kdv Toplamı"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label12
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(873, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 18)
        Me.Label12.TabIndex = 109
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label18
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.DimGray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(599, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 18)
        Me.Label18.TabIndex = 110
        Me.Label18.Text = "K.İskonto Top."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label17
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.Location = New System.Drawing.Point(679, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 18)
        Me.Label17.TabIndex = 111
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Panel1
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label88)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.sg1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(984, 20)
        Me.Panel1.TabIndex = 80
        'Label88
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(619, 2)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(109, 16)
        Me.Label88.TabIndex = 138
        Me.Label88.Text = "[Ins]  Kalem Ekle"
        'Button32
        Me.Button32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button32.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button32.Appearance.ForeColor = System.Drawing.Color.Red
        Me.Button32.Appearance.Options.UseFont = True
        Me.Button32.Appearance.Options.UseForeColor = True
        Me.Button32.Location = New System.Drawing.Point(866, -2)
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(116, 24)
        Me.Button32.TabIndex = 136
        Me.Button32.Text = "Seri &Lot Çıkışı"
        'Label48
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(496, 2)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(116, 16)
        Me.Label48.TabIndex = 134
        Me.Label48.Text = "[F7]  Stok Miktarları"
        'Label37
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(374, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(116, 16)
        Me.Label37.TabIndex = 133
        Me.Label37.Text = "[F6]  Birim Fiyat Bul"
        'Label33
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(268, 2)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 16)
        Me.Label33.TabIndex = 129
        Me.Label33.Text = "[F3]  Fiyat Bilgisi"
        'CheckBox1
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(160, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(104, 18)
        Me.CheckBox1.TabIndex = 128
        Me.CheckBox1.Text = "İrs.Kal.Bir."
        'sg1
        Me.sg1.ForeColor = System.Drawing.Color.White
        Me.sg1.Location = New System.Drawing.Point(2, 2)
        Me.sg1.Name = "sg1"
        Me.sg1.Size = New System.Drawing.Size(94, 18)
        Me.sg1.TabIndex = 125
        Me.sg1.Text = "Sürekli giriş"
        'Label30
        Me.Label30.BackColor = System.Drawing.Color.SkyBlue
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(6, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(145, 27)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "Genel İskonto [F5] = Tutar Dağıt  / [F6] = Yüzde Dağıt"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Button11
        Me.Button11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseFont = True
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.ImageOptions.Image = CType(resources.GetObject("Button11.ImageOptions.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(5, 74)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(70, 45)
        Me.Button11.TabIndex = 27
        Me.Button11.Text = "&Yeni"
        'Button13
        Me.Button13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.Appearance.Options.UseTextOptions = True
        Me.Button13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button13.ImageOptions.Image = CType(resources.GetObject("Button13.ImageOptions.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(154, 23)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(98, 44)
        Me.Button13.TabIndex = 28
        Me.Button13.Text = "&Seçilen Satırları  Sil"
        'Button18
        Me.Button18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button18.Appearance.Options.UseFont = True
        Me.Button18.Appearance.Options.UseForeColor = True
        Me.Button18.Appearance.Options.UseTextOptions = True
        Me.Button18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button18.Location = New System.Drawing.Point(255, 71)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(98, 48)
        Me.Button18.TabIndex = 22
        Me.Button18.Text = "Sipariş Göster Aktar"
        'BFis_Kaydet
        Me.BFis_Kaydet.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseFont = True
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.Appearance.Options.UseTextOptions = True
        Me.BFis_Kaydet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.BFis_Kaydet.ImageOptions.Image = CType(resources.GetObject("BFis_Kaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(81, 74)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(69, 45)
        Me.BFis_Kaydet.TabIndex = 20
        Me.BFis_Kaydet.Text = "&Onayla"
        'Button20
        Me.Button20.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button20.Appearance.Options.UseFont = True
        Me.Button20.Appearance.Options.UseForeColor = True
        Me.Button20.ImageOptions.Image = CType(resources.GetObject("Button20.ImageOptions.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(357, 71)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(98, 48)
        Me.Button20.TabIndex = 23
        Me.Button20.Text = "Ek Notlar"
        'TextBox20
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Location = New System.Drawing.Point(6, 51)
        Me.TextBox20.MaxLength = 20
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(144, 21)
        Me.TextBox20.TabIndex = 105
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'ComboBox4
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(155, 72)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(96, 23)
        Me.ComboBox4.TabIndex = 25
        'Button17
        Me.Button17.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button17.Appearance.Options.UseFont = True
        Me.Button17.Appearance.Options.UseForeColor = True
        Me.Button17.Location = New System.Drawing.Point(357, 23)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(97, 44)
        Me.Button17.TabIndex = 162
        Me.Button17.Text = "Detay Bilgileri"
        'Ldegis
        Me.Ldegis.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Ldegis.ForeColor = System.Drawing.Color.Red
        Me.Ldegis.Location = New System.Drawing.Point(136, 23)
        Me.Ldegis.Name = "Ldegis"
        Me.Ldegis.Size = New System.Drawing.Size(18, 20)
        Me.Ldegis.TabIndex = 112
        Me.Ldegis.Text = "0"
        Me.Ldegis.Visible = False
        'Button23
        Me.Button23.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = True
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.ImageOptions.Image = CType(resources.GetObject("Button23.ImageOptions.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(154, 95)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(98, 24)
        Me.Button23.TabIndex = 26
        Me.Button23.Text = "&Yazdır"
        'Button16
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Appearance.Options.UseTextOptions = True
        Me.Button16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button16.Location = New System.Drawing.Point(256, 23)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(97, 44)
        Me.Button16.TabIndex = 21
        Me.Button16.Text = "Kdv Tevkifatı Uygula"
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(0, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(998, 590)
        Me.TabControl1.TabIndex = 0
        'ContextMenu1
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem5, Me.MenuItem7, Me.MenuItem15, Me.MenuItem21, Me.MenuItem3, Me.MenuItem12, Me.MenuItem11, Me.MenuItem9, Me.MenuItem10, Me.MenuItem13, Me.MenuItem1, Me.MenuItem6, Me.MenuItem4, Me.MenuItem2, Me.MenuItem14, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem22})
        'MenuItem8
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "Stok Hareketleri"
        'MenuItem5
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Siparişleri Göster"
        'MenuItem7
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "Ek Notlar"
        'MenuItem15
        Me.MenuItem15.Index = 3
        Me.MenuItem15.Text = "KDV Tevkifatı Uygula"
        'MenuItem21
        Me.MenuItem21.Index = 4
        Me.MenuItem21.Text = "KDV Oran Matrah Bilgisi"
        'MenuItem3
        Me.MenuItem3.Index = 5
        Me.MenuItem3.Text = "Detay Bilgiler"
        'MenuItem12
        Me.MenuItem12.Index = 6
        Me.MenuItem12.Text = "-"
        'MenuItem11
        Me.MenuItem11.Index = 7
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Miktar_Yay, Me.BrmFiyat_Yay, Me.Kdv_Yay, Me.Iskonto_Yay, Me.Aciklama_Yay})
        Me.MenuItem11.Text = "Değeri Yay"
        'Miktar_Yay
        Me.Miktar_Yay.Index = 0
        Me.Miktar_Yay.Tag = "1"
        Me.Miktar_Yay.Text = "Miktar"
        'BrmFiyat_Yay
        Me.BrmFiyat_Yay.Index = 1
        Me.BrmFiyat_Yay.Tag = "2"
        Me.BrmFiyat_Yay.Text = "Birim Fiyat"
        'Kdv_Yay
        Me.Kdv_Yay.Index = 2
        Me.Kdv_Yay.Tag = "3"
        Me.Kdv_Yay.Text = "Kdv"
        'Iskonto_Yay
        Me.Iskonto_Yay.Index = 3
        Me.Iskonto_Yay.Tag = "4"
        Me.Iskonto_Yay.Text = "İskonto"
        'Aciklama_Yay
        Me.Aciklama_Yay.Index = 4
        Me.Aciklama_Yay.Tag = "5"
        Me.Aciklama_Yay.Text = "Satir Açıklaması"
        'MenuItem9
        Me.MenuItem9.Index = 8
        Me.MenuItem9.Text = "Tüm Satırları Seç"
        'MenuItem10
        Me.MenuItem10.Index = 9
        Me.MenuItem10.Text = "Tüm Satırları Bırak"
        'MenuItem13
        Me.MenuItem13.Index = 10
        Me.MenuItem13.Text = "-"
        'MenuItem1
        Me.MenuItem1.Index = 11
        Me.MenuItem1.Text = "Seçilenleri Sil"
        'MenuItem6
        Me.MenuItem6.Index = 12
        Me.MenuItem6.Text = "Seçilenlere Personel Ata"
        'MenuItem4
        Me.MenuItem4.Index = 13
        Me.MenuItem4.Text = "-"
        'MenuItem2
        Me.MenuItem2.Index = 14
        Me.MenuItem2.Text = "Belgeyi Yedekle"
        'MenuItem14
        Me.MenuItem14.Index = 15
        Me.MenuItem14.Text = "Stok Yeterlilik Durumu"
        'MenuItem16
        Me.MenuItem16.Index = 16
        Me.MenuItem16.Text = "Fatura Bağlantıları"
        'MenuItem17
        Me.MenuItem17.Index = 17
        Me.MenuItem17.Text = "İrsaliye Karlılık"
        'MenuItem18
        Me.MenuItem18.Index = 18
        Me.MenuItem18.Text = "-"
        'MenuItem19
        Me.MenuItem19.Index = 19
        Me.MenuItem19.Text = "Girilecek Miktar Kadar Grafik Bas"
        'MenuItem20
        Me.MenuItem20.Index = 20
        Me.MenuItem20.Text = "Faturadaki Miktar Kadar Grafik Bas"
        'MenuItem22
        Me.MenuItem22.Index = 21
        Me.MenuItem22.Text = "Araya Satır Ekle"
        'ContextMenu3
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem38})
        'MenuItem33
        Me.MenuItem33.Index = 0
        Me.MenuItem33.Text = "Ekle"
        'MenuItem34
        Me.MenuItem34.Index = 1
        Me.MenuItem34.Text = "Düzelt"
        'MenuItem35
        Me.MenuItem35.Index = 2
        Me.MenuItem35.Text = "İncele"
        'MenuItem36
        Me.MenuItem36.Index = 3
        Me.MenuItem36.Text = "Rapor"
        'MenuItem38
        Me.MenuItem38.Index = 4
        Me.MenuItem38.Text = "Depoları Güncelle"
        'IRSALIYE_SAT
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(998, 590)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "IRSALIYE_SAT"
        Me.Text = "Satış İrsaliyesi"
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GBKDVT.ResumeLayout(False)
        Me.GBKDVT.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
