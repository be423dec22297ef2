Partial Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(A_BAKIM_H))
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pb1 = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TLOG = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19xx = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(1116, 10)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(90, 56)
        Me.B_CIK.TabIndex = 13
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        '
        'B_YENI
        '
        Me.B_YENI.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_YENI.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_YENI.Appearance.Options.UseFont = True
        Me.B_YENI.Appearance.Options.UseForeColor = True
        Me.B_YENI.Image = CType(resources.GetObject("B_YENI.Image"), System.Drawing.Image)
        Me.B_YENI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_YENI.Location = New System.Drawing.Point(85, 10)
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(83, 56)
        Me.B_YENI.TabIndex = 12
        Me.B_YENI.Text = "&Temizle"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(4, 10)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(78, 56)
        Me.B_KAYIT.TabIndex = 11
        Me.B_KAYIT.Text = "&Başla"
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox1.Location = New System.Drawing.Point(6, 20)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox1.TabIndex = 14
        Me.CheckBox1.Text = "01- Cari hesap  Borç/Alacak bakiyelerini yeniden hesapla"
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox2.Location = New System.Drawing.Point(6, 45)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox2.TabIndex = 15
        Me.CheckBox2.Text = "02- Stok (ambar)  Giriş/Çıkış  toplamlarını yeniden hesapla"
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox3.Location = New System.Drawing.Point(6, 70)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox3.TabIndex = 16
        Me.CheckBox3.Text = "03- Banka  Borç/Alacak bakiyelerini yeniden hesapla"
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox4.Location = New System.Drawing.Point(6, 95)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox4.TabIndex = 17
        Me.CheckBox4.Text = "04- Kasa  Borç/Alacak bakiyelerini yeniden hesapla"
        '
        'CheckBox5
        '
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox5.Location = New System.Drawing.Point(6, 120)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox5.TabIndex = 18
        Me.CheckBox5.Text = "05- Muhasebe Borç/Alacak bakiyelerini yeniden hesapla"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(9, 461)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(1197, 216)
        Me.TextBox1.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(9, 434)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 22)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "İşlem sonuç raporu"
        '
        'pb1
        '
        Me.pb1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pb1.Location = New System.Drawing.Point(6, 375)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(1198, 25)
        Me.pb1.Step = 1
        Me.pb1.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(10, 400)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 22)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Yapılan işlem"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TLOG
        '
        Me.TLOG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLOG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TLOG.ForeColor = System.Drawing.Color.DimGray
        Me.TLOG.Location = New System.Drawing.Point(208, 405)
        Me.TLOG.Name = "TLOG"
        Me.TLOG.Size = New System.Drawing.Size(997, 45)
        Me.TLOG.TabIndex = 23
        Me.TLOG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox6
        '
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox6.Location = New System.Drawing.Point(6, 145)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox6.TabIndex = 25
        Me.CheckBox6.Text = "06- Çek / Senet bakiyelerini hesapla"
        '
        'CheckBox7
        '
        Me.CheckBox7.BackColor = System.Drawing.Color.White
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.CheckBox7.Location = New System.Drawing.Point(6, 170)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox7.TabIndex = 26
        Me.CheckBox7.Text = "07- Kartlara ait otomatik sayaçları düzenle"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.Color.White
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.Color.LightSeaGreen
        Me.CheckBox8.Location = New System.Drawing.Point(6, 195)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(356, 20)
        Me.CheckBox8.TabIndex = 27
        Me.CheckBox8.Text = "08- İşlemlere ait otomatik sayaçları düzenle"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.BackColor = System.Drawing.Color.White
        Me.CheckBox9.Enabled = False
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.Color.Red
        Me.CheckBox9.Location = New System.Drawing.Point(6, 270)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(280, 20)
        Me.CheckBox9.TabIndex = 28
        Me.CheckBox9.Text = "11- ** Genel Kart Fiş Bağlantılarını Kontrol Et"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(174, 11)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(256, 27)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Cari Açılış Fişi Oluştur"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(174, 38)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(256, 27)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "Stok Devir Fişi Oluştur"
        '
        'CheckBox10
        '
        Me.CheckBox10.BackColor = System.Drawing.Color.White
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox10.Location = New System.Drawing.Point(6, 320)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(280, 26)
        Me.CheckBox10.TabIndex = 31
        Me.CheckBox10.Text = "13- Tampon işlem tablolarını temizle"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.BackColor = System.Drawing.Color.White
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox11.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox11.Location = New System.Drawing.Point(368, 20)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(280, 24)
        Me.CheckBox11.TabIndex = 32
        Me.CheckBox11.Text = "14- Fatura Cari Bağlantılarını Kontrolet"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.BackColor = System.Drawing.Color.White
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox12.Location = New System.Drawing.Point(368, 45)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(280, 22)
        Me.CheckBox12.TabIndex = 33
        Me.CheckBox12.Text = "15- Cek Senet Durum Ataması"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CheckBox14
        '
        Me.CheckBox14.BackColor = System.Drawing.Color.White
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox14.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox14.Location = New System.Drawing.Point(368, 70)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(279, 20)
        Me.CheckBox14.TabIndex = 35
        Me.CheckBox14.Text = "16- Kdv Tevkifatlarını Güncelle"
        Me.CheckBox14.UseVisualStyleBackColor = False
        '
        'CheckBox15
        '
        Me.CheckBox15.BackColor = System.Drawing.Color.White
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox15.ForeColor = System.Drawing.Color.Orange
        Me.CheckBox15.Location = New System.Drawing.Point(6, 220)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(354, 20)
        Me.CheckBox15.TabIndex = 36
        Me.CheckBox15.Text = "09- Stok Grup Bilgilerini Güncelle"
        Me.CheckBox15.UseVisualStyleBackColor = False
        '
        'CheckBox16
        '
        Me.CheckBox16.BackColor = System.Drawing.Color.White
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox16.ForeColor = System.Drawing.Color.Orange
        Me.CheckBox16.Location = New System.Drawing.Point(6, 245)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(354, 20)
        Me.CheckBox16.TabIndex = 37
        Me.CheckBox16.Text = "10- Stok Marka Model Bilgilerini Güncelle"
        Me.CheckBox16.UseVisualStyleBackColor = False
        '
        'CheckBox17
        '
        Me.CheckBox17.BackColor = System.Drawing.Color.White
        Me.CheckBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox17.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox17.Location = New System.Drawing.Point(6, 295)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(280, 20)
        Me.CheckBox17.TabIndex = 38
        Me.CheckBox17.Text = "12- Fatura İrsaliye Bağlantılarını Yenile"
        Me.CheckBox17.UseVisualStyleBackColor = False
        '
        'CheckBox18
        '
        Me.CheckBox18.BackColor = System.Drawing.Color.White
        Me.CheckBox18.Enabled = False
        Me.CheckBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox18.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox18.Location = New System.Drawing.Point(368, 95)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(278, 23)
        Me.CheckBox18.TabIndex = 39
        Me.CheckBox18.Text = "17- Fatura Vade Tarihlerini Güncelle"
        Me.CheckBox18.UseVisualStyleBackColor = False
        '
        'CheckBox19
        '
        Me.CheckBox19.BackColor = System.Drawing.Color.White
        Me.CheckBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox19.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox19.Location = New System.Drawing.Point(367, 120)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(278, 20)
        Me.CheckBox19.TabIndex = 40
        Me.CheckBox19.Text = "18- Stok Giriş / Çıkış Fiş Kontrolü"
        Me.CheckBox19.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox27)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Controls.Add(Me.CheckBox26)
        Me.GroupBox1.Controls.Add(Me.CheckBox25)
        Me.GroupBox1.Controls.Add(Me.CheckBox22)
        Me.GroupBox1.Controls.Add(Me.CheckBox24)
        Me.GroupBox1.Controls.Add(Me.CheckBox23)
        Me.GroupBox1.Controls.Add(Me.CheckBox21)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.CheckBox13)
        Me.GroupBox1.Controls.Add(Me.CheckBox20)
        Me.GroupBox1.Controls.Add(Me.CheckBox19xx)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CheckBox19)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox18)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox17)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox16)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox15)
        Me.GroupBox1.Controls.Add(Me.CheckBox14)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.CheckBox12)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox11)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1211, 371)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bakım Seçenekleri"
        '
        'CheckBox27
        '
        Me.CheckBox27.BackColor = System.Drawing.Color.White
        Me.CheckBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox27.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox27.Location = New System.Drawing.Point(685, 22)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(289, 22)
        Me.CheckBox27.TabIndex = 98
        Me.CheckBox27.Text = "28- Seri Lot Bağlantılarını Kontrol Et"
        Me.CheckBox27.UseVisualStyleBackColor = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(6, 346)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(227, 25)
        Me.SimpleButton1.TabIndex = 97
        Me.SimpleButton1.Text = "65 Kredi Kartı İle Satış Belge Bakımı"
        Me.SimpleButton1.Visible = False
        '
        'CheckBox26
        '
        Me.CheckBox26.BackColor = System.Drawing.Color.White
        Me.CheckBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox26.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox26.Location = New System.Drawing.Point(366, 345)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(289, 20)
        Me.CheckBox26.TabIndex = 96
        Me.CheckBox26.Text = "27- Muhasebe Hesap Planı Kontrol"
        Me.CheckBox26.UseVisualStyleBackColor = False
        '
        'CheckBox25
        '
        Me.CheckBox25.BackColor = System.Drawing.Color.White
        Me.CheckBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox25.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox25.Location = New System.Drawing.Point(366, 320)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(289, 20)
        Me.CheckBox25.TabIndex = 95
        Me.CheckBox25.Text = "26- Depo Transfer Fiş Bağlantıları"
        Me.CheckBox25.UseVisualStyleBackColor = False
        '
        'CheckBox22
        '
        Me.CheckBox22.BackColor = System.Drawing.Color.White
        Me.CheckBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox22.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox22.Location = New System.Drawing.Point(366, 295)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(289, 20)
        Me.CheckBox22.TabIndex = 94
        Me.CheckBox22.Text = "25- Sipariş Bağlantılarını Güncelle"
        Me.CheckBox22.UseVisualStyleBackColor = False
        '
        'CheckBox24
        '
        Me.CheckBox24.BackColor = System.Drawing.Color.White
        Me.CheckBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox24.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox24.Location = New System.Drawing.Point(367, 270)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(312, 20)
        Me.CheckBox24.TabIndex = 93
        Me.CheckBox24.Text = "24- Fatura Tahsilat / Ödeme Bağlantıları"
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'CheckBox23
        '
        Me.CheckBox23.BackColor = System.Drawing.Color.White
        Me.CheckBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox23.ForeColor = System.Drawing.Color.SlateBlue
        Me.CheckBox23.Location = New System.Drawing.Point(366, 245)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(279, 20)
        Me.CheckBox23.TabIndex = 92
        Me.CheckBox23.Text = "23- Taksit Evrak Bağlantılarını Yenile"
        Me.CheckBox23.UseVisualStyleBackColor = False
        '
        'CheckBox21
        '
        Me.CheckBox21.BackColor = System.Drawing.Color.White
        Me.CheckBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox21.ForeColor = System.Drawing.Color.Orange
        Me.CheckBox21.Location = New System.Drawing.Point(366, 220)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(281, 20)
        Me.CheckBox21.TabIndex = 91
        Me.CheckBox21.Text = "22- Üretim G / Ç Fişleri Fiyat Güncellemesi"
        Me.CheckBox21.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.White
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(1036, 341)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(45, 25)
        Me.Button5.TabIndex = 90
        Me.Button5.Text = "Password"
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.White
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(1036, 315)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(45, 25)
        Me.Button4.TabIndex = 89
        Me.Button4.Text = "SP"
        Me.Button4.Visible = False
        '
        'CheckBox13
        '
        Me.CheckBox13.BackColor = System.Drawing.Color.White
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox13.ForeColor = System.Drawing.Color.Orange
        Me.CheckBox13.Location = New System.Drawing.Point(366, 195)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(280, 20)
        Me.CheckBox13.TabIndex = 43
        Me.CheckBox13.Text = "21- SQL Db İndexleri Oluştur."
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'CheckBox20
        '
        Me.CheckBox20.BackColor = System.Drawing.Color.White
        Me.CheckBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox20.ForeColor = System.Drawing.Color.Orange
        Me.CheckBox20.Location = New System.Drawing.Point(367, 170)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(280, 20)
        Me.CheckBox20.TabIndex = 42
        Me.CheckBox20.Text = "20- Cari Hesap Türlerini Güncelle"
        Me.CheckBox20.UseVisualStyleBackColor = False
        '
        'CheckBox19xx
        '
        Me.CheckBox19xx.BackColor = System.Drawing.Color.White
        Me.CheckBox19xx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CheckBox19xx.ForeColor = System.Drawing.Color.Orange
        Me.CheckBox19xx.Location = New System.Drawing.Point(367, 145)
        Me.CheckBox19xx.Name = "CheckBox19xx"
        Me.CheckBox19xx.Size = New System.Drawing.Size(280, 20)
        Me.CheckBox19xx.TabIndex = 41
        Me.CheckBox19xx.Text = "19- Cari Hesap Gruplarını Güncelle"
        Me.CheckBox19xx.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.B_CIK)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.B_KAYIT)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.B_YENI)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox2.Location = New System.Drawing.Point(0, 672)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1211, 70)
        Me.GroupBox2.TabIndex = 42
        Me.GroupBox2.TabStop = False
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Appearance.Options.UseTextOptions = True
        Me.Button3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(436, 10)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(149, 56)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = " Cari Kart/İşlem Bakiye Raporu"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(170, 413)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 88
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'A_BAKIM_H
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1211, 742)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TLOG)
        Me.Controls.Add(Me.Label2)
        Me.Name = "A_BAKIM_H"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplam hesaplama (bakiye, miktar kontrolü)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
