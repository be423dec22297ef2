Partial Class VIRMAN_GENEL
    Inherits System.Windows.Forms.Form

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIRMAN_GENEL))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YAZDIR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_DUZELT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.Tm_Arama = New eyaz.Tmetin()
        Me.CB_Kriter = New System.Windows.Forms.ComboBox()
        Me.CB_Alanlar = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LBL_KOD = New System.Windows.Forms.Label()
        Me.TB_TAR = New eyaz.TbTarih()
        Me.TM_KOD = New eyaz.Tmetin()
        Me.LBL_TAR = New System.Windows.Forms.Label()
        Me.LBL_ACK = New System.Windows.Forms.Label()
        Me.TM_ACK = New eyaz.Tmetin()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.L_BakiyeT = New System.Windows.Forms.Label()
        Me.L_Bakiye = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.L_Borc = New System.Windows.Forms.Label()
        Me.L_Alacak = New System.Windows.Forms.Label()
        Me.Chb_Sgir = New System.Windows.Forms.CheckBox()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.LBL_BTUT = New System.Windows.Forms.Label()
        Me.LBL_ATUT = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MuhasebeFişiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MuhasebeFişiniYazdırToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.TabControl1.Size = New System.Drawing.Size(1099, 641)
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
        Me.TabPage1.Size = New System.Drawing.Size(1091, 615)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 69)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1085, 489)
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
        Me.XGrid1.Size = New System.Drawing.Size(1083, 487)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.SimpleButton1)
        Me.Panel3.Controls.Add(Me.B_CIKIS)
        Me.Panel3.Controls.Add(Me.B_SIL)
        Me.Panel3.Controls.Add(Me.B_YAZDIR)
        Me.Panel3.Controls.Add(Me.B_DUZELT)
        Me.Panel3.Controls.Add(Me.B_EKLE)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 558)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1085, 54)
        Me.Panel3.TabIndex = 2
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Image = My.Resources.Resources.duzelt
        Me.SimpleButton1.Location = New System.Drawing.Point(324, 1)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(101, 49)
        Me.SimpleButton1.TabIndex = 177
        Me.SimpleButton1.Text = "Fişi Çoğalt"
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(982, 1)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(101, 49)
        Me.B_CIKIS.TabIndex = 172
        Me.B_CIKIS.Text = "Çıkış"
        '
        'B_SIL
        '
        Me.B_SIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_SIL.Image = My.Resources.Resources.sil
        Me.B_SIL.Location = New System.Drawing.Point(442, 1)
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
        Me.B_YAZDIR.Location = New System.Drawing.Point(217, 1)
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
        Me.B_DUZELT.Location = New System.Drawing.Point(111, 1)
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
        Me.B_EKLE.Location = New System.Drawing.Point(5, 1)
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
        Me.Panel1.Controls.Add(Me.TbTarih2)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Controls.Add(Me.Tm_Arama)
        Me.Panel1.Controls.Add(Me.CB_Kriter)
        Me.Panel1.Controls.Add(Me.CB_Alanlar)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1085, 66)
        Me.Panel1.TabIndex = 0
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(115, 33)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(102, 23)
        Me.TbTarih2.TabIndex = 3
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(7, 33)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(102, 23)
        Me.TbTarih1.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Tarih Aralığı"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(982, 11)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(101, 49)
        Me.B_BUL.TabIndex = 10
        Me.B_BUL.Text = "&Bul"
        '
        'Tm_Arama
        '
        Me.Tm_Arama.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tm_Arama.BackColor = System.Drawing.Color.White
        Me.Tm_Arama.Location = New System.Drawing.Point(496, 33)
        Me.Tm_Arama.Name = "Tm_Arama"
        Me.Tm_Arama.Size = New System.Drawing.Size(480, 24)
        Me.Tm_Arama.TabIndex = 16
        '
        'CB_Kriter
        '
        Me.CB_Kriter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Kriter.FormattingEnabled = True
        Me.CB_Kriter.Location = New System.Drawing.Point(391, 34)
        Me.CB_Kriter.Name = "CB_Kriter"
        Me.CB_Kriter.Size = New System.Drawing.Size(99, 21)
        Me.CB_Kriter.TabIndex = 15
        '
        'CB_Alanlar
        '
        Me.CB_Alanlar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Alanlar.FormattingEnabled = True
        Me.CB_Alanlar.Location = New System.Drawing.Point(228, 34)
        Me.CB_Alanlar.Name = "CB_Alanlar"
        Me.CB_Alanlar.Size = New System.Drawing.Size(157, 21)
        Me.CB_Alanlar.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(496, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(480, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Aranılan İfade"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(391, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Kriter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(225, 11)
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
        Me.TabPage2.Size = New System.Drawing.Size(1091, 615)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.XGrid2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1085, 513)
        Me.Panel5.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.LBL_KOD)
        Me.Panel7.Controls.Add(Me.TB_TAR)
        Me.Panel7.Controls.Add(Me.TM_KOD)
        Me.Panel7.Controls.Add(Me.LBL_TAR)
        Me.Panel7.Controls.Add(Me.LBL_ACK)
        Me.Panel7.Controls.Add(Me.TM_ACK)
        Me.Panel7.Controls.Add(Me.B_KAYDET)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1083, 91)
        Me.Panel7.TabIndex = 176
        '
        'LBL_KOD
        '
        Me.LBL_KOD.Location = New System.Drawing.Point(9, 9)
        Me.LBL_KOD.Name = "LBL_KOD"
        Me.LBL_KOD.Size = New System.Drawing.Size(100, 20)
        Me.LBL_KOD.TabIndex = 8
        Me.LBL_KOD.Text = "Kodu"
        Me.LBL_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_TAR
        '
        Me.TB_TAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_TAR.BackColor = System.Drawing.Color.White
        Me.TB_TAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_TAR.Location = New System.Drawing.Point(119, 59)
        Me.TB_TAR.Name = "TB_TAR"
        Me.TB_TAR.Size = New System.Drawing.Size(102, 23)
        Me.TB_TAR.TabIndex = 2
        '
        'TM_KOD
        '
        Me.TM_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_KOD.BackColor = System.Drawing.Color.White
        Me.TM_KOD.Location = New System.Drawing.Point(119, 9)
        Me.TM_KOD.Name = "TM_KOD"
        Me.TM_KOD.Size = New System.Drawing.Size(850, 24)
        Me.TM_KOD.TabIndex = 0
        '
        'LBL_TAR
        '
        Me.LBL_TAR.Location = New System.Drawing.Point(9, 59)
        Me.LBL_TAR.Name = "LBL_TAR"
        Me.LBL_TAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TAR.TabIndex = 8
        Me.LBL_TAR.Text = "Tarih"
        Me.LBL_TAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_ACK
        '
        Me.LBL_ACK.Location = New System.Drawing.Point(9, 34)
        Me.LBL_ACK.Name = "LBL_ACK"
        Me.LBL_ACK.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ACK.TabIndex = 8
        Me.LBL_ACK.Text = "Açıklama"
        Me.LBL_ACK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TM_ACK
        '
        Me.TM_ACK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_ACK.BackColor = System.Drawing.Color.White
        Me.TM_ACK.Location = New System.Drawing.Point(119, 34)
        Me.TM_ACK.Name = "TM_ACK"
        Me.TM_ACK.Size = New System.Drawing.Size(850, 24)
        Me.TM_ACK.TabIndex = 1
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(978, 9)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(98, 49)
        Me.B_KAYDET.TabIndex = 175
        Me.B_KAYDET.Text = "&Kaydet"
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(10, 97)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1069, 409)
        Me.XGrid2.TabIndex = 0
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.L_BakiyeT)
        Me.Panel6.Controls.Add(Me.L_Bakiye)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.BFis_Kaydet)
        Me.Panel6.Controls.Add(Me.L_Borc)
        Me.Panel6.Controls.Add(Me.L_Alacak)
        Me.Panel6.Controls.Add(Me.Chb_Sgir)
        Me.Panel6.Controls.Add(Me.B_YENI)
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Controls.Add(Me.LBL_BTUT)
        Me.Panel6.Controls.Add(Me.LBL_ATUT)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 547)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1085, 65)
        Me.Panel6.TabIndex = 2
        '
        'L_BakiyeT
        '
        Me.L_BakiyeT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_BakiyeT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_BakiyeT.Location = New System.Drawing.Point(936, 31)
        Me.L_BakiyeT.Name = "L_BakiyeT"
        Me.L_BakiyeT.Size = New System.Drawing.Size(24, 24)
        Me.L_BakiyeT.TabIndex = 182
        Me.L_BakiyeT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_Bakiye
        '
        Me.L_Bakiye.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Bakiye.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Bakiye.Location = New System.Drawing.Point(834, 31)
        Me.L_Bakiye.Name = "L_Bakiye"
        Me.L_Bakiye.Size = New System.Drawing.Size(100, 24)
        Me.L_Bakiye.TabIndex = 181
        Me.L_Bakiye.Text = "0.00"
        Me.L_Bakiye.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(834, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 180
        Me.Label6.Text = "Bakiye"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BFis_Kaydet.Appearance.Options.UseForeColor = True
        Me.BFis_Kaydet.Appearance.Options.UseTextOptions = True
        Me.BFis_Kaydet.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.BFis_Kaydet.Image = CType(resources.GetObject("BFis_Kaydet.Image"), System.Drawing.Image)
        Me.BFis_Kaydet.Location = New System.Drawing.Point(12, 6)
        Me.BFis_Kaydet.LookAndFeel.SkinName = "Lilian"
        Me.BFis_Kaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.Size = New System.Drawing.Size(101, 49)
        Me.BFis_Kaydet.TabIndex = 179
        Me.BFis_Kaydet.Text = "&Onayla"
        '
        'L_Borc
        '
        Me.L_Borc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Borc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Borc.Location = New System.Drawing.Point(617, 31)
        Me.L_Borc.Name = "L_Borc"
        Me.L_Borc.Size = New System.Drawing.Size(100, 24)
        Me.L_Borc.TabIndex = 178
        Me.L_Borc.Text = "0.00"
        Me.L_Borc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_Alacak
        '
        Me.L_Alacak.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_Alacak.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Alacak.Location = New System.Drawing.Point(728, 31)
        Me.L_Alacak.Name = "L_Alacak"
        Me.L_Alacak.Size = New System.Drawing.Size(100, 24)
        Me.L_Alacak.TabIndex = 177
        Me.L_Alacak.Text = "0.00"
        Me.L_Alacak.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Chb_Sgir
        '
        Me.Chb_Sgir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chb_Sgir.AutoSize = True
        Me.Chb_Sgir.Location = New System.Drawing.Point(231, 23)
        Me.Chb_Sgir.Name = "Chb_Sgir"
        Me.Chb_Sgir.Size = New System.Drawing.Size(81, 17)
        Me.Chb_Sgir.TabIndex = 176
        Me.Chb_Sgir.Text = "Sürekli Giriş"
        Me.Chb_Sgir.UseVisualStyleBackColor = True
        '
        'B_YENI
        '
        Me.B_YENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YENI.Image = My.Resources.Resources.yenile
        Me.B_YENI.Location = New System.Drawing.Point(118, 6)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(101, 49)
        Me.B_YENI.TabIndex = 174
        Me.B_YENI.Text = "&Yeni"
        '
        'B_KAPAT
        '
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(981, 6)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(101, 49)
        Me.B_KAPAT.TabIndex = 173
        Me.B_KAPAT.Text = "&Geri Dön"
        '
        'LBL_BTUT
        '
        Me.LBL_BTUT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_BTUT.Location = New System.Drawing.Point(617, 6)
        Me.LBL_BTUT.Name = "LBL_BTUT"
        Me.LBL_BTUT.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BTUT.TabIndex = 8
        Me.LBL_BTUT.Text = "Borç"
        Me.LBL_BTUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBL_ATUT
        '
        Me.LBL_ATUT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBL_ATUT.Location = New System.Drawing.Point(728, 6)
        Me.LBL_ATUT.Name = "LBL_ATUT"
        Me.LBL_ATUT.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ATUT.TabIndex = 8
        Me.LBL_ATUT.Text = "Alacak"
        Me.LBL_ATUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Panel4.Size = New System.Drawing.Size(1085, 31)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(967, 1)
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
        Me.LinkLabel1.Location = New System.Drawing.Point(1007, 6)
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
        Me.KKON.Size = New System.Drawing.Size(1083, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MuhasebeFişiToolStripMenuItem, Me.MuhasebeFişiniYazdırToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 48)
        '
        'MuhasebeFişiToolStripMenuItem
        '
        Me.MuhasebeFişiToolStripMenuItem.Name = "MuhasebeFişiToolStripMenuItem"
        Me.MuhasebeFişiToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.MuhasebeFişiToolStripMenuItem.Text = "Muhasebe Fişi"
        '
        'MuhasebeFişiniYazdırToolStripMenuItem
        '
        Me.MuhasebeFişiniYazdırToolStripMenuItem.Name = "MuhasebeFişiniYazdırToolStripMenuItem"
        Me.MuhasebeFişiniYazdırToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.MuhasebeFişiniYazdırToolStripMenuItem.Text = "Muhasebe Fişini Yazdır"
        '
        'VIRMAN_GENEL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1099, 641)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "VIRMAN_GENEL"
        Me.Text = "Çok Amaçlı Virman Fişi"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
