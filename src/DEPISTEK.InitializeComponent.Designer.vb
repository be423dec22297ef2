Partial Class DEPISTEK
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DEPISTEK))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.S_Combo = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DC_Combo = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.DG_Combo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.D_Label = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3x = New System.Windows.Forms.RadioButton()
        Me.RadioButton2x = New System.Windows.Forms.RadioButton()
        Me.RadioButton1x = New System.Windows.Forms.RadioButton()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid4 = New eyaz.XGrid()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih6 = New eyaz.TbTarih()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.CARI = New GALBEREX.HL_LISTE()
        Me.SS_Combo = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CC_Combo = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GG_Combo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.sg1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.Ldegis = New System.Windows.Forms.Label()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Kisa_Menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StokMiktarListesiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SatışToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerilenSiparişOluşturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtomatikVerilenSipaişOluşturToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BekleyenDepoİstekBelgeleriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StokHareketleriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SiparişHareketleriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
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
        Me.TabPage1.Size = New System.Drawing.Size(1122, 533)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1122, 533)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGV1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 130)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1116, 349)
        Me.Panel4.TabIndex = 168
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(1116, 349)
        Me.DGV1.TabIndex = 0
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TbTarih2)
        Me.Panel3.Controls.Add(Me.TbTarih1)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.ComboBox6)
        Me.Panel3.Controls.Add(Me.S_Combo)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.DC_Combo)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.V_SQL)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me.ComboBox3)
        Me.Panel3.Controls.Add(Me.DG_Combo)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.D_Label)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 17)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1116, 113)
        Me.Panel3.TabIndex = 166
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(91, 33)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 168
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(91, 9)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 167
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(818, 88)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(97, 20)
        Me.Label24.TabIndex = 166
        Me.Label24.Text = "Yönetici Onayı"
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Location = New System.Drawing.Point(921, 88)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox6.TabIndex = 165
        '
        'S_Combo
        '
        Me.S_Combo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.S_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.S_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S_Combo.Location = New System.Drawing.Point(397, 61)
        Me.S_Combo.Name = "S_Combo"
        Me.S_Combo.Size = New System.Drawing.Size(644, 21)
        Me.S_Combo.TabIndex = 164
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(295, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 20)
        Me.Label9.TabIndex = 163
        Me.Label9.Text = "İstek Şubesi"
        '
        'DC_Combo
        '
        Me.DC_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DC_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DC_Combo.Location = New System.Drawing.Point(91, 87)
        Me.DC_Combo.Name = "DC_Combo"
        Me.DC_Combo.Size = New System.Drawing.Size(194, 21)
        Me.DC_Combo.TabIndex = 162
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 20)
        Me.Label6.TabIndex = 161
        Me.Label6.Text = "Çıkış Deposu"
        '
        'V_SQL
        '
        Me.V_SQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_SQL.Location = New System.Drawing.Point(1055, 81)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(56, 21)
        Me.V_SQL.TabIndex = 156
        Me.V_SQL.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Baş.Tar."
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(295, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1050, 7)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 102)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "&Bul"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(398, 32)
        Me.TextBox4.MaxLength = 30
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(404, 21)
        Me.TextBox4.TabIndex = 5
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(295, 88)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(97, 20)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "Kullanıcı Onayı"
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(397, 88)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(405, 23)
        Me.ComboBox3.TabIndex = 71
        '
        'DG_Combo
        '
        Me.DG_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DG_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.DG_Combo.Location = New System.Drawing.Point(91, 60)
        Me.DG_Combo.Name = "DG_Combo"
        Me.DG_Combo.Size = New System.Drawing.Size(194, 21)
        Me.DG_Combo.TabIndex = 160
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        '
        'D_Label
        '
        Me.D_Label.Location = New System.Drawing.Point(5, 61)
        Me.D_Label.Name = "D_Label"
        Me.D_Label.Size = New System.Drawing.Size(84, 20)
        Me.D_Label.TabIndex = 159
        Me.D_Label.Text = "Giriş Deposu"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(398, 4)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(645, 23)
        Me.ComboBox1.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(295, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "Belge Türü"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(853, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Belge No"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(921, 31)
        Me.TextBox11.MaxLength = 30
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(120, 21)
        Me.TextBox11.TabIndex = 6
        '
        'RadioButton2
        '
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(187, 9)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(96, 18)
        Me.RadioButton2.TabIndex = 74
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Kayıt Tarihi"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(187, 33)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(96, 18)
        Me.RadioButton1.TabIndex = 73
        Me.RadioButton1.Text = "Sevk Tarihi"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.ComboBox2)
        Me.Panel2.Controls.Add(Me.Button9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 479)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1116, 51)
        Me.Panel2.TabIndex = 165
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(901, 6)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(66, 40)
        Me.Button6.TabIndex = 12
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(978, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(130, 22)
        Me.Label32.TabIndex = 76
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(978, 4)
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
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(453, 6)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(55, 40)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "&Sil"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(261, 7)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(62, 39)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Ekle"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(325, 7)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(62, 39)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Düzelt"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(91, 18)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(166, 23)
        Me.ComboBox2.TabIndex = 8
        '
        'Button9
        '
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(389, 6)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(62, 40)
        Me.Button9.TabIndex = 70
        Me.Button9.Text = "&İncele"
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
        Me.TabPage2.Size = New System.Drawing.Size(1122, 533)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Controls.Add(Me.Splitter1)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1122, 533)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox7.Controls.Add(Me.RadioButton3x)
        Me.GroupBox7.Controls.Add(Me.RadioButton2x)
        Me.GroupBox7.Controls.Add(Me.RadioButton1x)
        Me.GroupBox7.Controls.Add(Me.ComboBox21)
        Me.GroupBox7.Controls.Add(Me.SimpleButton6)
        Me.GroupBox7.Controls.Add(Me.XGrid4)
        Me.GroupBox7.Location = New System.Drawing.Point(390, 17)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(242, 156)
        Me.GroupBox7.TabIndex = 191
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Sipariş Hareketleri"
        Me.GroupBox7.Visible = False
        '
        'RadioButton3x
        '
        Me.RadioButton3x.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton3x.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton3x.Location = New System.Drawing.Point(165, 131)
        Me.RadioButton3x.Name = "RadioButton3x"
        Me.RadioButton3x.Size = New System.Drawing.Size(59, 17)
        Me.RadioButton3x.TabIndex = 184
        Me.RadioButton3x.Text = "Tümü"
        '
        'RadioButton2x
        '
        Me.RadioButton2x.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2x.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton2x.Location = New System.Drawing.Point(165, 108)
        Me.RadioButton2x.Name = "RadioButton2x"
        Me.RadioButton2x.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton2x.TabIndex = 183
        Me.RadioButton2x.Text = "Kapanan"
        '
        'RadioButton1x
        '
        Me.RadioButton1x.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1x.Checked = True
        Me.RadioButton1x.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.RadioButton1x.Location = New System.Drawing.Point(165, 85)
        Me.RadioButton1x.Name = "RadioButton1x"
        Me.RadioButton1x.Size = New System.Drawing.Size(71, 17)
        Me.RadioButton1x.TabIndex = 182
        Me.RadioButton1x.TabStop = True
        Me.RadioButton1x.Text = "Bekleyen"
        '
        'ComboBox21
        '
        Me.ComboBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox21.Location = New System.Drawing.Point(165, 55)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(71, 21)
        Me.ComboBox21.TabIndex = 181
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Image = CType(resources.GetObject("SimpleButton6.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(165, 19)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(71, 30)
        Me.SimpleButton6.TabIndex = 22
        Me.SimpleButton6.Text = "&Kapat"
        '
        'XGrid4
        '
        Me.XGrid4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Location = New System.Drawing.Point(5, 19)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(154, 132)
        Me.XGrid4.TabIndex = 0
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gray
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(3, 176)
        Me.Splitter1.MinExtra = 1
        Me.Splitter1.MinSize = 1
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1116, 5)
        Me.Splitter1.TabIndex = 155
        Me.Splitter1.TabStop = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label45)
        Me.Panel7.Controls.Add(Me.BIRIMLER)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Controls.Add(Me.XGrid2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 176)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1116, 280)
        Me.Panel7.TabIndex = 154
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.DimGray
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(0, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(568, 21)
        Me.Label45.TabIndex = 187
        Me.Label45.Text = "."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BIRIMLER
        '
        Me.BIRIMLER.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BIRIMLER.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.BIRIMLER.FormattingEnabled = True
        Me.BIRIMLER.Location = New System.Drawing.Point(351, 100)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.Size = New System.Drawing.Size(112, 24)
        Me.BIRIMLER.TabIndex = 184
        Me.BIRIMLER.Visible = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Red
        Me.Panel8.Controls.Add(Me.Label18)
        Me.Panel8.Controls.Add(Me.Button14)
        Me.Panel8.Controls.Add(Me.DGV2)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel8.Location = New System.Drawing.Point(568, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(548, 280)
        Me.Panel8.TabIndex = 151
        Me.Panel8.Visible = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(3, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(542, 20)
        Me.Label18.TabIndex = 176
        Me.Label18.Text = "Fiş İçerisinde Tekrarlayan Ürünler Mevcut Fiş Onaylanamaz."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseFont = True
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(470, 253)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 24)
        Me.Button14.TabIndex = 22
        Me.Button14.Text = "&Kapat"
        '
        'DGV2
        '
        Me.DGV2.AllowUserToAddRows = False
        Me.DGV2.AllowUserToDeleteRows = False
        Me.DGV2.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.DGV2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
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
        Me.DGV2.Location = New System.Drawing.Point(3, 35)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.ReadOnly = True
        Me.DGV2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV2.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV2.Size = New System.Drawing.Size(542, 216)
        Me.DGV2.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.TbTarih6)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TbTarih5)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 24)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 179)
        Me.GroupBox3.TabIndex = 150
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Tarih Aralığı"
        Me.GroupBox3.Visible = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Location = New System.Drawing.Point(7, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(319, 20)
        Me.Label17.TabIndex = 175
        Me.Label17.Text = "Satışlar"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Location = New System.Drawing.Point(182, 117)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 31)
        Me.Button12.TabIndex = 174
        Me.Button12.Text = "Kapat"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(61, 117)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 31)
        Me.Button1.TabIndex = 173
        Me.Button1.Text = "Hesapla"
        '
        'TbTarih6
        '
        Me.TbTarih6.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih6.BackColor = System.Drawing.Color.White
        Me.TbTarih6.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih6.Location = New System.Drawing.Point(184, 78)
        Me.TbTarih6.Name = "TbTarih6"
        Me.TbTarih6.Size = New System.Drawing.Size(98, 23)
        Me.TbTarih6.TabIndex = 172
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.Location = New System.Drawing.Point(60, 78)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 20)
        Me.Label13.TabIndex = 171
        Me.Label13.Text = "Bitiş Tarihi"
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(184, 49)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(98, 23)
        Me.TbTarih5.TabIndex = 170
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Location = New System.Drawing.Point(60, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(108, 20)
        Me.Label12.TabIndex = 169
        Me.Label12.Text = "Başlangıç Tarihi"
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(3, 24)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1113, 255)
        Me.XGrid2.TabIndex = 185
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox5)
        Me.Panel6.Controls.Add(Me.GroupBox4)
        Me.Panel6.Controls.Add(Me.SS_Combo)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.CC_Combo)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.GG_Combo)
        Me.Panel6.Controls.Add(Me.Label20)
        Me.Panel6.Controls.Add(Me.TbTarih4)
        Me.Panel6.Controls.Add(Me.TbTarih3)
        Me.Panel6.Controls.Add(Me.TextBox13)
        Me.Panel6.Controls.Add(Me.Button7)
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Controls.Add(Me.FTUR)
        Me.Panel6.Controls.Add(Me.Label11)
        Me.Panel6.Controls.Add(Me.Label14)
        Me.Panel6.Controls.Add(Me.TextBox7)
        Me.Panel6.Controls.Add(Me.Label15)
        Me.Panel6.Controls.Add(Me.TextBox8)
        Me.Panel6.Controls.Add(Me.LinkLabel1)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.TextBox9)
        Me.Panel6.Controls.Add(Me.KKON)
        Me.Panel6.Controls.Add(Me.Button10)
        Me.Panel6.Controls.Add(Me.K_ID)
        Me.Panel6.Controls.Add(Me.Label22)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 17)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1116, 159)
        Me.Panel6.TabIndex = 152
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox5.Controls.Add(Me.SimpleButton4)
        Me.GroupBox5.Controls.Add(Me.XGrid1)
        Me.GroupBox5.Location = New System.Drawing.Point(149, -3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(222, 159)
        Me.GroupBox5.TabIndex = 189
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Bekleyen Depo İstek Hareketleri"
        Me.GroupBox5.Visible = False
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(156, 19)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(60, 30)
        Me.SimpleButton4.TabIndex = 22
        Me.SimpleButton4.Text = "&Kapat"
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Location = New System.Drawing.Point(5, 19)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(147, 135)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox4.Controls.Add(Me.SimpleButton2)
        Me.GroupBox4.Controls.Add(Me.SimpleButton3)
        Me.GroupBox4.Controls.Add(Me.CARI)
        Me.GroupBox4.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(141, 57)
        Me.GroupBox4.TabIndex = 188
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Verilen Sipaiş Oluştur"
        Me.GroupBox4.Visible = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(193, 63)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 31)
        Me.SimpleButton2.TabIndex = 180
        Me.SimpleButton2.Text = "Kapat"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Location = New System.Drawing.Point(87, 63)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 31)
        Me.SimpleButton3.TabIndex = 179
        Me.SimpleButton3.Text = "Sipariş Oluştur"
        '
        'CARI
        '
        Me.CARI.BackColor = System.Drawing.Color.Gainsboro
        Me.CARI.ForeColor = System.Drawing.Color.DimGray
        Me.CARI.Location = New System.Drawing.Point(8, 31)
        Me.CARI.Name = "CARI"
        Me.CARI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CARI.Size = New System.Drawing.Size(542, 23)
        Me.CARI.TabIndex = 178
        '
        'SS_Combo
        '
        Me.SS_Combo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SS_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SS_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SS_Combo.Location = New System.Drawing.Point(430, 62)
        Me.SS_Combo.Name = "SS_Combo"
        Me.SS_Combo.Size = New System.Drawing.Size(493, 21)
        Me.SS_Combo.TabIndex = 175
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(328, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(97, 20)
        Me.Label21.TabIndex = 174
        Me.Label21.Text = "İstek Şubesi"
        '
        'CC_Combo
        '
        Me.CC_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CC_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CC_Combo.Location = New System.Drawing.Point(96, 89)
        Me.CC_Combo.Name = "CC_Combo"
        Me.CC_Combo.Size = New System.Drawing.Size(229, 21)
        Me.CC_Combo.TabIndex = 173
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(84, 20)
        Me.Label19.TabIndex = 172
        Me.Label19.Text = "Çıkış Deposu"
        '
        'GG_Combo
        '
        Me.GG_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GG_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GG_Combo.Location = New System.Drawing.Point(96, 62)
        Me.GG_Combo.Name = "GG_Combo"
        Me.GG_Combo.Size = New System.Drawing.Size(229, 21)
        Me.GG_Combo.TabIndex = 171
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 20)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "Giriş Deposu"
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(1009, 59)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(98, 23)
        Me.TbTarih4.TabIndex = 169
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(1009, 33)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(98, 23)
        Me.TbTarih3.TabIndex = 168
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.DimGray
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.ForeColor = System.Drawing.Color.White
        Me.TextBox13.Location = New System.Drawing.Point(806, 92)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(37, 17)
        Me.TextBox13.TabIndex = 79
        Me.TextBox13.Visible = False
        Me.TextBox13.WordWrap = False
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(1009, 84)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 31)
        Me.Button7.TabIndex = 107
        Me.Button7.Text = "&Kaydet"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(945, 87)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(35, 28)
        Me.PictureBox1.TabIndex = 120
        Me.PictureBox1.TabStop = False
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
        Me.FTUR.Text = "<Fiş Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(929, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "İşlem Tarihi"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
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
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(260, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 20)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Belge No"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(327, 34)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(533, 21)
        Me.TextBox8.TabIndex = 3
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(1037, 10)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(70, 16)
        Me.LinkLabel1.TabIndex = 126
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(331, 89)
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
        Me.TextBox9.Location = New System.Drawing.Point(430, 89)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(493, 21)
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
        Me.KKON.Size = New System.Drawing.Size(781, 18)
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
        'K_ID
        '
        Me.K_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(862, 34)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(62, 22)
        Me.K_ID.TabIndex = 65
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Location = New System.Drawing.Point(929, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 20)
        Me.Label22.TabIndex = 114
        Me.Label22.Text = "Sevk Tarihi"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Controls.Add(Me.RadioButton5)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.SimpleButton1)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.ComboBox8)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button13)
        Me.Panel5.Controls.Add(Me.BFis_Kaydet)
        Me.Panel5.Controls.Add(Me.Ldegis)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.Button20)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 456)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1116, 74)
        Me.Panel5.TabIndex = 151
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(633, 44)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(56, 19)
        Me.RadioButton3.TabIndex = 175
        Me.RadioButton3.Text = "Virgül"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(583, 44)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(46, 19)
        Me.RadioButton4.TabIndex = 174
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Tab"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(525, 44)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(62, 19)
        Me.RadioButton5.TabIndex = 173
        Me.RadioButton5.Text = "Boşluk"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(522, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(162, 20)
        Me.Label28.TabIndex = 172
        Me.Label28.Text = "Ayraç"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Appearance.Options.UseTextOptions = True
        Me.SimpleButton1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.SimpleButton1.Image = My.Resources.Resources.folderopen
        Me.SimpleButton1.Location = New System.Drawing.Point(692, 22)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(105, 45)
        Me.SimpleButton1.TabIndex = 171
        Me.SimpleButton1.Text = "Dosyadan Al"
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(261, 24)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 20)
        Me.Label25.TabIndex = 170
        Me.Label25.Text = "Çıktı Türü"
        '
        'Button8
        '
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(803, 22)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(91, 45)
        Me.Button8.TabIndex = 21
        Me.Button8.Text = "&Kapat"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.DimGray
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(900, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 25)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Genel Toplam"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.Location = New System.Drawing.Point(985, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 26)
        Me.Label5.TabIndex = 104
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Label48)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.sg1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1116, 20)
        Me.Panel1.TabIndex = 80
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(417, 2)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 16)
        Me.Label27.TabIndex = 138
        Me.Label27.Text = "[DEL] Satır Sil"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(313, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(98, 16)
        Me.Label26.TabIndex = 137
        Me.Label26.Text = "[INS] Satır Ekle"
        '
        'Label48
        '
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(188, 2)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(119, 16)
        Me.Label48.TabIndex = 136
        Me.Label48.Text = "[F7]  Stok Miktarları"
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(104, 2)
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
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Location = New System.Drawing.Point(260, 44)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(109, 23)
        Me.ComboBox8.TabIndex = 148
        '
        'Button11
        '
        Me.Button11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseFont = True
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(2, 24)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(81, 45)
        Me.Button11.TabIndex = 18
        Me.Button11.Text = "&Yeni"
        '
        'Button13
        '
        Me.Button13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(173, 24)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(81, 45)
        Me.Button13.TabIndex = 20
        Me.Button13.Text = " &Satır Sil"
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseFont = True
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.Image = CType(resources.GetObject("BFis_Kaydet.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(86, 24)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(81, 45)
        Me.BFis_Kaydet.TabIndex = 10
        Me.BFis_Kaydet.Text = "&Onayla"
        '
        'Ldegis
        '
        Me.Ldegis.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Ldegis.ForeColor = System.Drawing.Color.Red
        Me.Ldegis.Location = New System.Drawing.Point(833, 28)
        Me.Ldegis.Name = "Ldegis"
        Me.Ldegis.Size = New System.Drawing.Size(44, 20)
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
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(375, 22)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(66, 45)
        Me.Button23.TabIndex = 118
        Me.Button23.Text = "&Yazdır"
        '
        'Button20
        '
        Me.Button20.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button20.Appearance.Options.UseFont = True
        Me.Button20.Appearance.Options.UseForeColor = True
        Me.Button20.Location = New System.Drawing.Point(447, 22)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(66, 45)
        Me.Button20.TabIndex = 119
        Me.Button20.Text = "Ek Notlar"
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
        Me.TabControl1.Size = New System.Drawing.Size(1130, 559)
        Me.TabControl1.TabIndex = 0
        '
        'Kisa_Menu
        '
        Me.Kisa_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StokMiktarListesiToolStripMenuItem, Me.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem, Me.SatışToolStripMenuItem, Me.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem, Me.VerilenSiparişOluşturToolStripMenuItem, Me.OtomatikVerilenSipaişOluşturToolStripMenuItem, Me.ToolStripMenuItem1, Me.BekleyenDepoİstekBelgeleriToolStripMenuItem, Me.StokHareketleriToolStripMenuItem, Me.SiparişHareketleriToolStripMenuItem})
        Me.Kisa_Menu.Name = "Kisa_Menu"
        Me.Kisa_Menu.Size = New System.Drawing.Size(286, 208)
        '
        'StokMiktarListesiToolStripMenuItem
        '
        Me.StokMiktarListesiToolStripMenuItem.Name = "StokMiktarListesiToolStripMenuItem"
        Me.StokMiktarListesiToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.StokMiktarListesiToolStripMenuItem.Text = "Seçilenleri Stok Miktar Listesinde Göster"
        '
        'MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem
        '
        Me.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.Name = "MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem"
        Me.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.Text = "Minimum Stok Seviyesine Göre Öneri Oluştur"
        '
        'SatışToolStripMenuItem
        '
        Me.SatışToolStripMenuItem.Name = "SatışToolStripMenuItem"
        Me.SatışToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.SatışToolStripMenuItem.Text = "Satış Miktarına Göre Öneri Oluştur"
        '
        'ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem
        '
        Me.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.Name = "ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem"
        Me.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.Text = "Çıkış Miktarlarına Göre Öneri Oluştur"
        '
        'VerilenSiparişOluşturToolStripMenuItem
        '
        Me.VerilenSiparişOluşturToolStripMenuItem.Name = "VerilenSiparişOluşturToolStripMenuItem"
        Me.VerilenSiparişOluşturToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.VerilenSiparişOluşturToolStripMenuItem.Text = "Verilen Sipariş Oluştur"
        '
        'OtomatikVerilenSipaişOluşturToolStripMenuItem
        '
        Me.OtomatikVerilenSipaişOluşturToolStripMenuItem.Name = "OtomatikVerilenSipaişOluşturToolStripMenuItem"
        Me.OtomatikVerilenSipaişOluşturToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.OtomatikVerilenSipaişOluşturToolStripMenuItem.Text = "Otomatik Verilen Sipaiş Oluştur"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(282, 6)
        '
        'BekleyenDepoİstekBelgeleriToolStripMenuItem
        '
        Me.BekleyenDepoİstekBelgeleriToolStripMenuItem.Name = "BekleyenDepoİstekBelgeleriToolStripMenuItem"
        Me.BekleyenDepoİstekBelgeleriToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.BekleyenDepoİstekBelgeleriToolStripMenuItem.Text = "Bekleyen Depo İstek Hareketleri"
        '
        'StokHareketleriToolStripMenuItem
        '
        Me.StokHareketleriToolStripMenuItem.Name = "StokHareketleriToolStripMenuItem"
        Me.StokHareketleriToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.StokHareketleriToolStripMenuItem.Text = "Stok Hareketleri"
        '
        'SiparişHareketleriToolStripMenuItem
        '
        Me.SiparişHareketleriToolStripMenuItem.Name = "SiparişHareketleriToolStripMenuItem"
        Me.SiparişHareketleriToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.SiparişHareketleriToolStripMenuItem.Text = "Sipariş Hareketleri"
        '
        'DEPISTEK
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1130, 559)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "DEPISTEK"
        Me.Text = "Depo Transfer İstek Formu"
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.DGV2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Kisa_Menu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
