Partial Class URETIM_PLANLAMA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(URETIM_PLANLAMA))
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
        Me.CB_UDURUM = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TM_GDEPO = New eyaz.Tmetin()
        Me.BTN_GDEPO = New DevExpress.XtraEditors.SimpleButton()
        Me.LBL_GDEPO = New System.Windows.Forms.Label()
        Me.TM_CDEPO = New eyaz.Tmetin()
        Me.BTN_CDEPO = New DevExpress.XtraEditors.SimpleButton()
        Me.LBL_CDEPO = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TM_RECETE = New eyaz.Tmetin()
        Me.BTN_RECETE = New DevExpress.XtraEditors.SimpleButton()
        Me.LBL_RECETE = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BTN_ListeYazdir = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Gizle = New DevExpress.XtraEditors.SimpleButton()
        Me.B_TAMAM = New DevExpress.XtraEditors.SimpleButton()
        Me.C_depo = New System.Windows.Forms.ComboBox()
        Me.G_depo = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LBL_KOD = New System.Windows.Forms.Label()
        Me.TM_KOD = New eyaz.Tmetin()
        Me.LBL_ADI = New System.Windows.Forms.Label()
        Me.TM_ADI = New eyaz.Tmetin()
        Me.LBL_TAR = New System.Windows.Forms.Label()
        Me.TB_TAR = New eyaz.TbTarih()
        Me.LBL_CID = New System.Windows.Forms.Label()
        Me.TB_CID = New eyaz.Tmetin()
        Me.BT_CID = New DevExpress.XtraEditors.SimpleButton()
        Me.LB_CID = New System.Windows.Forms.Label()
        Me.LBL_UAID = New System.Windows.Forms.Label()
        Me.TB_UAID = New eyaz.Tmetin()
        Me.BT_UAID = New DevExpress.XtraEditors.SimpleButton()
        Me.LB_UAID = New System.Windows.Forms.Label()
        Me.LBL_MIKTAR = New System.Windows.Forms.Label()
        Me.TN_MIKTAR = New eyaz.TNsayi()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.BTN_IHTIYAC = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.CMS1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS1.SuspendLayout()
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
        Me.TabControl1.Size = New System.Drawing.Size(953, 597)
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
        Me.TabPage1.Size = New System.Drawing.Size(945, 571)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 135)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(939, 379)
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
        Me.XGrid1.Size = New System.Drawing.Size(937, 377)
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
        Me.Panel3.Location = New System.Drawing.Point(3, 514)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(939, 54)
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
        Me.B_CIKIS.Location = New System.Drawing.Point(836, 1)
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
        Me.Panel1.Controls.Add(Me.CB_UDURUM)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TM_GDEPO)
        Me.Panel1.Controls.Add(Me.BTN_GDEPO)
        Me.Panel1.Controls.Add(Me.LBL_GDEPO)
        Me.Panel1.Controls.Add(Me.TM_CDEPO)
        Me.Panel1.Controls.Add(Me.BTN_CDEPO)
        Me.Panel1.Controls.Add(Me.LBL_CDEPO)
        Me.Panel1.Controls.Add(Me.TbTarih2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TM_RECETE)
        Me.Panel1.Controls.Add(Me.BTN_RECETE)
        Me.Panel1.Controls.Add(Me.LBL_RECETE)
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(939, 132)
        Me.Panel1.TabIndex = 0
        '
        'CB_UDURUM
        '
        Me.CB_UDURUM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_UDURUM.FormattingEnabled = True
        Me.CB_UDURUM.Location = New System.Drawing.Point(586, 6)
        Me.CB_UDURUM.Name = "CB_UDURUM"
        Me.CB_UDURUM.Size = New System.Drawing.Size(160, 21)
        Me.CB_UDURUM.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(480, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 175
        Me.Label1.Text = "Üretim Durumu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_GDEPO
        '
        Me.TM_GDEPO.BackColor = System.Drawing.Color.White
        Me.TM_GDEPO.Location = New System.Drawing.Point(114, 34)
        Me.TM_GDEPO.Name = "TM_GDEPO"
        Me.TM_GDEPO.Size = New System.Drawing.Size(149, 24)
        Me.TM_GDEPO.TabIndex = 3
        '
        'BTN_GDEPO
        '
        Me.BTN_GDEPO.Location = New System.Drawing.Point(266, 34)
        Me.BTN_GDEPO.LookAndFeel.SkinName = "Lilian"
        Me.BTN_GDEPO.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_GDEPO.Name = "BTN_GDEPO"
        Me.BTN_GDEPO.Size = New System.Drawing.Size(50, 24)
        Me.BTN_GDEPO.TabIndex = 173
        Me.BTN_GDEPO.Text = "..."
        '
        'LBL_GDEPO
        '
        Me.LBL_GDEPO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_GDEPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBL_GDEPO.Location = New System.Drawing.Point(317, 34)
        Me.LBL_GDEPO.Name = "LBL_GDEPO"
        Me.LBL_GDEPO.Size = New System.Drawing.Size(500, 24)
        Me.LBL_GDEPO.TabIndex = 174
        Me.LBL_GDEPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_CDEPO
        '
        Me.TM_CDEPO.BackColor = System.Drawing.Color.White
        Me.TM_CDEPO.Location = New System.Drawing.Point(114, 64)
        Me.TM_CDEPO.Name = "TM_CDEPO"
        Me.TM_CDEPO.Size = New System.Drawing.Size(149, 24)
        Me.TM_CDEPO.TabIndex = 4
        '
        'BTN_CDEPO
        '
        Me.BTN_CDEPO.Location = New System.Drawing.Point(266, 64)
        Me.BTN_CDEPO.LookAndFeel.SkinName = "Lilian"
        Me.BTN_CDEPO.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_CDEPO.Name = "BTN_CDEPO"
        Me.BTN_CDEPO.Size = New System.Drawing.Size(50, 24)
        Me.BTN_CDEPO.TabIndex = 170
        Me.BTN_CDEPO.Text = "..."
        '
        'LBL_CDEPO
        '
        Me.LBL_CDEPO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_CDEPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBL_CDEPO.Location = New System.Drawing.Point(317, 64)
        Me.LBL_CDEPO.Name = "LBL_CDEPO"
        Me.LBL_CDEPO.Size = New System.Drawing.Size(500, 24)
        Me.LBL_CDEPO.TabIndex = 171
        Me.LBL_CDEPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(324, 4)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(150, 23)
        Me.TbTarih2.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(4, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 20)
        Me.Label9.TabIndex = 167
        Me.Label9.Text = "Sarfiyat Deposu"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(4, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 20)
        Me.Label10.TabIndex = 166
        Me.Label10.Text = "Giriş Deposu"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 164
        Me.Label11.Text = "Tarih"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(114, 4)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(149, 23)
        Me.TbTarih1.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 20)
        Me.Label12.TabIndex = 163
        Me.Label12.Text = "Üretim Reçetesi"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_RECETE
        '
        Me.TM_RECETE.BackColor = System.Drawing.Color.White
        Me.TM_RECETE.Location = New System.Drawing.Point(114, 95)
        Me.TM_RECETE.Name = "TM_RECETE"
        Me.TM_RECETE.Size = New System.Drawing.Size(149, 24)
        Me.TM_RECETE.TabIndex = 5
        '
        'BTN_RECETE
        '
        Me.BTN_RECETE.Location = New System.Drawing.Point(266, 95)
        Me.BTN_RECETE.LookAndFeel.SkinName = "Lilian"
        Me.BTN_RECETE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_RECETE.Name = "BTN_RECETE"
        Me.BTN_RECETE.Size = New System.Drawing.Size(50, 24)
        Me.BTN_RECETE.TabIndex = 162
        Me.BTN_RECETE.Text = "..."
        '
        'LBL_RECETE
        '
        Me.LBL_RECETE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_RECETE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBL_RECETE.Location = New System.Drawing.Point(317, 95)
        Me.LBL_RECETE.Name = "LBL_RECETE"
        Me.LBL_RECETE.Size = New System.Drawing.Size(500, 24)
        Me.LBL_RECETE.TabIndex = 165
        Me.LBL_RECETE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(832, 4)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(101, 115)
        Me.B_BUL.TabIndex = 6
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
        Me.TabPage2.Size = New System.Drawing.Size(945, 571)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.B_TAMAM)
        Me.Panel5.Controls.Add(Me.C_depo)
        Me.Panel5.Controls.Add(Me.G_depo)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.LBL_KOD)
        Me.Panel5.Controls.Add(Me.TM_KOD)
        Me.Panel5.Controls.Add(Me.LBL_ADI)
        Me.Panel5.Controls.Add(Me.TM_ADI)
        Me.Panel5.Controls.Add(Me.LBL_TAR)
        Me.Panel5.Controls.Add(Me.TB_TAR)
        Me.Panel5.Controls.Add(Me.LBL_CID)
        Me.Panel5.Controls.Add(Me.TB_CID)
        Me.Panel5.Controls.Add(Me.BT_CID)
        Me.Panel5.Controls.Add(Me.LB_CID)
        Me.Panel5.Controls.Add(Me.LBL_UAID)
        Me.Panel5.Controls.Add(Me.TB_UAID)
        Me.Panel5.Controls.Add(Me.BT_UAID)
        Me.Panel5.Controls.Add(Me.LB_UAID)
        Me.Panel5.Controls.Add(Me.LBL_MIKTAR)
        Me.Panel5.Controls.Add(Me.TN_MIKTAR)
        Me.Panel5.Controls.Add(Me.XGrid2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(939, 478)
        Me.Panel5.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.DGV1)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Location = New System.Drawing.Point(35, 35)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(820, 391)
        Me.GroupBox1.TabIndex = 178
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İhtiyaç Listesi"
        Me.GroupBox1.Visible = False
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(3, 16)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(814, 331)
        Me.DGV1.TabIndex = 1
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.BTN_ListeYazdir)
        Me.Panel7.Controls.Add(Me.BTN_Gizle)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(3, 347)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(814, 41)
        Me.Panel7.TabIndex = 0
        '
        'BTN_ListeYazdir
        '
        Me.BTN_ListeYazdir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTN_ListeYazdir.Image = My.Resources.Resources.rapor
        Me.BTN_ListeYazdir.Location = New System.Drawing.Point(6, 4)
        Me.BTN_ListeYazdir.LookAndFeel.SkinName = "Lilian"
        Me.BTN_ListeYazdir.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_ListeYazdir.Name = "BTN_ListeYazdir"
        Me.BTN_ListeYazdir.Size = New System.Drawing.Size(87, 34)
        Me.BTN_ListeYazdir.TabIndex = 176
        Me.BTN_ListeYazdir.Text = "&Yazdır"
        '
        'BTN_Gizle
        '
        Me.BTN_Gizle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Gizle.Image = My.Resources.Resources.cikis
        Me.BTN_Gizle.Location = New System.Drawing.Point(723, 4)
        Me.BTN_Gizle.LookAndFeel.SkinName = "Lilian"
        Me.BTN_Gizle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_Gizle.Name = "BTN_Gizle"
        Me.BTN_Gizle.Size = New System.Drawing.Size(87, 34)
        Me.BTN_Gizle.TabIndex = 3
        Me.BTN_Gizle.Text = "&Geri Dön"
        '
        'B_TAMAM
        '
        Me.B_TAMAM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_TAMAM.Appearance.Options.UseTextOptions = True
        Me.B_TAMAM.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.B_TAMAM.Image = My.Resources.Resources.ekle
        Me.B_TAMAM.Location = New System.Drawing.Point(776, 170)
        Me.B_TAMAM.LookAndFeel.SkinName = "Lilian"
        Me.B_TAMAM.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_TAMAM.Name = "B_TAMAM"
        Me.B_TAMAM.Size = New System.Drawing.Size(157, 36)
        Me.B_TAMAM.TabIndex = 177
        Me.B_TAMAM.Text = "&Üretim Tamamlandı"
        '
        'C_depo
        '
        Me.C_depo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.C_depo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.C_depo.Location = New System.Drawing.Point(435, 92)
        Me.C_depo.Name = "C_depo"
        Me.C_depo.Size = New System.Drawing.Size(498, 21)
        Me.C_depo.TabIndex = 7
        '
        'G_depo
        '
        Me.G_depo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.G_depo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.G_depo.Location = New System.Drawing.Point(435, 66)
        Me.G_depo.Name = "G_depo"
        Me.G_depo.Size = New System.Drawing.Size(499, 21)
        Me.G_depo.TabIndex = 6
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(326, 95)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 20)
        Me.Label19.TabIndex = 159
        Me.Label19.Text = "Sarfiyat Deposu"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(326, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 20)
        Me.Label8.TabIndex = 158
        Me.Label8.Text = "Giriş Deposu"
        '
        'LBL_KOD
        '
        Me.LBL_KOD.Location = New System.Drawing.Point(10, 12)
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
        Me.TM_KOD.Location = New System.Drawing.Point(120, 12)
        Me.TM_KOD.Name = "TM_KOD"
        Me.TM_KOD.Size = New System.Drawing.Size(813, 24)
        Me.TM_KOD.TabIndex = 0
        '
        'LBL_ADI
        '
        Me.LBL_ADI.Location = New System.Drawing.Point(10, 37)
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
        Me.TM_ADI.Location = New System.Drawing.Point(120, 37)
        Me.TM_ADI.Name = "TM_ADI"
        Me.TM_ADI.Size = New System.Drawing.Size(813, 24)
        Me.TM_ADI.TabIndex = 1
        '
        'LBL_TAR
        '
        Me.LBL_TAR.Location = New System.Drawing.Point(10, 65)
        Me.LBL_TAR.Name = "LBL_TAR"
        Me.LBL_TAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TAR.TabIndex = 8
        Me.LBL_TAR.Text = "Tarih"
        Me.LBL_TAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_TAR
        '
        Me.TB_TAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_TAR.BackColor = System.Drawing.Color.White
        Me.TB_TAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_TAR.Location = New System.Drawing.Point(120, 65)
        Me.TB_TAR.Name = "TB_TAR"
        Me.TB_TAR.Size = New System.Drawing.Size(200, 23)
        Me.TB_TAR.TabIndex = 2
        '
        'LBL_CID
        '
        Me.LBL_CID.Location = New System.Drawing.Point(10, 118)
        Me.LBL_CID.Name = "LBL_CID"
        Me.LBL_CID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_CID.TabIndex = 8
        Me.LBL_CID.Text = "Cari Hesap"
        Me.LBL_CID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_CID
        '
        Me.TB_CID.BackColor = System.Drawing.Color.White
        Me.TB_CID.Location = New System.Drawing.Point(120, 118)
        Me.TB_CID.Name = "TB_CID"
        Me.TB_CID.Size = New System.Drawing.Size(149, 24)
        Me.TB_CID.TabIndex = 4
        '
        'BT_CID
        '
        Me.BT_CID.Location = New System.Drawing.Point(270, 118)
        Me.BT_CID.LookAndFeel.SkinName = "Lilian"
        Me.BT_CID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_CID.Name = "BT_CID"
        Me.BT_CID.Size = New System.Drawing.Size(50, 24)
        Me.BT_CID.TabIndex = 4
        Me.BT_CID.Text = "..."
        '
        'LB_CID
        '
        Me.LB_CID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_CID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_CID.Location = New System.Drawing.Point(321, 118)
        Me.LB_CID.Name = "LB_CID"
        Me.LB_CID.Size = New System.Drawing.Size(612, 24)
        Me.LB_CID.TabIndex = 8
        Me.LB_CID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_UAID
        '
        Me.LBL_UAID.Location = New System.Drawing.Point(10, 143)
        Me.LBL_UAID.Name = "LBL_UAID"
        Me.LBL_UAID.Size = New System.Drawing.Size(100, 20)
        Me.LBL_UAID.TabIndex = 8
        Me.LBL_UAID.Text = "Üretim Reçetesi"
        Me.LBL_UAID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_UAID
        '
        Me.TB_UAID.BackColor = System.Drawing.Color.White
        Me.TB_UAID.Location = New System.Drawing.Point(120, 143)
        Me.TB_UAID.Name = "TB_UAID"
        Me.TB_UAID.Size = New System.Drawing.Size(149, 24)
        Me.TB_UAID.TabIndex = 5
        '
        'BT_UAID
        '
        Me.BT_UAID.Location = New System.Drawing.Point(270, 143)
        Me.BT_UAID.LookAndFeel.SkinName = "Lilian"
        Me.BT_UAID.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_UAID.Name = "BT_UAID"
        Me.BT_UAID.Size = New System.Drawing.Size(50, 24)
        Me.BT_UAID.TabIndex = 5
        Me.BT_UAID.Text = "..."
        '
        'LB_UAID
        '
        Me.LB_UAID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LB_UAID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LB_UAID.Location = New System.Drawing.Point(321, 143)
        Me.LB_UAID.Name = "LB_UAID"
        Me.LB_UAID.Size = New System.Drawing.Size(612, 24)
        Me.LB_UAID.TabIndex = 8
        Me.LB_UAID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_MIKTAR
        '
        Me.LBL_MIKTAR.Location = New System.Drawing.Point(10, 90)
        Me.LBL_MIKTAR.Name = "LBL_MIKTAR"
        Me.LBL_MIKTAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_MIKTAR.TabIndex = 8
        Me.LBL_MIKTAR.Text = "Üretim Miktarı"
        Me.LBL_MIKTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TN_MIKTAR
        '
        Me.TN_MIKTAR.BackColor = System.Drawing.Color.White
        Me.TN_MIKTAR.Location = New System.Drawing.Point(120, 89)
        Me.TN_MIKTAR.Name = "TN_MIKTAR"
        Me.TN_MIKTAR.Size = New System.Drawing.Size(200, 24)
        Me.TN_MIKTAR.TabIndex = 3
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(2, 211)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(931, 260)
        Me.XGrid2.TabIndex = 0
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.BTN_IHTIYAC)
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.B_KAYDET)
        Me.Panel6.Controls.Add(Me.B_YENI)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 512)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(939, 56)
        Me.Panel6.TabIndex = 2
        '
        'BTN_IHTIYAC
        '
        Me.BTN_IHTIYAC.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BTN_IHTIYAC.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BTN_IHTIYAC.Appearance.Options.UseFont = True
        Me.BTN_IHTIYAC.Appearance.Options.UseForeColor = True
        Me.BTN_IHTIYAC.Image = CType(resources.GetObject("BTN_IHTIYAC.Image"), System.Drawing.Image)
        Me.BTN_IHTIYAC.Location = New System.Drawing.Point(662, 2)
        Me.BTN_IHTIYAC.LookAndFeel.SkinName = "Lilian"
        Me.BTN_IHTIYAC.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_IHTIYAC.Name = "BTN_IHTIYAC"
        Me.BTN_IHTIYAC.Size = New System.Drawing.Size(123, 49)
        Me.BTN_IHTIYAC.TabIndex = 177
        Me.BTN_IHTIYAC.Text = "&İhtiyaç Listesi"
        '
        'B_KAPAT
        '
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(835, 2)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(101, 49)
        Me.B_KAPAT.TabIndex = 2
        Me.B_KAPAT.Text = "&Geri Dön"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(448, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "0"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(448, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Kalan Miktar"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(316, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "0"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.B_KAYDET.TabIndex = 1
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
        Me.B_YENI.TabIndex = 0
        Me.B_YENI.Text = "&Yeni"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(316, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Gerçekleşen Miktar"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Panel4.Size = New System.Drawing.Size(939, 31)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(821, 1)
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
        Me.LinkLabel1.Location = New System.Drawing.Point(861, 6)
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
        Me.KKON.Size = New System.Drawing.Size(937, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CMS1
        '
        Me.CMS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.CMS1.Name = "CMS1"
        Me.CMS1.Size = New System.Drawing.Size(140, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.ToolStripMenuItem1.Text = "Yazdır"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.ToolStripMenuItem2.Text = "Detay Yazdır"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(139, 22)
        Me.ToolStripMenuItem3.Text = "Çıkış"
        '
        'URETIM_PLANLAMA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(953, 597)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "URETIM_PLANLAMA"
        Me.Text = "Üretim Planlama"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS1.ResumeLayout(False)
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
    Friend WithEvents LBL_TAR As System.Windows.Forms.Label
    Friend WithEvents TB_TAR As eyaz.TbTarih
    Friend WithEvents LBL_CID As System.Windows.Forms.Label
    Friend WithEvents TB_CID As eyaz.Tmetin
    Friend WithEvents BT_CID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_CID As System.Windows.Forms.Label
    Friend WithEvents LBL_UAID As System.Windows.Forms.Label
    Friend WithEvents TB_UAID As eyaz.Tmetin
    Friend WithEvents BT_UAID As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LB_UAID As System.Windows.Forms.Label
    Friend WithEvents LBL_MIKTAR As System.Windows.Forms.Label
    Friend WithEvents TN_MIKTAR As eyaz.TNsayi
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C_depo As System.Windows.Forms.ComboBox
    Friend WithEvents G_depo As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
End Class
