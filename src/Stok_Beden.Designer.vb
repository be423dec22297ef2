Partial Class Stok_Beden
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Stok_Beden))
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
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.Tm_Arama = New eyaz.Tmetin()
        Me.CB_Kriter = New System.Windows.Forms.ComboBox()
        Me.CB_Alanlar = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LBL_KOD = New System.Windows.Forms.Label()
        Me.TM_KOD = New eyaz.Tmetin()
        Me.LBL_ADI = New System.Windows.Forms.Label()
        Me.TM_ADI = New eyaz.Tmetin()
        Me.LBL_BED1 = New System.Windows.Forms.Label()
        Me.TM_BED1 = New eyaz.Tmetin()
        Me.LBL_BED2 = New System.Windows.Forms.Label()
        Me.TM_BED2 = New eyaz.Tmetin()
        Me.LBL_BED3 = New System.Windows.Forms.Label()
        Me.TM_BED3 = New eyaz.Tmetin()
        Me.LBL_BED4 = New System.Windows.Forms.Label()
        Me.TM_BED4 = New eyaz.Tmetin()
        Me.LBL_BED5 = New System.Windows.Forms.Label()
        Me.TM_BED5 = New eyaz.Tmetin()
        Me.LBL_BED6 = New System.Windows.Forms.Label()
        Me.TM_BED6 = New eyaz.Tmetin()
        Me.LBL_BED7 = New System.Windows.Forms.Label()
        Me.TM_BED7 = New eyaz.Tmetin()
        Me.LBL_BED8 = New System.Windows.Forms.Label()
        Me.TM_BED8 = New eyaz.Tmetin()
        Me.LBL_BED9 = New System.Windows.Forms.Label()
        Me.TM_BED9 = New eyaz.Tmetin()
        Me.LBL_BED10 = New System.Windows.Forms.Label()
        Me.TM_BED10 = New eyaz.Tmetin()
        Me.LBL_BED11 = New System.Windows.Forms.Label()
        Me.TM_BED11 = New eyaz.Tmetin()
        Me.LBL_BED12 = New System.Windows.Forms.Label()
        Me.TM_BED12 = New eyaz.Tmetin()
        Me.LBL_BED13 = New System.Windows.Forms.Label()
        Me.TM_BED13 = New eyaz.Tmetin()
        Me.LBL_BED14 = New System.Windows.Forms.Label()
        Me.TM_BED14 = New eyaz.Tmetin()
        Me.LBL_BED15 = New System.Windows.Forms.Label()
        Me.TM_BED15 = New eyaz.Tmetin()
        Me.LBL_BED16 = New System.Windows.Forms.Label()
        Me.TM_BED16 = New eyaz.Tmetin()
        Me.LBL_BED17 = New System.Windows.Forms.Label()
        Me.TM_BED17 = New eyaz.Tmetin()
        Me.LBL_BED18 = New System.Windows.Forms.Label()
        Me.TM_BED18 = New eyaz.Tmetin()
        Me.LBL_BED19 = New System.Windows.Forms.Label()
        Me.TM_BED19 = New eyaz.Tmetin()
        Me.LBL_BED20 = New System.Windows.Forms.Label()
        Me.TM_BED20 = New eyaz.Tmetin()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Chb_Sgir = New System.Windows.Forms.CheckBox()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'TabControl1
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(884, 526)
        Me.TabControl1.TabIndex = 0
        'TabPage1
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(876, 500)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        'Panel2
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(870, 383)
        Me.Panel2.TabIndex = 3
        'XGrid1
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(868, 381)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        'Panel3
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.B_SEC)
        Me.Panel3.Controls.Add(Me.B_CIKIS)
        Me.Panel3.Controls.Add(Me.B_INCELE)
        Me.Panel3.Controls.Add(Me.B_SIL)
        Me.Panel3.Controls.Add(Me.B_YAZDIR)
        Me.Panel3.Controls.Add(Me.B_DUZELT)
        Me.Panel3.Controls.Add(Me.B_EKLE)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 443)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(870, 54)
        Me.Panel3.TabIndex = 2
        'B_SEC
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
        'B_CIKIS
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(767, 1)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(101, 49)
        Me.B_CIKIS.TabIndex = 172
        Me.B_CIKIS.Text = "Çıkış"
        'B_INCELE
        Me.B_INCELE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_INCELE.Image = My.Resources.Resources.duzelt
        Me.B_INCELE.Location = New System.Drawing.Point(317, 1)
        Me.B_INCELE.LookAndFeel.SkinName = "Lilian"
        Me.B_INCELE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_INCELE.Name = "B_INCELE"
        Me.B_INCELE.Size = New System.Drawing.Size(101, 49)
        Me.B_INCELE.TabIndex = 177
        Me.B_INCELE.Text = "&İncele"
        'B_SIL
        Me.B_SIL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_SIL.Image = My.Resources.Resources.sil
        Me.B_SIL.Location = New System.Drawing.Point(560, 1)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(101, 49)
        Me.B_SIL.TabIndex = 176
        Me.B_SIL.Text = "Sil"
        'B_YAZDIR
        Me.B_YAZDIR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YAZDIR.Image = My.Resources.Resources.rapor
        Me.B_YAZDIR.Location = New System.Drawing.Point(423, 1)
        Me.B_YAZDIR.LookAndFeel.SkinName = "Lilian"
        Me.B_YAZDIR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YAZDIR.Name = "B_YAZDIR"
        Me.B_YAZDIR.Size = New System.Drawing.Size(101, 49)
        Me.B_YAZDIR.TabIndex = 175
        Me.B_YAZDIR.Text = "&Yazdır"
        'B_DUZELT
        Me.B_DUZELT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_DUZELT.Image = My.Resources.Resources.duzelt
        Me.B_DUZELT.Location = New System.Drawing.Point(212, 1)
        Me.B_DUZELT.LookAndFeel.SkinName = "Lilian"
        Me.B_DUZELT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DUZELT.Name = "B_DUZELT"
        Me.B_DUZELT.Size = New System.Drawing.Size(101, 49)
        Me.B_DUZELT.TabIndex = 174
        Me.B_DUZELT.Text = "&Düzelt"
        'B_EKLE
        Me.B_EKLE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_EKLE.Image = My.Resources.Resources.ekle
        Me.B_EKLE.Location = New System.Drawing.Point(107, 1)
        Me.B_EKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(101, 49)
        Me.B_EKLE.TabIndex = 173
        Me.B_EKLE.Text = "&Ekle"
        'Panel1
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Panel1.Size = New System.Drawing.Size(870, 57)
        Me.Panel1.TabIndex = 0
        'B_BUL
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(767, 4)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(101, 49)
        Me.B_BUL.TabIndex = 10
        Me.B_BUL.Text = "&Bul"
        'Tm_Arama
        Me.Tm_Arama.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tm_Arama.BackColor = System.Drawing.Color.White
        Me.Tm_Arama.Location = New System.Drawing.Point(275, 26)
        Me.Tm_Arama.Name = "Tm_Arama"
        Me.Tm_Arama.Size = New System.Drawing.Size(486, 24)
        Me.Tm_Arama.TabIndex = 16
        'CB_Kriter
        Me.CB_Kriter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Kriter.FormattingEnabled = True
        Me.CB_Kriter.Location = New System.Drawing.Point(170, 27)
        Me.CB_Kriter.Name = "CB_Kriter"
        Me.CB_Kriter.Size = New System.Drawing.Size(99, 21)
        Me.CB_Kriter.TabIndex = 15
        'CB_Alanlar
        Me.CB_Alanlar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Alanlar.FormattingEnabled = True
        Me.CB_Alanlar.Location = New System.Drawing.Point(7, 27)
        Me.CB_Alanlar.Name = "CB_Alanlar"
        Me.CB_Alanlar.Size = New System.Drawing.Size(157, 21)
        Me.CB_Alanlar.TabIndex = 14
        'Label3
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(275, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(486, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Aranılan İfade"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label2
        Me.Label2.Location = New System.Drawing.Point(170, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Kriter"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label1
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Arama Yapılacak Alan Seçimi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TabPage2
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(876, 500)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        'Panel5
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.LBL_KOD)
        Me.Panel5.Controls.Add(Me.TM_KOD)
        Me.Panel5.Controls.Add(Me.LBL_ADI)
        Me.Panel5.Controls.Add(Me.TM_ADI)
        Me.Panel5.Controls.Add(Me.LBL_BED1)
        Me.Panel5.Controls.Add(Me.TM_BED1)
        Me.Panel5.Controls.Add(Me.LBL_BED2)
        Me.Panel5.Controls.Add(Me.TM_BED2)
        Me.Panel5.Controls.Add(Me.LBL_BED3)
        Me.Panel5.Controls.Add(Me.TM_BED3)
        Me.Panel5.Controls.Add(Me.LBL_BED4)
        Me.Panel5.Controls.Add(Me.TM_BED4)
        Me.Panel5.Controls.Add(Me.LBL_BED5)
        Me.Panel5.Controls.Add(Me.TM_BED5)
        Me.Panel5.Controls.Add(Me.LBL_BED6)
        Me.Panel5.Controls.Add(Me.TM_BED6)
        Me.Panel5.Controls.Add(Me.LBL_BED7)
        Me.Panel5.Controls.Add(Me.TM_BED7)
        Me.Panel5.Controls.Add(Me.LBL_BED8)
        Me.Panel5.Controls.Add(Me.TM_BED8)
        Me.Panel5.Controls.Add(Me.LBL_BED9)
        Me.Panel5.Controls.Add(Me.TM_BED9)
        Me.Panel5.Controls.Add(Me.LBL_BED10)
        Me.Panel5.Controls.Add(Me.TM_BED10)
        Me.Panel5.Controls.Add(Me.LBL_BED11)
        Me.Panel5.Controls.Add(Me.TM_BED11)
        Me.Panel5.Controls.Add(Me.LBL_BED12)
        Me.Panel5.Controls.Add(Me.TM_BED12)
        Me.Panel5.Controls.Add(Me.LBL_BED13)
        Me.Panel5.Controls.Add(Me.TM_BED13)
        Me.Panel5.Controls.Add(Me.LBL_BED14)
        Me.Panel5.Controls.Add(Me.TM_BED14)
        Me.Panel5.Controls.Add(Me.LBL_BED15)
        Me.Panel5.Controls.Add(Me.TM_BED15)
        Me.Panel5.Controls.Add(Me.LBL_BED16)
        Me.Panel5.Controls.Add(Me.TM_BED16)
        Me.Panel5.Controls.Add(Me.LBL_BED17)
        Me.Panel5.Controls.Add(Me.TM_BED17)
        Me.Panel5.Controls.Add(Me.LBL_BED18)
        Me.Panel5.Controls.Add(Me.TM_BED18)
        Me.Panel5.Controls.Add(Me.LBL_BED19)
        Me.Panel5.Controls.Add(Me.TM_BED19)
        Me.Panel5.Controls.Add(Me.LBL_BED20)
        Me.Panel5.Controls.Add(Me.TM_BED20)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(870, 407)
        Me.Panel5.TabIndex = 3
        'LBL_KOD
        Me.LBL_KOD.Location = New System.Drawing.Point(10, 25)
        Me.LBL_KOD.Name = "LBL_KOD"
        Me.LBL_KOD.Size = New System.Drawing.Size(100, 20)
        Me.LBL_KOD.TabIndex = 8
        Me.LBL_KOD.Text = "Kodu"
        Me.LBL_KOD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_KOD
        Me.TM_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_KOD.BackColor = System.Drawing.Color.White
        Me.TM_KOD.Location = New System.Drawing.Point(120, 25)
        Me.TM_KOD.Name = "TM_KOD"
        Me.TM_KOD.Size = New System.Drawing.Size(548, 24)
        Me.TM_KOD.TabIndex = 0
        'LBL_ADI
        Me.LBL_ADI.Location = New System.Drawing.Point(10, 50)
        Me.LBL_ADI.Name = "LBL_ADI"
        Me.LBL_ADI.Size = New System.Drawing.Size(100, 20)
        Me.LBL_ADI.TabIndex = 8
        Me.LBL_ADI.Text = "Adı"
        Me.LBL_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_ADI
        Me.TM_ADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_ADI.BackColor = System.Drawing.Color.White
        Me.TM_ADI.Location = New System.Drawing.Point(120, 50)
        Me.TM_ADI.Name = "TM_ADI"
        Me.TM_ADI.Size = New System.Drawing.Size(548, 24)
        Me.TM_ADI.TabIndex = 1
        'LBL_BED1
        Me.LBL_BED1.Location = New System.Drawing.Point(10, 75)
        Me.LBL_BED1.Name = "LBL_BED1"
        Me.LBL_BED1.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED1.TabIndex = 8
        Me.LBL_BED1.Text = "Beden1"
        Me.LBL_BED1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED1
        Me.TM_BED1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED1.BackColor = System.Drawing.Color.White
        Me.TM_BED1.Location = New System.Drawing.Point(120, 75)
        Me.TM_BED1.Name = "TM_BED1"
        Me.TM_BED1.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED1.TabIndex = 2
        'LBL_BED2
        Me.LBL_BED2.Location = New System.Drawing.Point(10, 100)
        Me.LBL_BED2.Name = "LBL_BED2"
        Me.LBL_BED2.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED2.TabIndex = 8
        Me.LBL_BED2.Text = "Beden2"
        Me.LBL_BED2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED2
        Me.TM_BED2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED2.BackColor = System.Drawing.Color.White
        Me.TM_BED2.Location = New System.Drawing.Point(120, 100)
        Me.TM_BED2.Name = "TM_BED2"
        Me.TM_BED2.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED2.TabIndex = 3
        'LBL_BED3
        Me.LBL_BED3.Location = New System.Drawing.Point(10, 125)
        Me.LBL_BED3.Name = "LBL_BED3"
        Me.LBL_BED3.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED3.TabIndex = 8
        Me.LBL_BED3.Text = "Beden3"
        Me.LBL_BED3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED3
        Me.TM_BED3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED3.BackColor = System.Drawing.Color.White
        Me.TM_BED3.Location = New System.Drawing.Point(120, 125)
        Me.TM_BED3.Name = "TM_BED3"
        Me.TM_BED3.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED3.TabIndex = 4
        'LBL_BED4
        Me.LBL_BED4.Location = New System.Drawing.Point(10, 150)
        Me.LBL_BED4.Name = "LBL_BED4"
        Me.LBL_BED4.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED4.TabIndex = 8
        Me.LBL_BED4.Text = "Beden4"
        Me.LBL_BED4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED4
        Me.TM_BED4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED4.BackColor = System.Drawing.Color.White
        Me.TM_BED4.Location = New System.Drawing.Point(120, 150)
        Me.TM_BED4.Name = "TM_BED4"
        Me.TM_BED4.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED4.TabIndex = 5
        'LBL_BED5
        Me.LBL_BED5.Location = New System.Drawing.Point(10, 175)
        Me.LBL_BED5.Name = "LBL_BED5"
        Me.LBL_BED5.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED5.TabIndex = 8
        Me.LBL_BED5.Text = "Beden5"
        Me.LBL_BED5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED5
        Me.TM_BED5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED5.BackColor = System.Drawing.Color.White
        Me.TM_BED5.Location = New System.Drawing.Point(120, 175)
        Me.TM_BED5.Name = "TM_BED5"
        Me.TM_BED5.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED5.TabIndex = 6
        'LBL_BED6
        Me.LBL_BED6.Location = New System.Drawing.Point(10, 200)
        Me.LBL_BED6.Name = "LBL_BED6"
        Me.LBL_BED6.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED6.TabIndex = 8
        Me.LBL_BED6.Text = "Beden6"
        Me.LBL_BED6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED6
        Me.TM_BED6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED6.BackColor = System.Drawing.Color.White
        Me.TM_BED6.Location = New System.Drawing.Point(120, 200)
        Me.TM_BED6.Name = "TM_BED6"
        Me.TM_BED6.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED6.TabIndex = 7
        'LBL_BED7
        Me.LBL_BED7.Location = New System.Drawing.Point(10, 225)
        Me.LBL_BED7.Name = "LBL_BED7"
        Me.LBL_BED7.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED7.TabIndex = 8
        Me.LBL_BED7.Text = "Beden7"
        Me.LBL_BED7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED7
        Me.TM_BED7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED7.BackColor = System.Drawing.Color.White
        Me.TM_BED7.Location = New System.Drawing.Point(120, 225)
        Me.TM_BED7.Name = "TM_BED7"
        Me.TM_BED7.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED7.TabIndex = 8
        'LBL_BED8
        Me.LBL_BED8.Location = New System.Drawing.Point(10, 250)
        Me.LBL_BED8.Name = "LBL_BED8"
        Me.LBL_BED8.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED8.TabIndex = 8
        Me.LBL_BED8.Text = "Beden8"
        Me.LBL_BED8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED8
        Me.TM_BED8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED8.BackColor = System.Drawing.Color.White
        Me.TM_BED8.Location = New System.Drawing.Point(120, 250)
        Me.TM_BED8.Name = "TM_BED8"
        Me.TM_BED8.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED8.TabIndex = 9
        'LBL_BED9
        Me.LBL_BED9.Location = New System.Drawing.Point(10, 275)
        Me.LBL_BED9.Name = "LBL_BED9"
        Me.LBL_BED9.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED9.TabIndex = 8
        Me.LBL_BED9.Text = "Beden9"
        Me.LBL_BED9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED9
        Me.TM_BED9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED9.BackColor = System.Drawing.Color.White
        Me.TM_BED9.Location = New System.Drawing.Point(120, 275)
        Me.TM_BED9.Name = "TM_BED9"
        Me.TM_BED9.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED9.TabIndex = 10
        'LBL_BED10
        Me.LBL_BED10.Location = New System.Drawing.Point(10, 300)
        Me.LBL_BED10.Name = "LBL_BED10"
        Me.LBL_BED10.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED10.TabIndex = 8
        Me.LBL_BED10.Text = "Beden10"
        Me.LBL_BED10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED10
        Me.TM_BED10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED10.BackColor = System.Drawing.Color.White
        Me.TM_BED10.Location = New System.Drawing.Point(120, 300)
        Me.TM_BED10.Name = "TM_BED10"
        Me.TM_BED10.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED10.TabIndex = 11
        'LBL_BED11
        Me.LBL_BED11.Location = New System.Drawing.Point(10, 325)
        Me.LBL_BED11.Name = "LBL_BED11"
        Me.LBL_BED11.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED11.TabIndex = 8
        Me.LBL_BED11.Text = "Beden11"
        Me.LBL_BED11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED11
        Me.TM_BED11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED11.BackColor = System.Drawing.Color.White
        Me.TM_BED11.Location = New System.Drawing.Point(120, 325)
        Me.TM_BED11.Name = "TM_BED11"
        Me.TM_BED11.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED11.TabIndex = 12
        'LBL_BED12
        Me.LBL_BED12.Location = New System.Drawing.Point(10, 350)
        Me.LBL_BED12.Name = "LBL_BED12"
        Me.LBL_BED12.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED12.TabIndex = 8
        Me.LBL_BED12.Text = "Beden12"
        Me.LBL_BED12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED12
        Me.TM_BED12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED12.BackColor = System.Drawing.Color.White
        Me.TM_BED12.Location = New System.Drawing.Point(120, 350)
        Me.TM_BED12.Name = "TM_BED12"
        Me.TM_BED12.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED12.TabIndex = 13
        'LBL_BED13
        Me.LBL_BED13.Location = New System.Drawing.Point(10, 375)
        Me.LBL_BED13.Name = "LBL_BED13"
        Me.LBL_BED13.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED13.TabIndex = 8
        Me.LBL_BED13.Text = "Beden13"
        Me.LBL_BED13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED13
        Me.TM_BED13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED13.BackColor = System.Drawing.Color.White
        Me.TM_BED13.Location = New System.Drawing.Point(120, 375)
        Me.TM_BED13.Name = "TM_BED13"
        Me.TM_BED13.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED13.TabIndex = 14
        'LBL_BED14
        Me.LBL_BED14.Location = New System.Drawing.Point(10, 400)
        Me.LBL_BED14.Name = "LBL_BED14"
        Me.LBL_BED14.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED14.TabIndex = 8
        Me.LBL_BED14.Text = "Beden14"
        Me.LBL_BED14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED14
        Me.TM_BED14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED14.BackColor = System.Drawing.Color.White
        Me.TM_BED14.Location = New System.Drawing.Point(120, 400)
        Me.TM_BED14.Name = "TM_BED14"
        Me.TM_BED14.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED14.TabIndex = 15
        'LBL_BED15
        Me.LBL_BED15.Location = New System.Drawing.Point(10, 425)
        Me.LBL_BED15.Name = "LBL_BED15"
        Me.LBL_BED15.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED15.TabIndex = 8
        Me.LBL_BED15.Text = "Beden15"
        Me.LBL_BED15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED15
        Me.TM_BED15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED15.BackColor = System.Drawing.Color.White
        Me.TM_BED15.Location = New System.Drawing.Point(120, 425)
        Me.TM_BED15.Name = "TM_BED15"
        Me.TM_BED15.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED15.TabIndex = 16
        'LBL_BED16
        Me.LBL_BED16.Location = New System.Drawing.Point(10, 450)
        Me.LBL_BED16.Name = "LBL_BED16"
        Me.LBL_BED16.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED16.TabIndex = 8
        Me.LBL_BED16.Text = "Beden16"
        Me.LBL_BED16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED16
        Me.TM_BED16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED16.BackColor = System.Drawing.Color.White
        Me.TM_BED16.Location = New System.Drawing.Point(120, 450)
        Me.TM_BED16.Name = "TM_BED16"
        Me.TM_BED16.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED16.TabIndex = 17
        'LBL_BED17
        Me.LBL_BED17.Location = New System.Drawing.Point(10, 475)
        Me.LBL_BED17.Name = "LBL_BED17"
        Me.LBL_BED17.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED17.TabIndex = 8
        Me.LBL_BED17.Text = "Beden17"
        Me.LBL_BED17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED17
        Me.TM_BED17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED17.BackColor = System.Drawing.Color.White
        Me.TM_BED17.Location = New System.Drawing.Point(120, 475)
        Me.TM_BED17.Name = "TM_BED17"
        Me.TM_BED17.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED17.TabIndex = 18
        'LBL_BED18
        Me.LBL_BED18.Location = New System.Drawing.Point(10, 500)
        Me.LBL_BED18.Name = "LBL_BED18"
        Me.LBL_BED18.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED18.TabIndex = 8
        Me.LBL_BED18.Text = "Beden18"
        Me.LBL_BED18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED18
        Me.TM_BED18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED18.BackColor = System.Drawing.Color.White
        Me.TM_BED18.Location = New System.Drawing.Point(120, 500)
        Me.TM_BED18.Name = "TM_BED18"
        Me.TM_BED18.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED18.TabIndex = 19
        'LBL_BED19
        Me.LBL_BED19.Location = New System.Drawing.Point(10, 525)
        Me.LBL_BED19.Name = "LBL_BED19"
        Me.LBL_BED19.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED19.TabIndex = 8
        Me.LBL_BED19.Text = "Beden19"
        Me.LBL_BED19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED19
        Me.TM_BED19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED19.BackColor = System.Drawing.Color.White
        Me.TM_BED19.Location = New System.Drawing.Point(120, 525)
        Me.TM_BED19.Name = "TM_BED19"
        Me.TM_BED19.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED19.TabIndex = 20
        'LBL_BED20
        Me.LBL_BED20.Location = New System.Drawing.Point(10, 550)
        Me.LBL_BED20.Name = "LBL_BED20"
        Me.LBL_BED20.Size = New System.Drawing.Size(100, 20)
        Me.LBL_BED20.TabIndex = 8
        Me.LBL_BED20.Text = "Beden20"
        Me.LBL_BED20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TM_BED20
        Me.TM_BED20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM_BED20.BackColor = System.Drawing.Color.White
        Me.TM_BED20.Location = New System.Drawing.Point(120, 550)
        Me.TM_BED20.Name = "TM_BED20"
        Me.TM_BED20.Size = New System.Drawing.Size(548, 24)
        Me.TM_BED20.TabIndex = 21
        'Panel6
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Chb_Sgir)
        Me.Panel6.Controls.Add(Me.B_KAYDET)
        Me.Panel6.Controls.Add(Me.B_YENI)
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 441)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(870, 56)
        Me.Panel6.TabIndex = 2
        'Chb_Sgir
        Me.Chb_Sgir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Chb_Sgir.AutoSize = True
        Me.Chb_Sgir.Location = New System.Drawing.Point(223, 19)
        Me.Chb_Sgir.Name = "Chb_Sgir"
        Me.Chb_Sgir.Size = New System.Drawing.Size(81, 17)
        Me.Chb_Sgir.TabIndex = 176
        Me.Chb_Sgir.Text = "Sürekli Giriş"
        Me.Chb_Sgir.UseVisualStyleBackColor = True
        'B_KAYDET
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(110, 2)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(101, 49)
        Me.B_KAYDET.TabIndex = 175
        Me.B_KAYDET.Text = "&Kaydet"
        'B_YENI
        Me.B_YENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YENI.Image = My.Resources.Resources.yenile
        Me.B_YENI.Location = New System.Drawing.Point(3, 2)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(101, 49)
        Me.B_YENI.TabIndex = 174
        Me.B_YENI.Text = "&Yeni"
        'B_KAPAT
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(766, 2)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(101, 49)
        Me.B_KAPAT.TabIndex = 173
        Me.B_KAPAT.Text = "&Geri Dön"
        'Panel4
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.PictureBox1)
        Me.Panel4.Controls.Add(Me.LinkLabel1)
        Me.Panel4.Controls.Add(Me.KKON)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(870, 31)
        Me.Panel4.TabIndex = 0
        'PictureBox1
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(752, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 30)
        Me.PictureBox1.TabIndex = 89
        Me.PictureBox1.TabStop = False
        'LinkLabel1
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(792, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 16)
        Me.LinkLabel1.TabIndex = 88
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        'KKON
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(868, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'Stok_Beden
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(884, 526)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Stok_Beden"
        Me.Text = "Beden Tanımları"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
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
    Friend WithEvents B_EKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_DUZELT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YAZDIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Tm_Arama As eyaz.Tmetin
    Friend WithEvents CB_Kriter As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Alanlar As System.Windows.Forms.ComboBox
    Friend WithEvents B_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_INCELE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SEC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Chb_Sgir As System.Windows.Forms.CheckBox
    Friend WithEvents LBL_KOD As System.Windows.Forms.Label
    Friend WithEvents TM_KOD As eyaz.Tmetin
    Friend WithEvents LBL_ADI As System.Windows.Forms.Label
    Friend WithEvents TM_ADI As eyaz.Tmetin
    Friend WithEvents LBL_BED1 As System.Windows.Forms.Label
    Friend WithEvents TM_BED1 As eyaz.Tmetin
    Friend WithEvents LBL_BED2 As System.Windows.Forms.Label
    Friend WithEvents TM_BED2 As eyaz.Tmetin
    Friend WithEvents LBL_BED3 As System.Windows.Forms.Label
    Friend WithEvents TM_BED3 As eyaz.Tmetin
    Friend WithEvents LBL_BED4 As System.Windows.Forms.Label
    Friend WithEvents TM_BED4 As eyaz.Tmetin
    Friend WithEvents LBL_BED5 As System.Windows.Forms.Label
    Friend WithEvents TM_BED5 As eyaz.Tmetin
    Friend WithEvents LBL_BED6 As System.Windows.Forms.Label
    Friend WithEvents TM_BED6 As eyaz.Tmetin
    Friend WithEvents LBL_BED7 As System.Windows.Forms.Label
    Friend WithEvents TM_BED7 As eyaz.Tmetin
    Friend WithEvents LBL_BED8 As System.Windows.Forms.Label
    Friend WithEvents TM_BED8 As eyaz.Tmetin
    Friend WithEvents LBL_BED9 As System.Windows.Forms.Label
    Friend WithEvents TM_BED9 As eyaz.Tmetin
    Friend WithEvents LBL_BED10 As System.Windows.Forms.Label
End Class
