<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cari_Borc_Taksit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cari_Borc_Taksit))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_INCELE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YAZDIR = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Lbl_AraAd = New System.Windows.Forms.Label()
        Me.LbL_AraKod = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Lbl_AFisID = New System.Windows.Forms.Label()
        Me.Lbl_BFisID = New System.Windows.Forms.Label()
        Me.Lbl_AFisTur = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Lbl_BFisTur = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LBl_AD = New System.Windows.Forms.Label()
        Me.Lbl_Kod = New System.Windows.Forms.Label()
        Me.Lbl_Borc = New System.Windows.Forms.Label()
        Me.LBL_a_cari_id = New System.Windows.Forms.Label()
        Me.LBL_TAR = New System.Windows.Forms.Label()
        Me.TB_TAR = New eyaz.TbTarih()
        Me.LBL_TUTAR = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYDET = New DevExpress.XtraEditors.SimpleButton()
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
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(775, 485)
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
        Me.TabPage1.Size = New System.Drawing.Size(767, 459)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(761, 342)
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
        Me.XGrid1.Size = New System.Drawing.Size(759, 340)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.B_CIKIS)
        Me.Panel3.Controls.Add(Me.B_INCELE)
        Me.Panel3.Controls.Add(Me.B_SIL)
        Me.Panel3.Controls.Add(Me.B_YAZDIR)
        Me.Panel3.Controls.Add(Me.B_EKLE)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 402)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(761, 54)
        Me.Panel3.TabIndex = 2
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.ImageOptions.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(658, 1)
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
        Me.B_INCELE.ImageOptions.Image = My.Resources.Resources.duzelt
        Me.B_INCELE.Location = New System.Drawing.Point(0, 1)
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
        Me.B_SIL.ImageOptions.Image = My.Resources.Resources.sil
        Me.B_SIL.Location = New System.Drawing.Point(243, 1)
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
        Me.B_YAZDIR.ImageOptions.Image = My.Resources.Resources.rapor
        Me.B_YAZDIR.Location = New System.Drawing.Point(106, 1)
        Me.B_YAZDIR.LookAndFeel.SkinName = "Lilian"
        Me.B_YAZDIR.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YAZDIR.Name = "B_YAZDIR"
        Me.B_YAZDIR.Size = New System.Drawing.Size(101, 49)
        Me.B_YAZDIR.TabIndex = 175
        Me.B_YAZDIR.Text = "&Yazdır"
        '
        'B_EKLE
        '
        Me.B_EKLE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_EKLE.ImageOptions.Image = My.Resources.Resources.ekle
        Me.B_EKLE.Location = New System.Drawing.Point(448, -1)
        Me.B_EKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(101, 49)
        Me.B_EKLE.TabIndex = 173
        Me.B_EKLE.Text = "&Ekle"
        Me.B_EKLE.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Lbl_AraAd)
        Me.Panel1.Controls.Add(Me.LbL_AraKod)
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(761, 57)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(4, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 20)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Cari Hesap"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_AraAd
        '
        Me.Lbl_AraAd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_AraAd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_AraAd.ForeColor = System.Drawing.Color.DimGray
        Me.Lbl_AraAd.Location = New System.Drawing.Point(230, 19)
        Me.Lbl_AraAd.Name = "Lbl_AraAd"
        Me.Lbl_AraAd.Size = New System.Drawing.Size(418, 20)
        Me.Lbl_AraAd.TabIndex = 13
        Me.Lbl_AraAd.Text = "0"
        Me.Lbl_AraAd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbL_AraKod
        '
        Me.LbL_AraKod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LbL_AraKod.ForeColor = System.Drawing.Color.DimGray
        Me.LbL_AraKod.Location = New System.Drawing.Point(117, 19)
        Me.LbL_AraKod.Name = "LbL_AraKod"
        Me.LbL_AraKod.Size = New System.Drawing.Size(107, 20)
        Me.LbL_AraKod.TabIndex = 12
        Me.LbL_AraKod.Text = "0"
        Me.LbL_AraKod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.ImageOptions.Image = My.Resources.Resources.ara
        Me.B_BUL.Location = New System.Drawing.Point(658, 4)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(101, 49)
        Me.B_BUL.TabIndex = 10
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
        Me.TabPage2.Size = New System.Drawing.Size(767, 459)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.AutoScroll = True
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.TextBox9)
        Me.Panel5.Controls.Add(Me.Lbl_AFisID)
        Me.Panel5.Controls.Add(Me.Lbl_BFisID)
        Me.Panel5.Controls.Add(Me.Lbl_AFisTur)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Lbl_BFisTur)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.LBl_AD)
        Me.Panel5.Controls.Add(Me.Lbl_Kod)
        Me.Panel5.Controls.Add(Me.Lbl_Borc)
        Me.Panel5.Controls.Add(Me.LBL_a_cari_id)
        Me.Panel5.Controls.Add(Me.LBL_TAR)
        Me.Panel5.Controls.Add(Me.TB_TAR)
        Me.Panel5.Controls.Add(Me.LBL_TUTAR)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 34)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(761, 366)
        Me.Panel5.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(200, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 20)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "Açıklama"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(310, 144)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(236, 20)
        Me.TextBox9.TabIndex = 61
        '
        'Lbl_AFisID
        '
        Me.Lbl_AFisID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_AFisID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_AFisID.Location = New System.Drawing.Point(369, 238)
        Me.Lbl_AFisID.Name = "Lbl_AFisID"
        Me.Lbl_AFisID.Size = New System.Drawing.Size(48, 20)
        Me.Lbl_AFisID.TabIndex = 17
        Me.Lbl_AFisID.Text = "0"
        Me.Lbl_AFisID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_AFisID.Visible = False
        '
        'Lbl_BFisID
        '
        Me.Lbl_BFisID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_BFisID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_BFisID.Location = New System.Drawing.Point(369, 214)
        Me.Lbl_BFisID.Name = "Lbl_BFisID"
        Me.Lbl_BFisID.Size = New System.Drawing.Size(48, 20)
        Me.Lbl_BFisID.TabIndex = 16
        Me.Lbl_BFisID.Text = "0"
        Me.Lbl_BFisID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_BFisID.Visible = False
        '
        'Lbl_AFisTur
        '
        Me.Lbl_AFisTur.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_AFisTur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_AFisTur.Location = New System.Drawing.Point(310, 238)
        Me.Lbl_AFisTur.Name = "Lbl_AFisTur"
        Me.Lbl_AFisTur.Size = New System.Drawing.Size(48, 20)
        Me.Lbl_AFisTur.TabIndex = 15
        Me.Lbl_AFisTur.Text = "0"
        Me.Lbl_AFisTur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_AFisTur.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(200, 237)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Alacak Fişi Tur / ID"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Visible = False
        '
        'Lbl_BFisTur
        '
        Me.Lbl_BFisTur.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_BFisTur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_BFisTur.Location = New System.Drawing.Point(310, 214)
        Me.Lbl_BFisTur.Name = "Lbl_BFisTur"
        Me.Lbl_BFisTur.Size = New System.Drawing.Size(48, 20)
        Me.Lbl_BFisTur.TabIndex = 13
        Me.Lbl_BFisTur.Text = "0"
        Me.Lbl_BFisTur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lbl_BFisTur.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(200, 213)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Borç Fişi Tur / ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'LBl_AD
        '
        Me.LBl_AD.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBl_AD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBl_AD.Location = New System.Drawing.Point(423, 91)
        Me.LBl_AD.Name = "LBl_AD"
        Me.LBl_AD.Size = New System.Drawing.Size(123, 20)
        Me.LBl_AD.TabIndex = 11
        Me.LBl_AD.Text = "0"
        Me.LBl_AD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_Kod
        '
        Me.Lbl_Kod.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Kod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Kod.Location = New System.Drawing.Point(310, 91)
        Me.Lbl_Kod.Name = "Lbl_Kod"
        Me.Lbl_Kod.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_Kod.TabIndex = 10
        Me.Lbl_Kod.Text = "0"
        Me.Lbl_Kod.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl_Borc
        '
        Me.Lbl_Borc.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_Borc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_Borc.Location = New System.Drawing.Point(310, 167)
        Me.Lbl_Borc.Name = "Lbl_Borc"
        Me.Lbl_Borc.Size = New System.Drawing.Size(107, 20)
        Me.Lbl_Borc.TabIndex = 9
        Me.Lbl_Borc.Text = "0"
        Me.Lbl_Borc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBL_a_cari_id
        '
        Me.LBL_a_cari_id.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBL_a_cari_id.ForeColor = System.Drawing.Color.DimGray
        Me.LBL_a_cari_id.Location = New System.Drawing.Point(200, 91)
        Me.LBL_a_cari_id.Name = "LBL_a_cari_id"
        Me.LBL_a_cari_id.Size = New System.Drawing.Size(100, 20)
        Me.LBL_a_cari_id.TabIndex = 8
        Me.LBL_a_cari_id.Text = "Kodu"
        Me.LBL_a_cari_id.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBL_TAR
        '
        Me.LBL_TAR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBL_TAR.ForeColor = System.Drawing.Color.DimGray
        Me.LBL_TAR.Location = New System.Drawing.Point(200, 116)
        Me.LBL_TAR.Name = "LBL_TAR"
        Me.LBL_TAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TAR.TabIndex = 8
        Me.LBL_TAR.Text = "Tarih"
        Me.LBL_TAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_TAR
        '
        Me.TB_TAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_TAR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TB_TAR.BackColor = System.Drawing.Color.White
        Me.TB_TAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_TAR.Location = New System.Drawing.Point(310, 116)
        Me.TB_TAR.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TB_TAR.Name = "TB_TAR"
        Me.TB_TAR.Size = New System.Drawing.Size(104, 23)
        Me.TB_TAR.TabIndex = 1
        '
        'LBL_TUTAR
        '
        Me.LBL_TUTAR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LBL_TUTAR.ForeColor = System.Drawing.Color.DimGray
        Me.LBL_TUTAR.Location = New System.Drawing.Point(200, 166)
        Me.LBL_TUTAR.Name = "LBL_TUTAR"
        Me.LBL_TUTAR.Size = New System.Drawing.Size(100, 20)
        Me.LBL_TUTAR.TabIndex = 8
        Me.LBL_TUTAR.Text = "Tutar"
        Me.LBL_TUTAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.SimpleButton1)
        Me.Panel6.Controls.Add(Me.B_KAYDET)
        Me.Panel6.Controls.Add(Me.B_KAPAT)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(3, 400)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(761, 56)
        Me.Panel6.TabIndex = 2
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.ImageOptions.Image = My.Resources.Resources.kaydet
        Me.SimpleButton1.Location = New System.Drawing.Point(111, 1)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(101, 49)
        Me.SimpleButton1.TabIndex = 176
        Me.SimpleButton1.Text = "&Taksitlendir"
        '
        'B_KAYDET
        '
        Me.B_KAYDET.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYDET.ImageOptions.Image = My.Resources.Resources.kaydet
        Me.B_KAYDET.Location = New System.Drawing.Point(4, 1)
        Me.B_KAYDET.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYDET.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYDET.Name = "B_KAYDET"
        Me.B_KAYDET.Size = New System.Drawing.Size(101, 49)
        Me.B_KAYDET.TabIndex = 175
        Me.B_KAYDET.Text = "&Kaydet"
        '
        'B_KAPAT
        '
        Me.B_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_KAPAT.ImageOptions.Image = My.Resources.Resources.cikis
        Me.B_KAPAT.Location = New System.Drawing.Point(657, 2)
        Me.B_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAPAT.Name = "B_KAPAT"
        Me.B_KAPAT.Size = New System.Drawing.Size(101, 49)
        Me.B_KAPAT.TabIndex = 173
        Me.B_KAPAT.Text = "&Geri Dön"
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
        Me.Panel4.Size = New System.Drawing.Size(761, 31)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(643, 1)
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
        Me.LinkLabel1.Location = New System.Drawing.Point(683, 6)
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
        Me.KKON.Size = New System.Drawing.Size(759, 24)
        Me.KKON.TabIndex = 87
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Cari_Borc_Taksit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(775, 485)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Cari_Borc_Taksit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Kalan Borc Yapılandırması"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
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
    Friend WithEvents B_YAZDIR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents B_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYDET As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_INCELE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LBL_a_cari_id As System.Windows.Forms.Label
    Friend WithEvents LBL_TAR As System.Windows.Forms.Label
    Friend WithEvents TB_TAR As eyaz.TbTarih
    Friend WithEvents LBL_TUTAR As System.Windows.Forms.Label
    Friend WithEvents Lbl_Borc As System.Windows.Forms.Label
    Friend WithEvents Lbl_Kod As System.Windows.Forms.Label
    Friend WithEvents LBl_AD As System.Windows.Forms.Label
    Friend WithEvents Lbl_AraAd As System.Windows.Forms.Label
    Friend WithEvents LbL_AraKod As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Lbl_AFisTur As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lbl_BFisTur As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_AFisID As System.Windows.Forms.Label
    Friend WithEvents Lbl_BFisID As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
End Class
