Partial Class rapor_bilanco2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_bilanco2))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LBL_TUR = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.BT_PnKapat = New DevExpress.XtraEditors.SimpleButton()
        Me.BT_DetKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.Pnl_Formul = New System.Windows.Forms.Panel()
        Me.XGrid5 = New eyaz.XGrid()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tmetin3 = New eyaz.Tmetin()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Pnl_Hesap = New System.Windows.Forms.Panel()
        Me.CB_Islem = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CB_HTip = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Lbl_hesapAdi = New System.Windows.Forms.Label()
        Me.Btn_HKod = New DevExpress.XtraEditors.SimpleButton()
        Me.TM_HKod = New eyaz.Tmetin()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CB_Tur = New System.Windows.Forms.ComboBox()
        Me.TM_BAdi = New eyaz.Tmetin()
        Me.TM_BKod = New eyaz.Tmetin()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.XGrid2 = New eyaz.XGrid()
        Me.XGrid3 = New eyaz.XGrid()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.XGrid4 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Btn_Yazdir = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CMS_Detay = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EkleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DüzeltToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.YazdırToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Pnl_Formul.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Pnl_Hesap.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.CMS_Detay.SuspendLayout()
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
        Me.TabControl1.Size = New System.Drawing.Size(895, 564)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGrid1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(887, 538)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bilanço Listesi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(3, 50)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(881, 428)
        Me.XGrid1.TabIndex = 5
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 478)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(881, 57)
        Me.Panel2.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(170, 7)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 44)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "&Sil"
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(5, 7)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(60, 44)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "&Ekle"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(819, 8)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(57, 44)
        Me.Button6.TabIndex = 16
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Button4
        '
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(67, 7)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 44)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "&Düzelt"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(881, 47)
        Me.Panel1.TabIndex = 0
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(67, 7)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(719, 20)
        Me.TextBox1.TabIndex = 202
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label86.Location = New System.Drawing.Point(6, 11)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(84, 16)
        Me.Label86.TabIndex = 180
        Me.Label86.Text = "Adı"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(810, 3)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(66, 38)
        Me.Button2.TabIndex = 179
        Me.Button2.Text = "&Bul"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(887, 538)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bilanço Detayı"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.TabControl2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 103)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(881, 374)
        Me.Panel4.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LBL_TUR)
        Me.GroupBox1.Controls.Add(Me.K_ID)
        Me.GroupBox1.Controls.Add(Me.BT_PnKapat)
        Me.GroupBox1.Controls.Add(Me.BT_DetKaydet)
        Me.GroupBox1.Controls.Add(Me.Pnl_Formul)
        Me.GroupBox1.Controls.Add(Me.Pnl_Hesap)
        Me.GroupBox1.Controls.Add(Me.CB_Tur)
        Me.GroupBox1.Controls.Add(Me.TM_BAdi)
        Me.GroupBox1.Controls.Add(Me.TM_BKod)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(198, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(518, 283)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Hesap Bilgileri"
        Me.GroupBox1.Visible = False
        '
        'LBL_TUR
        '
        Me.LBL_TUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBL_TUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.LBL_TUR.ForeColor = System.Drawing.Color.DimGray
        Me.LBL_TUR.Location = New System.Drawing.Point(404, 25)
        Me.LBL_TUR.Name = "LBL_TUR"
        Me.LBL_TUR.Size = New System.Drawing.Size(53, 24)
        Me.LBL_TUR.TabIndex = 208
        Me.LBL_TUR.Visible = False
        '
        'K_ID
        '
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.K_ID.ForeColor = System.Drawing.Color.DimGray
        Me.K_ID.Location = New System.Drawing.Point(345, 25)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(53, 24)
        Me.K_ID.TabIndex = 207
        Me.K_ID.Visible = False
        '
        'BT_PnKapat
        '
        Me.BT_PnKapat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_PnKapat.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BT_PnKapat.Appearance.Options.UseForeColor = True
        Me.BT_PnKapat.Image = CType(resources.GetObject("BT_PnKapat.Image"), System.Drawing.Image)
        Me.BT_PnKapat.Location = New System.Drawing.Point(437, 248)
        Me.BT_PnKapat.LookAndFeel.SkinName = "Lilian"
        Me.BT_PnKapat.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_PnKapat.Name = "BT_PnKapat"
        Me.BT_PnKapat.Size = New System.Drawing.Size(75, 29)
        Me.BT_PnKapat.TabIndex = 205
        Me.BT_PnKapat.Tag = "0"
        Me.BT_PnKapat.Text = "&Kapat"
        '
        'BT_DetKaydet
        '
        Me.BT_DetKaydet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BT_DetKaydet.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BT_DetKaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BT_DetKaydet.Appearance.Options.UseFont = True
        Me.BT_DetKaydet.Appearance.Options.UseForeColor = True
        Me.BT_DetKaydet.Image = CType(resources.GetObject("BT_DetKaydet.Image"), System.Drawing.Image)
        Me.BT_DetKaydet.Location = New System.Drawing.Point(6, 248)
        Me.BT_DetKaydet.LookAndFeel.SkinName = "Lilian"
        Me.BT_DetKaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_DetKaydet.Name = "BT_DetKaydet"
        Me.BT_DetKaydet.Size = New System.Drawing.Size(75, 29)
        Me.BT_DetKaydet.TabIndex = 206
        Me.BT_DetKaydet.Text = "&Kaydet"
        '
        'Pnl_Formul
        '
        Me.Pnl_Formul.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_Formul.Controls.Add(Me.XGrid5)
        Me.Pnl_Formul.Controls.Add(Me.Panel5)
        Me.Pnl_Formul.Location = New System.Drawing.Point(6, 210)
        Me.Pnl_Formul.Name = "Pnl_Formul"
        Me.Pnl_Formul.Size = New System.Drawing.Size(506, 32)
        Me.Pnl_Formul.TabIndex = 204
        '
        'XGrid5
        '
        Me.XGrid5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Location = New System.Drawing.Point(0, 31)
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.Size = New System.Drawing.Size(506, 1)
        Me.XGrid5.TabIndex = 7
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = 0
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Button20)
        Me.Panel5.Controls.Add(Me.SimpleButton2)
        Me.Panel5.Controls.Add(Me.SimpleButton3)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.SimpleButton1)
        Me.Panel5.Controls.Add(Me.Tmetin3)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(506, 31)
        Me.Panel5.TabIndex = 0
        '
        'Button20
        '
        Me.Button20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button20.Appearance.Options.UseForeColor = True
        Me.Button20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button20.Location = New System.Drawing.Point(471, 2)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(36, 26)
        Me.Button20.TabIndex = 211
        Me.Button20.Text = "S.Sil"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(444, 1)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(22, 26)
        Me.SimpleButton2.TabIndex = 210
        Me.SimpleButton2.Text = "-"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(419, 1)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(22, 26)
        Me.SimpleButton3.TabIndex = 209
        Me.SimpleButton3.Text = "+"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(222, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(191, 24)
        Me.Label10.TabIndex = 208
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(188, 1)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(32, 24)
        Me.SimpleButton1.TabIndex = 207
        Me.SimpleButton1.Text = "..."
        '
        'Tmetin3
        '
        Me.Tmetin3.BackColor = System.Drawing.Color.White
        Me.Tmetin3.Location = New System.Drawing.Point(95, 1)
        Me.Tmetin3.Name = "Tmetin3"
        Me.Tmetin3.Size = New System.Drawing.Size(91, 24)
        Me.Tmetin3.TabIndex = 206
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(5, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 16)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "Kodu"
        '
        'Pnl_Hesap
        '
        Me.Pnl_Hesap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_Hesap.Controls.Add(Me.CB_Islem)
        Me.Pnl_Hesap.Controls.Add(Me.Label8)
        Me.Pnl_Hesap.Controls.Add(Me.CB_HTip)
        Me.Pnl_Hesap.Controls.Add(Me.Label7)
        Me.Pnl_Hesap.Controls.Add(Me.Lbl_hesapAdi)
        Me.Pnl_Hesap.Controls.Add(Me.Btn_HKod)
        Me.Pnl_Hesap.Controls.Add(Me.TM_HKod)
        Me.Pnl_Hesap.Controls.Add(Me.Label6)
        Me.Pnl_Hesap.Location = New System.Drawing.Point(6, 115)
        Me.Pnl_Hesap.Name = "Pnl_Hesap"
        Me.Pnl_Hesap.Size = New System.Drawing.Size(506, 92)
        Me.Pnl_Hesap.TabIndex = 203
        '
        'CB_Islem
        '
        Me.CB_Islem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Islem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CB_Islem.ItemHeight = 16
        Me.CB_Islem.Location = New System.Drawing.Point(88, 65)
        Me.CB_Islem.Name = "CB_Islem"
        Me.CB_Islem.Size = New System.Drawing.Size(245, 24)
        Me.CB_Islem.TabIndex = 207
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(0, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 22)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "İşlem Tipi"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_HTip
        '
        Me.CB_HTip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_HTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CB_HTip.ItemHeight = 16
        Me.CB_HTip.Location = New System.Drawing.Point(88, 33)
        Me.CB_HTip.Name = "CB_HTip"
        Me.CB_HTip.Size = New System.Drawing.Size(245, 24)
        Me.CB_HTip.TabIndex = 205
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(0, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 22)
        Me.Label7.TabIndex = 206
        Me.Label7.Text = "Hesap Tipi"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_hesapAdi
        '
        Me.Lbl_hesapAdi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_hesapAdi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_hesapAdi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Lbl_hesapAdi.ForeColor = System.Drawing.Color.Black
        Me.Lbl_hesapAdi.Location = New System.Drawing.Point(217, 3)
        Me.Lbl_hesapAdi.Name = "Lbl_hesapAdi"
        Me.Lbl_hesapAdi.Size = New System.Drawing.Size(273, 24)
        Me.Lbl_hesapAdi.TabIndex = 204
        '
        'Btn_HKod
        '
        Me.Btn_HKod.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Btn_HKod.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_HKod.Appearance.Options.UseFont = True
        Me.Btn_HKod.Appearance.Options.UseForeColor = True
        Me.Btn_HKod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Btn_HKod.Location = New System.Drawing.Point(183, 3)
        Me.Btn_HKod.LookAndFeel.SkinName = "Lilian"
        Me.Btn_HKod.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_HKod.Name = "Btn_HKod"
        Me.Btn_HKod.Size = New System.Drawing.Size(32, 24)
        Me.Btn_HKod.TabIndex = 203
        Me.Btn_HKod.Text = "..."
        '
        'TM_HKod
        '
        Me.TM_HKod.BackColor = System.Drawing.Color.White
        Me.TM_HKod.Location = New System.Drawing.Point(90, 3)
        Me.TM_HKod.Name = "TM_HKod"
        Me.TM_HKod.Size = New System.Drawing.Size(91, 24)
        Me.TM_HKod.TabIndex = 202
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(0, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 16)
        Me.Label6.TabIndex = 201
        Me.Label6.Text = "Kodu"
        '
        'CB_Tur
        '
        Me.CB_Tur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Tur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CB_Tur.ItemHeight = 16
        Me.CB_Tur.Location = New System.Drawing.Point(98, 85)
        Me.CB_Tur.Name = "CB_Tur"
        Me.CB_Tur.Size = New System.Drawing.Size(241, 24)
        Me.CB_Tur.TabIndex = 202
        '
        'TM_BAdi
        '
        Me.TM_BAdi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BAdi.BackColor = System.Drawing.Color.White
        Me.TM_BAdi.Location = New System.Drawing.Point(98, 55)
        Me.TM_BAdi.Name = "TM_BAdi"
        Me.TM_BAdi.Size = New System.Drawing.Size(397, 24)
        Me.TM_BAdi.TabIndex = 201
        '
        'TM_BKod
        '
        Me.TM_BKod.BackColor = System.Drawing.Color.White
        Me.TM_BKod.Location = New System.Drawing.Point(98, 25)
        Me.TM_BKod.Name = "TM_BKod"
        Me.TM_BKod.Size = New System.Drawing.Size(241, 24)
        Me.TM_BKod.TabIndex = 200
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(8, 89)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 16)
        Me.Label9.TabIndex = 196
        Me.Label9.Text = "Türü"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(8, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 16)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Adı"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(8, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 16)
        Me.Label1.TabIndex = 194
        Me.Label1.Text = "Kodu"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(881, 374)
        Me.TabControl2.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(873, 348)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Hesap Bilgileri"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.XGrid2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.XGrid3)
        Me.SplitContainer1.Size = New System.Drawing.Size(867, 342)
        Me.SplitContainer1.SplitterDistance = 419
        Me.SplitContainer1.SplitterWidth = 8
        Me.SplitContainer1.TabIndex = 1
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 0)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(419, 342)
        Me.XGrid2.TabIndex = 6
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'XGrid3
        '
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid3.Location = New System.Drawing.Point(0, 0)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(440, 342)
        Me.XGrid3.TabIndex = 6
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.XGrid4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(873, 348)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Açıklamalar"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'XGrid4
        '
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid4.Location = New System.Drawing.Point(3, 3)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(867, 342)
        Me.XGrid4.TabIndex = 7
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Btn_Yazdir)
        Me.Panel6.Controls.Add(Me.SimpleButton4)
        Me.Panel6.Controls.Add(Me.Button12)
        Me.Panel6.Controls.Add(Me.Button8)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 477)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(881, 58)
        Me.Panel6.TabIndex = 2
        '
        'Btn_Yazdir
        '
        Me.Btn_Yazdir.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Btn_Yazdir.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_Yazdir.Appearance.Options.UseFont = True
        Me.Btn_Yazdir.Appearance.Options.UseForeColor = True
        Me.Btn_Yazdir.Image = My.Resources.Resources.rapor1
        Me.Btn_Yazdir.Location = New System.Drawing.Point(222, 3)
        Me.Btn_Yazdir.LookAndFeel.SkinName = "Lilian"
        Me.Btn_Yazdir.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_Yazdir.Name = "Btn_Yazdir"
        Me.Btn_Yazdir.Size = New System.Drawing.Size(83, 51)
        Me.Btn_Yazdir.TabIndex = 204
        Me.Btn_Yazdir.Text = "&Yazdır"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Image = My.Resources.Resources.services
        Me.SimpleButton4.Location = New System.Drawing.Point(95, 4)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(83, 51)
        Me.SimpleButton4.TabIndex = 202
        Me.SimpleButton4.Text = "&Hesapla"
        '
        'Button12
        '
        Me.Button12.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseFont = True
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Image = My.Resources.Resources.yenile
        Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button12.Location = New System.Drawing.Point(5, 4)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(83, 51)
        Me.Button12.TabIndex = 199
        Me.Button12.Text = "&Varsayılan"
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(803, 2)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 51)
        Me.Button8.TabIndex = 22
        Me.Button8.Tag = "0"
        Me.Button8.Text = "&Geri Dön"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.KKON)
        Me.Panel3.Controls.Add(Me.Button7)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.TbTarih2)
        Me.Panel3.Controls.Add(Me.TbTarih1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(881, 100)
        Me.Panel3.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TextBox2.Location = New System.Drawing.Point(91, 22)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(294, 22)
        Me.TextBox2.TabIndex = 201
        '
        'KKON
        '
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(881, 18)
        Me.KKON.TabIndex = 200
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(802, 20)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 77)
        Me.Button7.TabIndex = 198
        Me.Button7.Text = "&Kaydet"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(5, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 193
        Me.Label4.Text = "Adı"
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(292, 50)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 192
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(91, 52)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 191
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(3, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 189
        Me.Label2.Text = "Başlangıç Tarihi"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(204, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 190
        Me.Label3.Text = "Bitiş Tarihi"
        '
        'CMS_Detay
        '
        Me.CMS_Detay.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EkleToolStripMenuItem, Me.DüzeltToolStripMenuItem, Me.SilToolStripMenuItem, Me.YazdırToolStripMenuItem})
        Me.CMS_Detay.Name = "CMS_Detay"
        Me.CMS_Detay.Size = New System.Drawing.Size(108, 92)
        '
        'EkleToolStripMenuItem
        '
        Me.EkleToolStripMenuItem.Name = "EkleToolStripMenuItem"
        Me.EkleToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.EkleToolStripMenuItem.Text = "Ekle"
        '
        'DüzeltToolStripMenuItem
        '
        Me.DüzeltToolStripMenuItem.Name = "DüzeltToolStripMenuItem"
        Me.DüzeltToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DüzeltToolStripMenuItem.Text = "Düzelt"
        '
        'SilToolStripMenuItem
        '
        Me.SilToolStripMenuItem.Name = "SilToolStripMenuItem"
        Me.SilToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.SilToolStripMenuItem.Text = "Sil"
        '
        'YazdırToolStripMenuItem
        '
        Me.YazdırToolStripMenuItem.Name = "YazdırToolStripMenuItem"
        Me.YazdırToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.YazdırToolStripMenuItem.Text = "Yazdır"
        '
        'rapor_bilanco2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(895, 564)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "rapor_bilanco2"
        Me.Text = "Bilanço Tablosu"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Pnl_Formul.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Pnl_Hesap.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.CMS_Detay.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Public WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TM_BAdi As eyaz.Tmetin
    Friend WithEvents TM_BKod As eyaz.Tmetin
    Friend WithEvents CB_Tur As System.Windows.Forms.ComboBox
    Friend WithEvents Pnl_Hesap As System.Windows.Forms.Panel
    Friend WithEvents TM_HKod As eyaz.Tmetin
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Btn_HKod As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Lbl_hesapAdi As System.Windows.Forms.Label
    Friend WithEvents CB_HTip As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Pnl_Formul As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents XGrid5 As eyaz.XGrid
    Friend WithEvents BT_PnKapat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BT_DetKaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents CB_Islem As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tmetin3 As eyaz.Tmetin
    Friend WithEvents Label11 As Label
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_TUR As Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CMS_Detay As ContextMenuStrip
    Friend WithEvents EkleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DüzeltToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SilToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents YazdırToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Btn_Yazdir As DevExpress.XtraEditors.SimpleButton
End Class
