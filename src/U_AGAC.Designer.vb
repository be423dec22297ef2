Partial Class U_AGAC
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents T_Kar_Oran As eyaz.Tsayi
    Friend WithEvents Label41 As Label
    Friend WithEvents T_Sat_Fiyat As eyaz.Tsayi
    Friend WithEvents Label40 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Label44 As Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBox1 As PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.T_Kar_Oran = New eyaz.Tsayi()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.T_Sat_Fiyat = New eyaz.Tsayi()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BFis_Kaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.DGV1 = New eyaz.XGrid()
        Me.DGV3 = New eyaz.XGrid()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(111, 42)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(276, 46)
        Me.Label32.Size = New System.Drawing.Size(102, 13)
        Me.Label32.AutoSize = True
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 4
        Me.Label32.Text = ""
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(381, 42)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(546, 46)
        Me.Label35.Size = New System.Drawing.Size(260, 13)
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 5
        Me.Label35.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(6, 71)
        Me.Label36.Size = New System.Drawing.Size(102, 13)
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "İçerdiği Stok"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.TabIndex = 0
        Me.SimpleButton3.Text = "..."
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(111, 67)
        Me.TextBox23.Size = New System.Drawing.Size(155, 21)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(276, 71)
        Me.Label37.Size = New System.Drawing.Size(260, 13)
        Me.Label37.AutoSize = True
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 9
        Me.Label37.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(546, 71)
        Me.Label39.Size = New System.Drawing.Size(102, 13)
        Me.Label39.AutoSize = True
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 10
        Me.Label39.Text = ""
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(651, 67)
        Me.TextBox25.Size = New System.Drawing.Size(155, 21)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 96)
        Me.Label38.Size = New System.Drawing.Size(102, 13)
        Me.Label38.AutoSize = True
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 14
        Me.Label38.Text = ""
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(111, 92)
        Me.TextBox24.Size = New System.Drawing.Size(155, 21)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.TabIndex = 11
        '
        'T_Kar_Oran
        '
        Me.T_Kar_Oran.Location = New System.Drawing.Point(381, 92)
        Me.T_Kar_Oran.Size = New System.Drawing.Size(155, 21)
        Me.T_Kar_Oran.BackColor = System.Drawing.Color.White
        Me.T_Kar_Oran.Name = "T_Kar_Oran"
        Me.T_Kar_Oran.TabIndex = 12
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(546, 96)
        Me.Label41.Size = New System.Drawing.Size(102, 13)
        Me.Label41.AutoSize = True
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 15
        Me.Label41.Text = ""
        '
        'T_Sat_Fiyat
        '
        Me.T_Sat_Fiyat.Location = New System.Drawing.Point(651, 92)
        Me.T_Sat_Fiyat.Size = New System.Drawing.Size(155, 21)
        Me.T_Sat_Fiyat.BackColor = System.Drawing.Color.White
        Me.T_Sat_Fiyat.Name = "T_Sat_Fiyat"
        Me.T_Sat_Fiyat.TabIndex = 13
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 121)
        Me.Label40.Size = New System.Drawing.Size(102, 13)
        Me.Label40.AutoSize = True
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 19
        Me.Label40.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(276, 121)
        Me.Label42.Size = New System.Drawing.Size(102, 13)
        Me.Label42.AutoSize = True
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 20
        Me.Label42.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(546, 121)
        Me.Label43.Size = New System.Drawing.Size(102, 13)
        Me.Label43.AutoSize = True
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 21
        Me.Label43.Text = ""
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(111, 117)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 16
        '
        'TNsayi1
        '
        Me.TNsayi1.Location = New System.Drawing.Point(381, 117)
        Me.TNsayi1.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 17
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(651, 117)
        Me.ComboBox8.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.TabIndex = 18
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(6, 146)
        Me.Label44.Size = New System.Drawing.Size(260, 13)
        Me.Label44.AutoSize = True
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 22
        Me.Label44.Text = ""
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(6, 350)
        Me.SimpleButton4.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.TabIndex = 1
        Me.SimpleButton4.Text = "Sa&tır Ekle"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(874, 6)
        Me.PictureBox1.Size = New System.Drawing.Size(120, 100)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 23
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.DGV3)
        Me.TabPage1.Controls.Add(Me.SimpleButton4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(422, 437)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Fiş"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.DGV1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(422, 437)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Liste"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 80)
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Başlangıç Tarihi"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 105)
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Bitiş Tarihi"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 76)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "&Bul"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(111, 101)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 7
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(6, 200)
        Me.TabControl1.Size = New System.Drawing.Size(988, 634)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 130)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Ağaç Kodu"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(111, 126)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 9
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(112, 6)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "&Düzelt"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(218, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Sil"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(6, 40)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "&Çıkış"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(112, 40)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "&Ekle"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(410, 191)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Tarih"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(111, 56)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 85)
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Ağaç Kodu"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(111, 81)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 110)
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Belge No"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(111, 106)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 135)
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Açıklama"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(111, 131)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 160)
        Me.Label16.Size = New System.Drawing.Size(260, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 8
        Me.Label16.Text = ""
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 20)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "&Kapat"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.KKON)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.K_ID)
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 203)
        Me.GroupBox2.Size = New System.Drawing.Size(410, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Text = ""
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(6, 60)
        Me.KKON.Size = New System.Drawing.Size(260, 13)
        Me.KKON.AutoSize = True
        Me.KKON.Name = "KKON"
        Me.KKON.TabIndex = 3
        Me.KKON.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(6, 20)
        Me.Button10.Size = New System.Drawing.Size(100, 30)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "F5"
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(6, 85)
        Me.K_ID.Size = New System.Drawing.Size(260, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 4
        Me.K_ID.Text = ""
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(112, 20)
        Me.Button11.Size = New System.Drawing.Size(100, 30)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 1
        Me.Button11.Text = "&Yeni"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 110)
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Üretimin Adı"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(111, 106)
        Me.TextBox11.Size = New System.Drawing.Size(155, 21)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 5
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(218, 20)
        Me.Button13.Size = New System.Drawing.Size(100, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 2
        Me.Button13.Text = "&Seçilen Satırları  Sil"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BFis_Kaydet)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox19)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button20)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.TextBox20)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Location = New System.Drawing.Point(422, 6)
        Me.Panel1.Size = New System.Drawing.Size(410, 336)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 2
        Me.Panel1.Text = ""
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Location = New System.Drawing.Point(6, 6)
        Me.BFis_Kaydet.Size = New System.Drawing.Size(100, 30)
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.TabIndex = 0
        Me.BFis_Kaydet.Text = "&Onayla"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 160)
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Çıktı Stok"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(111, 156)
        Me.TextBox14.Size = New System.Drawing.Size(130, 21)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(245, 153)
        Me.Button1.Size = New System.Drawing.Size(30, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "..."
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 105)
        Me.Label9.Size = New System.Drawing.Size(102, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Çıktı Stok"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(111, 101)
        Me.TextBox19.Size = New System.Drawing.Size(155, 21)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.TabIndex = 7
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 130)
        Me.Label29.Size = New System.Drawing.Size(260, 13)
        Me.Label29.AutoSize = True
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 9
        Me.Label29.Text = ""
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(270, 99)
        Me.Button14.Size = New System.Drawing.Size(30, 25)
        Me.Button14.Name = "Button14"
        Me.Button14.TabIndex = 2
        Me.Button14.Text = "..."
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(6, 40)
        Me.Button20.Size = New System.Drawing.Size(100, 30)
        Me.Button20.Name = "Button20"
        Me.Button20.TabIndex = 3
        Me.Button20.Text = "Ek Notlar"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 155)
        Me.Label4.Size = New System.Drawing.Size(260, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 10
        Me.Label4.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 180)
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Genel İskonto %"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(111, 176)
        Me.TextBox20.Size = New System.Drawing.Size(155, 21)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 11
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 205)
        Me.Label30.Size = New System.Drawing.Size(260, 13)
        Me.Label30.AutoSize = True
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 13
        Me.Label30.Text = ""
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(112, 40)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "&Kaydet"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 230)
        Me.Label12.Size = New System.Drawing.Size(260, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 14
        Me.Label12.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 255)
        Me.Label13.Size = New System.Drawing.Size(260, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 15
        Me.Label13.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 280)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 16
        Me.Label17.Text = ""
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(290, 6)
        Me.DGV1.Size = New System.Drawing.Size(680, 595)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 20
        '
        'DGV3
        '
        Me.DGV3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV3.Location = New System.Drawing.Point(6, 386)
        Me.DGV3.Size = New System.Drawing.Size(964, 215)
        Me.DGV3.Name = "DGV3"
        Me.DGV3.TabIndex = 20
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 305)
        Me.Label18.Size = New System.Drawing.Size(260, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 17
        Me.Label18.Text = ""
        '
        'U_AGAC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 840)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.ComboBox8)
        Me.Controls.Add(Me.TNsayi1)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.T_Sat_Fiyat)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.T_Kar_Oran)
        Me.Controls.Add(Me.TextBox24)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.TextBox25)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox23)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.ComboBox4)
        Me.Name = "U_AGAC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ürün Ağacı"
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
