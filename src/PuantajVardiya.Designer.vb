<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PuantajVardiya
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PuantajVardiya))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_DUZELT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tarihGrid = New eyaz.XGrid()
        Me.contextDegerYay = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MesaiBaşıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeğeriYayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MesaiSonuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeğeriYayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnBaslikKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.tarihGroupbox = New System.Windows.Forms.GroupBox()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrupCombo = New System.Windows.Forms.ComboBox()
        Me.PersonelComb = New System.Windows.Forms.ComboBox()
        Me.turSecComb = New System.Windows.Forms.ComboBox()
        Me.MesaiUygulaComb = New System.Windows.Forms.ComboBox()
        Me.TnMesaiBasPay = New eyaz.TNsayi()
        Me.TnErkenCikPay = New eyaz.TNsayi()
        Me.TnGecGirPay = New eyaz.TNsayi()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.topluIslemGroupbox = New System.Windows.Forms.GroupBox()
        Me.topluGunSec = New System.Windows.Forms.ComboBox()
        Me.btnTatilEkle = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTatilCikar = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.TmAdi = New eyaz.Tmetin()
        Me.TmKod = New eyaz.Tmetin()
        Me.lblSecim = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.L_CARI_KODU = New System.Windows.Forms.Label()
        Me.L_CARI_ADI = New System.Windows.Forms.Label()
        Me.lbl_ID = New System.Windows.Forms.Label()
        Me.L_KKON = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.contextDegerYay.SuspendLayout()
        Me.tarihGroupbox.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.topluIslemGroupbox.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(297, 30)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(527, 20)
        Me.TextBox1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(908, 473)
        Me.TabControl1.TabIndex = 99
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DGV1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(900, 447)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tanımlı Çalışma Süreleri"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(3, 66)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(894, 332)
        Me.DGV1.TabIndex = 5
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.B_CIK)
        Me.Panel2.Controls.Add(Me.B_EKLE)
        Me.Panel2.Controls.Add(Me.B_DUZELT)
        Me.Panel2.Controls.Add(Me.B_SIL)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 398)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(894, 46)
        Me.Panel2.TabIndex = 4
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(798, 5)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(96, 38)
        Me.B_CIK.TabIndex = 51
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        '
        'B_EKLE
        '
        Me.B_EKLE.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_EKLE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_EKLE.Appearance.Options.UseFont = True
        Me.B_EKLE.Appearance.Options.UseForeColor = True
        Me.B_EKLE.Image = CType(resources.GetObject("B_EKLE.Image"), System.Drawing.Image)
        Me.B_EKLE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_EKLE.Location = New System.Drawing.Point(1, 5)
        Me.B_EKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(96, 38)
        Me.B_EKLE.TabIndex = 47
        Me.B_EKLE.Text = "&Ekle"
        '
        'B_DUZELT
        '
        Me.B_DUZELT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_DUZELT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_DUZELT.Appearance.Options.UseFont = True
        Me.B_DUZELT.Appearance.Options.UseForeColor = True
        Me.B_DUZELT.Image = CType(resources.GetObject("B_DUZELT.Image"), System.Drawing.Image)
        Me.B_DUZELT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_DUZELT.Location = New System.Drawing.Point(103, 5)
        Me.B_DUZELT.LookAndFeel.SkinName = "Lilian"
        Me.B_DUZELT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_DUZELT.Name = "B_DUZELT"
        Me.B_DUZELT.Size = New System.Drawing.Size(96, 38)
        Me.B_DUZELT.TabIndex = 48
        Me.B_DUZELT.Text = "&Düzelt"
        '
        'B_SIL
        '
        Me.B_SIL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_SIL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_SIL.Appearance.Options.UseFont = True
        Me.B_SIL.Appearance.Options.UseForeColor = True
        Me.B_SIL.Image = CType(resources.GetObject("B_SIL.Image"), System.Drawing.Image)
        Me.B_SIL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_SIL.Location = New System.Drawing.Point(205, 5)
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(96, 38)
        Me.B_SIL.TabIndex = 49
        Me.B_SIL.Text = "Sil"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.B_BUL)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.ComboBox4)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(894, 63)
        Me.Panel1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Location = New System.Drawing.Point(179, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 20)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Kriter"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(300, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(474, 20)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Aranacak değerler"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 20)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Arama yapılacak alanlar"
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.B_BUL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_BUL.Appearance.Options.UseFont = True
        Me.B_BUL.Appearance.Options.UseForeColor = True
        Me.B_BUL.Location = New System.Drawing.Point(830, 3)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(64, 58)
        Me.B_BUL.TabIndex = 35
        Me.B_BUL.Text = "&Bul"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(12, 30)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(161, 21)
        Me.ComboBox1.TabIndex = 34
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(176, 30)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(119, 21)
        Me.ComboBox4.TabIndex = 33
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tarihGrid)
        Me.TabPage2.Controls.Add(Me.btnBaslikKaydet)
        Me.TabPage2.Controls.Add(Me.tarihGroupbox)
        Me.TabPage2.Controls.Add(Me.GrupCombo)
        Me.TabPage2.Controls.Add(Me.PersonelComb)
        Me.TabPage2.Controls.Add(Me.turSecComb)
        Me.TabPage2.Controls.Add(Me.MesaiUygulaComb)
        Me.TabPage2.Controls.Add(Me.TnMesaiBasPay)
        Me.TabPage2.Controls.Add(Me.TnErkenCikPay)
        Me.TabPage2.Controls.Add(Me.TnGecGirPay)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.B_ARA)
        Me.TabPage2.Controls.Add(Me.TmAdi)
        Me.TabPage2.Controls.Add(Me.TmKod)
        Me.TabPage2.Controls.Add(Me.lblSecim)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.L_CARI_KODU)
        Me.TabPage2.Controls.Add(Me.L_CARI_ADI)
        Me.TabPage2.Controls.Add(Me.lbl_ID)
        Me.TabPage2.Controls.Add(Me.L_KKON)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(900, 447)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen Kayıt"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'tarihGrid
        '
        Me.tarihGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tarihGrid.BackColor = System.Drawing.Color.White
        Me.tarihGrid.ContextMenuStrip = Me.contextDegerYay
        Me.tarihGrid.DataSource = Nothing
        Me.tarihGrid.Location = New System.Drawing.Point(3, 113)
        Me.tarihGrid.Name = "tarihGrid"
        Me.tarihGrid.RowCount = 0
        Me.tarihGrid.Size = New System.Drawing.Size(894, 284)
        Me.tarihGrid.TabIndex = 12
        Me.tarihGrid.X_RowCount = 0
        Me.tarihGrid.X_Secili_Satir = 0
        Me.tarihGrid.X_Secili_Sutun = ""
        '
        'contextDegerYay
        '
        Me.contextDegerYay.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MesaiBaşıToolStripMenuItem, Me.MesaiSonuToolStripMenuItem})
        Me.contextDegerYay.Name = "contextDegerYay"
        Me.contextDegerYay.Size = New System.Drawing.Size(136, 48)
        '
        'MesaiBaşıToolStripMenuItem
        '
        Me.MesaiBaşıToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeğeriYayToolStripMenuItem})
        Me.MesaiBaşıToolStripMenuItem.Name = "MesaiBaşıToolStripMenuItem"
        Me.MesaiBaşıToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MesaiBaşıToolStripMenuItem.Text = "Mesai Başı"
        '
        'DeğeriYayToolStripMenuItem
        '
        Me.DeğeriYayToolStripMenuItem.Name = "DeğeriYayToolStripMenuItem"
        Me.DeğeriYayToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.DeğeriYayToolStripMenuItem.Text = "Değeri Yay"
        '
        'MesaiSonuToolStripMenuItem
        '
        Me.MesaiSonuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeğeriYayToolStripMenuItem1})
        Me.MesaiSonuToolStripMenuItem.Name = "MesaiSonuToolStripMenuItem"
        Me.MesaiSonuToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.MesaiSonuToolStripMenuItem.Text = "Mesai Sonu"
        '
        'DeğeriYayToolStripMenuItem1
        '
        Me.DeğeriYayToolStripMenuItem1.Name = "DeğeriYayToolStripMenuItem1"
        Me.DeğeriYayToolStripMenuItem1.Size = New System.Drawing.Size(129, 22)
        Me.DeğeriYayToolStripMenuItem1.Text = "Değeri Yay"
        '
        'btnBaslikKaydet
        '
        Me.btnBaslikKaydet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBaslikKaydet.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnBaslikKaydet.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBaslikKaydet.Appearance.Options.UseFont = True
        Me.btnBaslikKaydet.Appearance.Options.UseForeColor = True
        Me.btnBaslikKaydet.Image = CType(resources.GetObject("btnBaslikKaydet.Image"), System.Drawing.Image)
        Me.btnBaslikKaydet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBaslikKaydet.Location = New System.Drawing.Point(710, 82)
        Me.btnBaslikKaydet.LookAndFeel.SkinName = "Lilian"
        Me.btnBaslikKaydet.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBaslikKaydet.Name = "btnBaslikKaydet"
        Me.btnBaslikKaydet.Size = New System.Drawing.Size(182, 25)
        Me.btnBaslikKaydet.TabIndex = 11
        Me.btnBaslikKaydet.Text = "Belge Başlığını Kaydet"
        '
        'tarihGroupbox
        '
        Me.tarihGroupbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tarihGroupbox.Controls.Add(Me.TbTarih2)
        Me.tarihGroupbox.Controls.Add(Me.TbTarih1)
        Me.tarihGroupbox.Controls.Add(Me.Label6)
        Me.tarihGroupbox.Controls.Add(Me.Label5)
        Me.tarihGroupbox.ForeColor = System.Drawing.Color.DimGray
        Me.tarihGroupbox.Location = New System.Drawing.Point(711, 23)
        Me.tarihGroupbox.Name = "tarihGroupbox"
        Me.tarihGroupbox.Size = New System.Drawing.Size(181, 57)
        Me.tarihGroupbox.TabIndex = 77
        Me.tarihGroupbox.TabStop = False
        Me.tarihGroupbox.Text = "Tarih Aralığı"
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(82, 32)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 10
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(82, 9)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(6, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Bit. Tar."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(6, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 20)
        Me.Label5.TabIndex = 67
        Me.Label5.Text = "Baş. Tar."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrupCombo
        '
        Me.GrupCombo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrupCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GrupCombo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.GrupCombo.FormattingEnabled = True
        Me.GrupCombo.Location = New System.Drawing.Point(90, 83)
        Me.GrupCombo.Name = "GrupCombo"
        Me.GrupCombo.Size = New System.Drawing.Size(170, 24)
        Me.GrupCombo.TabIndex = 4
        '
        'PersonelComb
        '
        Me.PersonelComb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PersonelComb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PersonelComb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.PersonelComb.FormattingEnabled = True
        Me.PersonelComb.Location = New System.Drawing.Point(90, 83)
        Me.PersonelComb.Name = "PersonelComb"
        Me.PersonelComb.Size = New System.Drawing.Size(170, 24)
        Me.PersonelComb.TabIndex = 76
        '
        'turSecComb
        '
        Me.turSecComb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.turSecComb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.turSecComb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.turSecComb.FormattingEnabled = True
        Me.turSecComb.Items.AddRange(New Object() {"PERSONEL SEÇ", "GRUP SEÇ", "TÜM FİRMA"})
        Me.turSecComb.Location = New System.Drawing.Point(90, 56)
        Me.turSecComb.Name = "turSecComb"
        Me.turSecComb.Size = New System.Drawing.Size(170, 24)
        Me.turSecComb.TabIndex = 3
        '
        'MesaiUygulaComb
        '
        Me.MesaiUygulaComb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MesaiUygulaComb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MesaiUygulaComb.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.MesaiUygulaComb.FormattingEnabled = True
        Me.MesaiUygulaComb.Items.AddRange(New Object() {"EVET", "HAYIR"})
        Me.MesaiUygulaComb.Location = New System.Drawing.Point(410, 82)
        Me.MesaiUygulaComb.Name = "MesaiUygulaComb"
        Me.MesaiUygulaComb.Size = New System.Drawing.Size(59, 24)
        Me.MesaiUygulaComb.TabIndex = 7
        '
        'TnMesaiBasPay
        '
        Me.TnMesaiBasPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TnMesaiBasPay.BackColor = System.Drawing.Color.White
        Me.TnMesaiBasPay.Location = New System.Drawing.Point(645, 82)
        Me.TnMesaiBasPay.Name = "TnMesaiBasPay"
        Me.TnMesaiBasPay.Size = New System.Drawing.Size(59, 24)
        Me.TnMesaiBasPay.TabIndex = 8
        '
        'TnErkenCikPay
        '
        Me.TnErkenCikPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TnErkenCikPay.BackColor = System.Drawing.Color.White
        Me.TnErkenCikPay.Location = New System.Drawing.Point(645, 56)
        Me.TnErkenCikPay.Name = "TnErkenCikPay"
        Me.TnErkenCikPay.Size = New System.Drawing.Size(59, 24)
        Me.TnErkenCikPay.TabIndex = 6
        '
        'TnGecGirPay
        '
        Me.TnGecGirPay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TnGecGirPay.BackColor = System.Drawing.Color.White
        Me.TnGecGirPay.Location = New System.Drawing.Point(410, 56)
        Me.TnGecGirPay.Name = "TnGecGirPay"
        Me.TnGecGirPay.Size = New System.Drawing.Size(59, 24)
        Me.TnGecGirPay.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.topluIslemGroupbox)
        Me.Panel3.Controls.Add(Me.B_KAYIT)
        Me.Panel3.Controls.Add(Me.B_YENI)
        Me.Panel3.Controls.Add(Me.B_CIK2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 397)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(894, 47)
        Me.Panel3.TabIndex = 74
        '
        'topluIslemGroupbox
        '
        Me.topluIslemGroupbox.Controls.Add(Me.topluGunSec)
        Me.topluIslemGroupbox.Controls.Add(Me.btnTatilEkle)
        Me.topluIslemGroupbox.Controls.Add(Me.btnTatilCikar)
        Me.topluIslemGroupbox.ForeColor = System.Drawing.Color.DimGray
        Me.topluIslemGroupbox.Location = New System.Drawing.Point(406, 2)
        Me.topluIslemGroupbox.Name = "topluIslemGroupbox"
        Me.topluIslemGroupbox.Size = New System.Drawing.Size(282, 41)
        Me.topluIslemGroupbox.TabIndex = 59
        Me.topluIslemGroupbox.TabStop = False
        Me.topluIslemGroupbox.Text = "Toplu Tatil Girişi"
        '
        'topluGunSec
        '
        Me.topluGunSec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.topluGunSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.topluGunSec.FormattingEnabled = True
        Me.topluGunSec.Items.AddRange(New Object() {"Pazartesi", "Salı", "Çarşamba", "Perşembe", "Cuma", "Cumartesi", "Pazar"})
        Me.topluGunSec.Location = New System.Drawing.Point(9, 14)
        Me.topluGunSec.Name = "topluGunSec"
        Me.topluGunSec.Size = New System.Drawing.Size(126, 21)
        Me.topluGunSec.TabIndex = 15
        '
        'btnTatilEkle
        '
        Me.btnTatilEkle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTatilEkle.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnTatilEkle.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTatilEkle.Appearance.Options.UseFont = True
        Me.btnTatilEkle.Appearance.Options.UseForeColor = True
        Me.btnTatilEkle.Image = CType(resources.GetObject("btnTatilEkle.Image"), System.Drawing.Image)
        Me.btnTatilEkle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTatilEkle.Location = New System.Drawing.Point(141, 14)
        Me.btnTatilEkle.LookAndFeel.SkinName = "Lilian"
        Me.btnTatilEkle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTatilEkle.Name = "btnTatilEkle"
        Me.btnTatilEkle.Size = New System.Drawing.Size(64, 21)
        Me.btnTatilEkle.TabIndex = 16
        Me.btnTatilEkle.Text = "Ekle"
        '
        'btnTatilCikar
        '
        Me.btnTatilCikar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTatilCikar.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnTatilCikar.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTatilCikar.Appearance.Options.UseFont = True
        Me.btnTatilCikar.Appearance.Options.UseForeColor = True
        Me.btnTatilCikar.Image = CType(resources.GetObject("btnTatilCikar.Image"), System.Drawing.Image)
        Me.btnTatilCikar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTatilCikar.Location = New System.Drawing.Point(211, 14)
        Me.btnTatilCikar.LookAndFeel.SkinName = "Lilian"
        Me.btnTatilCikar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnTatilCikar.Name = "btnTatilCikar"
        Me.btnTatilCikar.Size = New System.Drawing.Size(64, 21)
        Me.btnTatilCikar.TabIndex = 17
        Me.btnTatilCikar.Text = "Çıkar"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(3, 4)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(96, 38)
        Me.B_KAYIT.TabIndex = 13
        Me.B_KAYIT.Text = "&Kaydet"
        '
        'B_YENI
        '
        Me.B_YENI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_YENI.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_YENI.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_YENI.Appearance.Options.UseFont = True
        Me.B_YENI.Appearance.Options.UseForeColor = True
        Me.B_YENI.Image = CType(resources.GetObject("B_YENI.Image"), System.Drawing.Image)
        Me.B_YENI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_YENI.Location = New System.Drawing.Point(105, 4)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(96, 38)
        Me.B_YENI.TabIndex = 14
        Me.B_YENI.Text = "&Yeni"
        '
        'B_CIK2
        '
        Me.B_CIK2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_CIK2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK2.Appearance.Options.UseFont = True
        Me.B_CIK2.Appearance.Options.UseForeColor = True
        Me.B_CIK2.Image = CType(resources.GetObject("B_CIK2.Image"), System.Drawing.Image)
        Me.B_CIK2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK2.Location = New System.Drawing.Point(793, 4)
        Me.B_CIK2.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK2.Name = "B_CIK2"
        Me.B_CIK2.Size = New System.Drawing.Size(96, 38)
        Me.B_CIK2.TabIndex = 18
        Me.B_CIK2.Tag = "0"
        Me.B_CIK2.Text = "&Cıkış"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(475, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 20)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Erken Çıkma Payı (dk)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(475, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(164, 20)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "Mesai Başlama Payı (dk)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(266, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 20)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Mesai Mümkün Mü?"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(266, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(138, 20)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "Geç Kalma Payı (dk)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_ARA
        '
        Me.B_ARA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_ARA.Location = New System.Drawing.Point(266, 26)
        Me.B_ARA.LookAndFeel.SkinName = "Lilian"
        Me.B_ARA.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.Size = New System.Drawing.Size(54, 24)
        Me.B_ARA.TabIndex = 1
        Me.B_ARA.Text = "Bul"
        '
        'TmAdi
        '
        Me.TmAdi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TmAdi.BackColor = System.Drawing.Color.White
        Me.TmAdi.Location = New System.Drawing.Point(410, 26)
        Me.TmAdi.Name = "TmAdi"
        Me.TmAdi.Size = New System.Drawing.Size(294, 24)
        Me.TmAdi.TabIndex = 2
        '
        'TmKod
        '
        Me.TmKod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TmKod.BackColor = System.Drawing.Color.White
        Me.TmKod.Location = New System.Drawing.Point(90, 26)
        Me.TmKod.Name = "TmKod"
        Me.TmKod.Size = New System.Drawing.Size(170, 24)
        Me.TmKod.TabIndex = 1
        '
        'lblSecim
        '
        Me.lblSecim.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lblSecim.ForeColor = System.Drawing.Color.DimGray
        Me.lblSecim.Location = New System.Drawing.Point(6, 84)
        Me.lblSecim.Name = "lblSecim"
        Me.lblSecim.Size = New System.Drawing.Size(78, 20)
        Me.lblSecim.TabIndex = 57
        Me.lblSecim.Text = "Personel"
        Me.lblSecim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(6, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 20)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Tür"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_KODU
        '
        Me.L_CARI_KODU.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_KODU.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_KODU.Location = New System.Drawing.Point(6, 26)
        Me.L_CARI_KODU.Name = "L_CARI_KODU"
        Me.L_CARI_KODU.Size = New System.Drawing.Size(78, 20)
        Me.L_CARI_KODU.TabIndex = 57
        Me.L_CARI_KODU.Text = "Kodu"
        Me.L_CARI_KODU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_ADI
        '
        Me.L_CARI_ADI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_CARI_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_ADI.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_ADI.Location = New System.Drawing.Point(326, 27)
        Me.L_CARI_ADI.Name = "L_CARI_ADI"
        Me.L_CARI_ADI.Size = New System.Drawing.Size(78, 20)
        Me.L_CARI_ADI.TabIndex = 58
        Me.L_CARI_ADI.Text = "Adı"
        Me.L_CARI_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_ID
        '
        Me.lbl_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ID.BackColor = System.Drawing.Color.White
        Me.lbl_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.lbl_ID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_ID.Location = New System.Drawing.Point(835, 3)
        Me.lbl_ID.Name = "lbl_ID"
        Me.lbl_ID.Size = New System.Drawing.Size(57, 19)
        Me.lbl_ID.TabIndex = 56
        Me.lbl_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_KKON
        '
        Me.L_KKON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.L_KKON.BackColor = System.Drawing.Color.White
        Me.L_KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.L_KKON.ForeColor = System.Drawing.Color.Green
        Me.L_KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_KKON.Location = New System.Drawing.Point(3, 3)
        Me.L_KKON.Name = "L_KKON"
        Me.L_KKON.Size = New System.Drawing.Size(826, 19)
        Me.L_KKON.TabIndex = 56
        Me.L_KKON.Text = "YENİ KAYIT"
        Me.L_KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PuantajVardiya
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(908, 473)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "PuantajVardiya"
        Me.Text = "Çalışma Süre Tanımlamaları"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.contextDegerYay.ResumeLayout(False)
        Me.tarihGroupbox.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.topluIslemGroupbox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_EKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_DUZELT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TmAdi As eyaz.Tmetin
    Friend WithEvents TmKod As eyaz.Tmetin
    Friend WithEvents L_CARI_KODU As System.Windows.Forms.Label
    Friend WithEvents L_CARI_ADI As System.Windows.Forms.Label
    Friend WithEvents L_KKON As System.Windows.Forms.Label
    Friend WithEvents B_CIK2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents turSecComb As System.Windows.Forms.ComboBox
    Friend WithEvents MesaiUygulaComb As System.Windows.Forms.ComboBox
    Friend WithEvents TnMesaiBasPay As eyaz.TNsayi
    Friend WithEvents TnErkenCikPay As eyaz.TNsayi
    Friend WithEvents TnGecGirPay As eyaz.TNsayi
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GrupCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PersonelComb As System.Windows.Forms.ComboBox
    Friend WithEvents tarihGrid As eyaz.XGrid
    Friend WithEvents tarihGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSecim As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbl_ID As System.Windows.Forms.Label
    Friend WithEvents topluGunSec As System.Windows.Forms.ComboBox
    Friend WithEvents btnTatilCikar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTatilEkle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents topluIslemGroupbox As System.Windows.Forms.GroupBox
    Friend WithEvents btnBaslikKaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents contextDegerYay As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MesaiBaşıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeğeriYayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MesaiSonuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeğeriYayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
