<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_LOT_SOR
    Inherits System.Windows.Forms.Form

    'Form esas sınıfı dispose'ları temizleyen penceres formunu geçersiz kıldı
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form Tasarımcısı için gerekli
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(STOK_LOT_SOR))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CB_Hareket = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TM_PartNO = New eyaz.Tmetin()
        Me.TM_LotNO = New eyaz.Tmetin()
        Me.Btn_Bul = New DevExpress.XtraEditors.SimpleButton()
        Me.Btn_CariY = New DevExpress.XtraEditors.SimpleButton()
        Me.TM_Cari = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Tb_BitTar = New eyaz.TbTarih()
        Me.Tb_BasTar = New eyaz.TbTarih()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Btn_StokY = New DevExpress.XtraEditors.SimpleButton()
        Me.TM_Stok = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Kapat = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Yazdir = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox83 = New System.Windows.Forms.TextBox()
        Me.L_BAR_KOP_SAY = New System.Windows.Forms.Label()
        Me.TextBox45 = New System.Windows.Forms.TextBox()
        Me.L_BAR_BAS_ADET = New System.Windows.Forms.Label()
        Me.L_BAR_TAS_DOSYA = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.TM_LotAck = New eyaz.Tmetin()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TM_LotAck)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.CB_Hareket)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TM_PartNO)
        Me.Panel1.Controls.Add(Me.TM_LotNO)
        Me.Panel1.Controls.Add(Me.Btn_Bul)
        Me.Panel1.Controls.Add(Me.Btn_CariY)
        Me.Panel1.Controls.Add(Me.TM_Cari)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Tb_BitTar)
        Me.Panel1.Controls.Add(Me.Tb_BasTar)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Btn_StokY)
        Me.Panel1.Controls.Add(Me.TM_Stok)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(958, 118)
        Me.Panel1.TabIndex = 0
        '
        'CB_Hareket
        '
        Me.CB_Hareket.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Hareket.FormattingEnabled = True
        Me.CB_Hareket.Location = New System.Drawing.Point(524, 84)
        Me.CB_Hareket.Name = "CB_Hareket"
        Me.CB_Hareket.Size = New System.Drawing.Size(327, 21)
        Me.CB_Hareket.TabIndex = 122
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(436, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 20)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "Hareket Türü"
        '
        'TM_PartNO
        '
        Me.TM_PartNO.BackColor = System.Drawing.Color.White
        Me.TM_PartNO.Location = New System.Drawing.Point(91, 58)
        Me.TM_PartNO.Name = "TM_PartNO"
        Me.TM_PartNO.Size = New System.Drawing.Size(332, 20)
        Me.TM_PartNO.TabIndex = 119
        '
        'TM_LotNO
        '
        Me.TM_LotNO.BackColor = System.Drawing.Color.White
        Me.TM_LotNO.Location = New System.Drawing.Point(524, 58)
        Me.TM_LotNO.Name = "TM_LotNO"
        Me.TM_LotNO.Size = New System.Drawing.Size(327, 20)
        Me.TM_LotNO.TabIndex = 120
        '
        'Btn_Bul
        '
        Me.Btn_Bul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Btn_Bul.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Btn_Bul.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_Bul.Appearance.Options.UseFont = True
        Me.Btn_Bul.Appearance.Options.UseForeColor = True
        Me.Btn_Bul.Image = CType(resources.GetObject("Btn_Bul.Image"), System.Drawing.Image)
        Me.Btn_Bul.Location = New System.Drawing.Point(860, 5)
        Me.Btn_Bul.LookAndFeel.SkinName = "Lilian"
        Me.Btn_Bul.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_Bul.Name = "Btn_Bul"
        Me.Btn_Bul.Size = New System.Drawing.Size(95, 110)
        Me.Btn_Bul.TabIndex = 6
        Me.Btn_Bul.Text = "&Bul"
        '
        'Btn_CariY
        '
        Me.Btn_CariY.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_CariY.Appearance.Options.UseForeColor = True
        Me.Btn_CariY.Location = New System.Drawing.Point(826, 32)
        Me.Btn_CariY.LookAndFeel.SkinName = "Lilian"
        Me.Btn_CariY.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_CariY.Name = "Btn_CariY"
        Me.Btn_CariY.Size = New System.Drawing.Size(25, 19)
        Me.Btn_CariY.TabIndex = 3
        Me.Btn_CariY.Text = "..."
        '
        'TM_Cari
        '
        Me.TM_Cari.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TM_Cari.Location = New System.Drawing.Point(524, 32)
        Me.TM_Cari.MaxLength = 30
        Me.TM_Cari.Name = "TM_Cari"
        Me.TM_Cari.ReadOnly = True
        Me.TM_Cari.Size = New System.Drawing.Size(301, 20)
        Me.TM_Cari.TabIndex = 117
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(440, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 20)
        Me.Label4.TabIndex = 118
        Me.Label4.Text = "Cari Kartı"
        '
        'Tb_BitTar
        '
        Me.Tb_BitTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tb_BitTar.BackColor = System.Drawing.Color.White
        Me.Tb_BitTar.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_BitTar.Location = New System.Drawing.Point(252, 5)
        Me.Tb_BitTar.Name = "Tb_BitTar"
        Me.Tb_BitTar.Size = New System.Drawing.Size(140, 21)
        Me.Tb_BitTar.TabIndex = 1
        '
        'Tb_BasTar
        '
        Me.Tb_BasTar.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tb_BasTar.BackColor = System.Drawing.Color.White
        Me.Tb_BasTar.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_BasTar.Location = New System.Drawing.Point(89, 5)
        Me.Tb_BasTar.Name = "Tb_BasTar"
        Me.Tb_BasTar.Size = New System.Drawing.Size(140, 21)
        Me.Tb_BasTar.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "Tarih Aralığı"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(436, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 89
        Me.Label2.Text = "Lot Numarası"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Parti Numarası"
        '
        'Btn_StokY
        '
        Me.Btn_StokY.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_StokY.Appearance.Options.UseForeColor = True
        Me.Btn_StokY.Location = New System.Drawing.Point(398, 32)
        Me.Btn_StokY.LookAndFeel.SkinName = "Lilian"
        Me.Btn_StokY.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_StokY.Name = "Btn_StokY"
        Me.Btn_StokY.Size = New System.Drawing.Size(25, 19)
        Me.Btn_StokY.TabIndex = 2
        Me.Btn_StokY.Text = "..."
        '
        'TM_Stok
        '
        Me.TM_Stok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TM_Stok.Location = New System.Drawing.Point(91, 32)
        Me.TM_Stok.MaxLength = 30
        Me.TM_Stok.Name = "TM_Stok"
        Me.TM_Stok.ReadOnly = True
        Me.TM_Stok.Size = New System.Drawing.Size(301, 20)
        Me.TM_Stok.TabIndex = 82
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(3, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 20)
        Me.Label25.TabIndex = 83
        Me.Label25.Text = "Stok Kartı"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SimpleButton2)
        Me.Panel2.Controls.Add(Me.BTN_Kapat)
        Me.Panel2.Controls.Add(Me.BTN_Yazdir)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 561)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(958, 53)
        Me.Panel2.TabIndex = 1
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(623, 6)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(106, 42)
        Me.SimpleButton2.TabIndex = 0
        Me.SimpleButton2.Text = "&Barkod Yazdır"
        '
        'BTN_Kapat
        '
        Me.BTN_Kapat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Kapat.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BTN_Kapat.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BTN_Kapat.Appearance.Options.UseFont = True
        Me.BTN_Kapat.Appearance.Options.UseForeColor = True
        Me.BTN_Kapat.Image = CType(resources.GetObject("BTN_Kapat.Image"), System.Drawing.Image)
        Me.BTN_Kapat.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTN_Kapat.Location = New System.Drawing.Point(847, 6)
        Me.BTN_Kapat.LookAndFeel.SkinName = "Lilian"
        Me.BTN_Kapat.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_Kapat.Name = "BTN_Kapat"
        Me.BTN_Kapat.Size = New System.Drawing.Size(106, 42)
        Me.BTN_Kapat.TabIndex = 2
        Me.BTN_Kapat.Text = "Ka&pat"
        '
        'BTN_Yazdir
        '
        Me.BTN_Yazdir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_Yazdir.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.BTN_Yazdir.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BTN_Yazdir.Appearance.Options.UseFont = True
        Me.BTN_Yazdir.Appearance.Options.UseForeColor = True
        Me.BTN_Yazdir.Image = CType(resources.GetObject("BTN_Yazdir.Image"), System.Drawing.Image)
        Me.BTN_Yazdir.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BTN_Yazdir.Location = New System.Drawing.Point(735, 6)
        Me.BTN_Yazdir.LookAndFeel.SkinName = "Lilian"
        Me.BTN_Yazdir.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_Yazdir.Name = "BTN_Yazdir"
        Me.BTN_Yazdir.Size = New System.Drawing.Size(106, 42)
        Me.BTN_Yazdir.TabIndex = 1
        Me.BTN_Yazdir.Text = "&Yazdır"
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 118)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(958, 443)
        Me.DGV1.TabIndex = 2
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Controls.Add(Me.SimpleButton3)
        Me.GroupBox1.Controls.Add(Me.TextBox83)
        Me.GroupBox1.Controls.Add(Me.L_BAR_KOP_SAY)
        Me.GroupBox1.Controls.Add(Me.TextBox45)
        Me.GroupBox1.Controls.Add(Me.L_BAR_BAS_ADET)
        Me.GroupBox1.Controls.Add(Me.L_BAR_TAS_DOSYA)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.TextBox42)
        Me.GroupBox1.Location = New System.Drawing.Point(517, 349)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(415, 187)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Barkod Yazdır"
        Me.GroupBox1.Visible = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(142, 139)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(106, 42)
        Me.SimpleButton1.TabIndex = 95
        Me.SimpleButton1.Text = "&Yazdır"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(303, 139)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(106, 42)
        Me.SimpleButton3.TabIndex = 96
        Me.SimpleButton3.Text = "&Vazgeç"
        '
        'TextBox83
        '
        Me.TextBox83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox83.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox83.Location = New System.Drawing.Point(142, 97)
        Me.TextBox83.MaxLength = 10
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(110, 20)
        Me.TextBox83.TabIndex = 94
        Me.TextBox83.Text = "0001"
        '
        'L_BAR_KOP_SAY
        '
        Me.L_BAR_KOP_SAY.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_BAR_KOP_SAY.Location = New System.Drawing.Point(-2, 97)
        Me.L_BAR_KOP_SAY.Name = "L_BAR_KOP_SAY"
        Me.L_BAR_KOP_SAY.Size = New System.Drawing.Size(128, 19)
        Me.L_BAR_KOP_SAY.TabIndex = 93
        Me.L_BAR_KOP_SAY.Text = "Kopya Adeti"
        Me.L_BAR_KOP_SAY.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox45
        '
        Me.TextBox45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox45.Location = New System.Drawing.Point(142, 65)
        Me.TextBox45.MaxLength = 10
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(110, 20)
        Me.TextBox45.TabIndex = 91
        Me.TextBox45.Text = "1"
        '
        'L_BAR_BAS_ADET
        '
        Me.L_BAR_BAS_ADET.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_BAR_BAS_ADET.Location = New System.Drawing.Point(-2, 65)
        Me.L_BAR_BAS_ADET.Name = "L_BAR_BAS_ADET"
        Me.L_BAR_BAS_ADET.Size = New System.Drawing.Size(128, 19)
        Me.L_BAR_BAS_ADET.TabIndex = 90
        Me.L_BAR_BAS_ADET.Text = "Baskı Adeti"
        Me.L_BAR_BAS_ADET.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'L_BAR_TAS_DOSYA
        '
        Me.L_BAR_TAS_DOSYA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_BAR_TAS_DOSYA.Location = New System.Drawing.Point(6, 35)
        Me.L_BAR_TAS_DOSYA.Name = "L_BAR_TAS_DOSYA"
        Me.L_BAR_TAS_DOSYA.Size = New System.Drawing.Size(128, 16)
        Me.L_BAR_TAS_DOSYA.TabIndex = 89
        Me.L_BAR_TAS_DOSYA.Text = "Etiket Tasarım Dosyası"
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseFont = True
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button10.Location = New System.Drawing.Point(381, 33)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(28, 20)
        Me.Button10.TabIndex = 88
        Me.Button10.Text = "..."
        '
        'TextBox42
        '
        Me.TextBox42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox42.Location = New System.Drawing.Point(142, 33)
        Me.TextBox42.MaxLength = 100
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(233, 20)
        Me.TextBox42.TabIndex = 87
        '
        'TM_LotAck
        '
        Me.TM_LotAck.BackColor = System.Drawing.Color.White
        Me.TM_LotAck.Location = New System.Drawing.Point(91, 84)
        Me.TM_LotAck.Name = "TM_LotAck"
        Me.TM_LotAck.Size = New System.Drawing.Size(332, 20)
        Me.TM_LotAck.TabIndex = 124
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 123
        Me.Label6.Text = "Lot Açıklama"
        '
        'STOK_LOT_SOR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(958, 614)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "STOK_LOT_SOR"
        Me.Text = "Stok Lot Sorgulama"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Btn_StokY As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TM_Stok As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Btn_CariY As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TM_Cari As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Tb_BitTar As eyaz.TbTarih
    Friend WithEvents Tb_BasTar As eyaz.TbTarih
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Btn_Bul As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Kapat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTN_Yazdir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TM_PartNO As eyaz.Tmetin
    Friend WithEvents TM_LotNO As eyaz.Tmetin
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CB_Hareket As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents L_BAR_KOP_SAY As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents L_BAR_BAS_ADET As System.Windows.Forms.Label
    Friend WithEvents L_BAR_TAS_DOSYA As System.Windows.Forms.Label
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TM_LotAck As eyaz.Tmetin
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
