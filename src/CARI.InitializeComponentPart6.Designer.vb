Partial Class CARI
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI))
        Me.TextBox68.Location = New System.Drawing.Point(128, 73)
        Me.TextBox68.MaxLength = 20
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(299, 22)
        Me.TextBox68.TabIndex = 2
        Me.TextBox67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox67.Location = New System.Drawing.Point(128, 46)
        Me.TextBox67.MaxLength = 30
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(299, 22)
        Me.TextBox67.TabIndex = 1
        Me.TextBox66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox66.Location = New System.Drawing.Point(128, 19)
        Me.TextBox66.MaxLength = 11
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(255, 22)
        Me.TextBox66.TabIndex = 0
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(11, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Adres"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(11, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Gsm"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(11, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Tel"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(11, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Adı Soyadı"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(11, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "TC. Kimlik No"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage12
        '
        Me.TabPage12.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage12.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage12.Controls.Add(Me.XGrid5)
        Me.TabPage12.Controls.Add(Me.Panel14)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage12.Text = "Satılan / Alınan"
        '
        'XGrid5
        '
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid5.Location = New System.Drawing.Point(0, 37)
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.Size = New System.Drawing.Size(1023, 332)
        Me.XGrid5.TabIndex = 16
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = 0
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.Label126)
        Me.Panel14.Controls.Add(Me.TbTarih8)
        Me.Panel14.Controls.Add(Me.TbTarih9)
        Me.Panel14.Controls.Add(Me.SimpleButton7)
        Me.Panel14.Controls.Add(Me.SimpleButton6)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(1023, 37)
        Me.Panel14.TabIndex = 0
        '
        'Label126
        '
        Me.Label126.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label126.ForeColor = System.Drawing.Color.DimGray
        Me.Label126.Location = New System.Drawing.Point(513, 6)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(110, 23)
        Me.Label126.TabIndex = 98
        Me.Label126.Text = "Tarih Aralığı"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih8
        '
        Me.TbTarih8.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih8.BackColor = System.Drawing.Color.White
        Me.TbTarih8.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih8.Location = New System.Drawing.Point(724, 8)
        Me.TbTarih8.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih8.Name = "TbTarih8"
        Me.TbTarih8.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih8.TabIndex = 107
        '
        'TbTarih9
        '
        Me.TbTarih9.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih9.BackColor = System.Drawing.Color.White
        Me.TbTarih9.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih9.Location = New System.Drawing.Point(629, 8)
        Me.TbTarih9.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih9.Name = "TbTarih9"
        Me.TbTarih9.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih9.TabIndex = 106
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton7.Location = New System.Drawing.Point(822, 3)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.ShowToolTips = False
        Me.SimpleButton7.Size = New System.Drawing.Size(96, 31)
        Me.SimpleButton7.TabIndex = 50
        Me.SimpleButton7.Text = "Bul"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton6.Location = New System.Drawing.Point(924, 3)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(96, 31)
        Me.SimpleButton6.TabIndex = 49
        Me.SimpleButton6.Text = "&Rapor"
        '
        'TabPage13
        '
        Me.TabPage13.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage13.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage13.Controls.Add(Me.SimpleButton8)
        Me.TabPage13.Controls.Add(Me.XGrid6)
        Me.TabPage13.Controls.Add(Me.DGV5)
        Me.TabPage13.Controls.Add(Me.Button47)
        Me.TabPage13.Controls.Add(Me.Label26)
        Me.TabPage13.Controls.Add(Me.Label44)
        Me.TabPage13.Controls.Add(Me.H_DBTUR)
        Me.TabPage13.Controls.Add(Me.H_DALACAK)
        Me.TabPage13.Controls.Add(Me.H_DBORC)
        Me.TabPage13.Controls.Add(Me.Label52)
        Me.TabPage13.Controls.Add(Me.Label53)
        Me.TabPage13.Controls.Add(Me.Label54)
        Me.TabPage13.Controls.Add(Me.H_DBAKIYE)
        Me.TabPage13.Controls.Add(Me.Label24)
        Me.TabPage13.Controls.Add(Me.ComboBox10)
        Me.TabPage13.Controls.Add(Me.Button46)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage13.Text = "Dövizli hareketler"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseFont = True
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.ImageOptions.Image = CType(resources.GetObject("SimpleButton8.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton8.Location = New System.Drawing.Point(856, 5)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(155, 28)
        Me.SimpleButton8.TabIndex = 211
        Me.SimpleButton8.Text = "&Dövizli Bakiye Toplamları"
        '
        'XGrid6
        '
        Me.XGrid6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid6.BackColor = System.Drawing.Color.White
        Me.XGrid6.DataSource = Nothing
        Me.XGrid6.Location = New System.Drawing.Point(699, 34)
        Me.XGrid6.Name = "XGrid6"
        Me.XGrid6.RowCount = 0
        Me.XGrid6.Size = New System.Drawing.Size(316, 293)
        Me.XGrid6.TabIndex = 210
        Me.XGrid6.X_RowCount = 0
        Me.XGrid6.X_Secili_Satir = 0
        Me.XGrid6.X_Secili_Sutun = ""
        '
        'DGV5
        '
        Me.DGV5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV5.BackColor = System.Drawing.Color.White
        Me.DGV5.DataSource = Nothing
        Me.DGV5.Location = New System.Drawing.Point(8, 34)
        Me.DGV5.Name = "DGV5"
        Me.DGV5.RowCount = 0
        Me.DGV5.Size = New System.Drawing.Size(685, 293)
        Me.DGV5.TabIndex = 209
        Me.DGV5.X_RowCount = 0
        Me.DGV5.X_Secili_Satir = 0
        Me.DGV5.X_Secili_Sutun = ""
        '
        'Button47
        '
        Me.Button47.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button47.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button47.Appearance.Options.UseFont = True
        Me.Button47.Appearance.Options.UseForeColor = True
        Me.Button47.ImageOptions.Image = CType(resources.GetObject("Button47.ImageOptions.Image"), System.Drawing.Image)
        Me.Button47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button47.Location = New System.Drawing.Point(417, 5)
        Me.Button47.LookAndFeel.SkinName = "Lilian"
        Me.Button47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(117, 28)
        Me.Button47.TabIndex = 208
        Me.Button47.Text = "&Dövizli Ekstre"
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(891, 330)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 24)
        Me.Label26.TabIndex = 207
        Me.Label26.Text = "0"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(820, 330)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 24)
        Me.Label44.TabIndex = 206
        Me.Label44.Text = "Kayıt Sayısı"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'H_DBTUR
        '
        Me.H_DBTUR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.H_DBTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DBTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_DBTUR.ForeColor = System.Drawing.Color.DimGray
        Me.H_DBTUR.Location = New System.Drawing.Point(670, 330)
        Me.H_DBTUR.Name = "H_DBTUR"
        Me.H_DBTUR.Size = New System.Drawing.Size(40, 24)
        Me.H_DBTUR.TabIndex = 204
        Me.H_DBTUR.Text = "B/A"
        Me.H_DBTUR.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'H_DALACAK
        '
        Me.H_DALACAK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.H_DALACAK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DALACAK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_DALACAK.ForeColor = System.Drawing.Color.DimGray
        Me.H_DALACAK.Location = New System.Drawing.Point(286, 330)
        Me.H_DALACAK.Name = "H_DALACAK"
        Me.H_DALACAK.Size = New System.Drawing.Size(128, 24)
        Me.H_DALACAK.TabIndex = 202
        Me.H_DALACAK.Text = "0"
        Me.H_DALACAK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'H_DBORC
        '
        Me.H_DBORC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.H_DBORC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DBORC.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_DBORC.ForeColor = System.Drawing.Color.DimGray
        Me.H_DBORC.Location = New System.Drawing.Point(54, 330)
        Me.H_DBORC.Name = "H_DBORC"
        Me.H_DBORC.Size = New System.Drawing.Size(128, 24)
        Me.H_DBORC.TabIndex = 201
        Me.H_DBORC.Text = "0"
        Me.H_DBORC.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label52.Location = New System.Drawing.Point(486, 330)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(48, 24)
        Me.Label52.TabIndex = 200
        Me.Label52.Text = "Bakiye"
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label53.Location = New System.Drawing.Point(238, 330)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(48, 16)
        Me.Label53.TabIndex = 199
        Me.Label53.Text = "Alacak"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label54.Location = New System.Drawing.Point(6, 330)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(48, 24)
        Me.Label54.TabIndex = 198
        Me.Label54.Text = "Borç"
        '
        'H_DBAKIYE
        '
        Me.H_DBAKIYE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.H_DBAKIYE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DBAKIYE.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H_DBAKIYE.ForeColor = System.Drawing.Color.DimGray
        Me.H_DBAKIYE.Location = New System.Drawing.Point(542, 330)
        Me.H_DBAKIYE.Name = "H_DBAKIYE"
        Me.H_DBAKIYE.Size = New System.Drawing.Size(128, 24)
        Me.H_DBAKIYE.TabIndex = 203
        Me.H_DBAKIYE.Text = "0"
        Me.H_DBAKIYE.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(5, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(91, 24)
        Me.Label24.TabIndex = 96
        Me.Label24.Text = "Döviz Cinsi"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox10.ItemHeight = 16
        Me.ComboBox10.Location = New System.Drawing.Point(124, 6)
        Me.ComboBox10.MaxLength = 10
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(151, 24)
        Me.ComboBox10.TabIndex = 95
        '
        'Button46
        '
        Me.Button46.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button46.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button46.Appearance.Options.UseFont = True
        Me.Button46.Appearance.Options.UseForeColor = True
        Me.Button46.ImageOptions.Image = CType(resources.GetObject("Button46.ImageOptions.Image"), System.Drawing.Image)
        Me.Button46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button46.Location = New System.Drawing.Point(283, 3)
        Me.Button46.LookAndFeel.SkinName = "Lilian"
        Me.Button46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(128, 29)
        Me.Button46.TabIndex = 90
        Me.Button46.Text = "Hareketleri Bul"
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Label121)
        Me.TabPage16.Controls.Add(Me.Label122)
        Me.TabPage16.Controls.Add(Me.XGrid2)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage16.Text = "Görüşmeler"
        '
        'Label121
        '
        Me.Label121.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label121.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Label121.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.Black
        Me.Label121.Location = New System.Drawing.Point(871, 346)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(132, 21)
        Me.Label121.TabIndex = 137
        Me.Label121.Text = "[Delete] Satır Sil"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label122
        '
        Me.Label122.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label122.BackColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Label122.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.Black
        Me.Label122.Location = New System.Drawing.Point(738, 346)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(132, 21)
        Me.Label122.TabIndex = 136
        Me.Label122.Text = "[Insert] Satır Ekle"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.SystemColors.Window
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 0)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1023, 369)
        Me.XGrid2.TabIndex = 15
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.XGrid7)
        Me.TabPage18.Controls.Add(Me.Tb_SipTar2)
        Me.TabPage18.Controls.Add(Me.SimpleButton25)
        Me.TabPage18.Controls.Add(Me.CB_SipDurum)
        Me.TabPage18.Controls.Add(Me.Label136)
        Me.TabPage18.Controls.Add(Me.CB_SipTur)
        Me.TabPage18.Controls.Add(Me.Label135)
        Me.TabPage18.Controls.Add(Me.Label133)
        Me.TabPage18.Controls.Add(Me.Txt_SipStok)
        Me.TabPage18.Controls.Add(Me.SimpleButton24)
        Me.TabPage18.Controls.Add(Me.Lbl_SipStok)
        Me.TabPage18.Controls.Add(Me.Tb_SipTar1)
        Me.TabPage18.Controls.Add(Me.Label131)
        Me.TabPage18.Controls.Add(Me.Label132)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage18.Text = "Sipariş Hareketleri"
        '
        'XGrid7
        '
        Me.XGrid7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid7.BackColor = System.Drawing.Color.White
        Me.XGrid7.DataSource = Nothing
        Me.XGrid7.Location = New System.Drawing.Point(8, 60)
        Me.XGrid7.Name = "XGrid7"
        Me.XGrid7.RowCount = 0
        Me.XGrid7.Size = New System.Drawing.Size(1006, 306)
        Me.XGrid7.TabIndex = 226
        Me.XGrid7.X_RowCount = 0
        Me.XGrid7.X_Secili_Satir = 0
        Me.XGrid7.X_Secili_Sutun = ""
        '
        'Tb_SipTar2
        '
        Me.Tb_SipTar2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tb_SipTar2.BackColor = System.Drawing.Color.White
        Me.Tb_SipTar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tb_SipTar2.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_SipTar2.Location = New System.Drawing.Point(258, 7)
        Me.Tb_SipTar2.MinimumSize = New System.Drawing.Size(90, 23)
        Me.Tb_SipTar2.Name = "Tb_SipTar2"
        Me.Tb_SipTar2.Size = New System.Drawing.Size(93, 23)
        Me.Tb_SipTar2.TabIndex = 225
        '
        'SimpleButton25
        '
        Me.SimpleButton25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton25.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton25.Appearance.Options.UseFont = True
        Me.SimpleButton25.Appearance.Options.UseForeColor = True
        Me.SimpleButton25.Appearance.Options.UseTextOptions = True
        Me.SimpleButton25.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.SimpleButton25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton25.Location = New System.Drawing.Point(924, 5)
        Me.SimpleButton25.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton25.Name = "SimpleButton25"
        Me.SimpleButton25.Size = New System.Drawing.Size(90, 53)
        Me.SimpleButton25.TabIndex = 224
        Me.SimpleButton25.Text = "Sipariş Hareket Listesi"
        '
        'CB_SipDurum
        '
        Me.CB_SipDurum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_SipDurum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SipDurum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CB_SipDurum.Location = New System.Drawing.Point(592, 34)
        Me.CB_SipDurum.Name = "CB_SipDurum"
        Me.CB_SipDurum.Size = New System.Drawing.Size(326, 24)
        Me.CB_SipDurum.TabIndex = 222
        '
        'Label136
        '
        Me.Label136.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label136.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label136.Location = New System.Drawing.Point(488, 37)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(98, 20)
        Me.Label136.TabIndex = 223
        Me.Label136.Text = "Stok Durumu"
        '
        'CB_SipTur
        '
        Me.CB_SipTur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_SipTur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_SipTur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.CB_SipTur.Location = New System.Drawing.Point(592, 7)
        Me.CB_SipTur.Name = "CB_SipTur"
        Me.CB_SipTur.Size = New System.Drawing.Size(326, 24)
        Me.CB_SipTur.TabIndex = 220
        '
        'Label135
        '
        Me.Label135.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label135.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label135.Location = New System.Drawing.Point(488, 10)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(98, 20)
        Me.Label135.TabIndex = 221
        Me.Label135.Text = "Belge Türü"
        '
        'Label133
        '
        Me.Label133.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label133.Location = New System.Drawing.Point(15, 36)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(86, 20)
        Me.Label133.TabIndex = 218
        Me.Label133.Text = "Stok Kodu"
        '
        'Txt_SipStok
        '
        Me.Txt_SipStok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_SipStok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Txt_SipStok.Location = New System.Drawing.Point(103, 34)
        Me.Txt_SipStok.MaxLength = 30
        Me.Txt_SipStok.Name = "Txt_SipStok"
        Me.Txt_SipStok.Size = New System.Drawing.Size(92, 22)
        Me.Txt_SipStok.TabIndex = 216
        '
        'SimpleButton24
        '
        Me.SimpleButton24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton24.Appearance.Options.UseForeColor = True
        Me.SimpleButton24.Location = New System.Drawing.Point(197, 33)
        Me.SimpleButton24.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton24.Name = "SimpleButton24"
        Me.SimpleButton24.Size = New System.Drawing.Size(29, 24)
        Me.SimpleButton24.TabIndex = 217
        Me.SimpleButton24.Text = "..."
        '
        'Lbl_SipStok
        '
        Me.Lbl_SipStok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lbl_SipStok.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_SipStok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Lbl_SipStok.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lbl_SipStok.Location = New System.Drawing.Point(227, 33)
        Me.Lbl_SipStok.Name = "Lbl_SipStok"
        Me.Lbl_SipStok.Size = New System.Drawing.Size(255, 23)
        Me.Lbl_SipStok.TabIndex = 219
        '
        'Tb_SipTar1
        '
        Me.Tb_SipTar1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Tb_SipTar1.BackColor = System.Drawing.Color.White
        Me.Tb_SipTar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tb_SipTar1.ForeColor = System.Drawing.Color.DimGray
        Me.Tb_SipTar1.Location = New System.Drawing.Point(103, 8)
        Me.Tb_SipTar1.MinimumSize = New System.Drawing.Size(90, 23)
        Me.Tb_SipTar1.Name = "Tb_SipTar1"
        Me.Tb_SipTar1.Size = New System.Drawing.Size(93, 23)
        Me.Tb_SipTar1.TabIndex = 215
        '
        'Label131
        '
        Me.Label131.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label131.Location = New System.Drawing.Point(15, 10)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(86, 20)
        Me.Label131.TabIndex = 213
        Me.Label131.Text = "Baş.Tar."
        '
        'Label132
        '
        Me.Label132.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label132.Location = New System.Drawing.Point(206, 10)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(86, 20)
        Me.Label132.TabIndex = 214
        Me.Label132.Text = "Bit.Tar."
        '
        'TextBox47
        '
        Me.TextBox47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(557, 75)
        Me.TextBox47.MaxLength = 11
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(437, 22)
        Me.TextBox47.TabIndex = 6
        '
        'L_CARI_TCKIMLIK
        '
        Me.L_CARI_TCKIMLIK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_TCKIMLIK.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TCKIMLIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_CARI_TCKIMLIK.Location = New System.Drawing.Point(460, 75)
        Me.L_CARI_TCKIMLIK.Name = "L_CARI_TCKIMLIK"
        Me.L_CARI_TCKIMLIK.Size = New System.Drawing.Size(92, 16)
        Me.L_CARI_TCKIMLIK.TabIndex = 50
        Me.L_CARI_TCKIMLIK.Text = "T.C Kimlik No"
        Me.L_CARI_TCKIMLIK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(132, 75)
        Me.TextBox3.MaxLength = 100
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(311, 22)
        Me.TextBox3.TabIndex = 4
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(132, 29)
        Me.TextBox2.MaxLength = 100
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(862, 22)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(132, 6)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(311, 22)
        Me.TextBox1.TabIndex = 0
        '
        'L_CARI_ILGILI
        '
        Me.L_CARI_ILGILI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_ILGILI.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_ILGILI.Location = New System.Drawing.Point(18, 75)
        Me.L_CARI_ILGILI.Name = "L_CARI_ILGILI"
        Me.L_CARI_ILGILI.Size = New System.Drawing.Size(110, 20)
        Me.L_CARI_ILGILI.TabIndex = 25
        Me.L_CARI_ILGILI.Text = "İlgili"
        Me.L_CARI_ILGILI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_ADI
        '
        Me.L_CARI_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_ADI.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_ADI.Location = New System.Drawing.Point(18, 31)
        Me.L_CARI_ADI.Name = "L_CARI_ADI"
        Me.L_CARI_ADI.Size = New System.Drawing.Size(110, 20)
        Me.L_CARI_ADI.TabIndex = 24
        Me.L_CARI_ADI.Text = "Adı"
        Me.L_CARI_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_KODU
        '
        Me.L_CARI_KODU.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_KODU.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_KODU.Location = New System.Drawing.Point(18, 6)
        Me.L_CARI_KODU.Name = "L_CARI_KODU"
        Me.L_CARI_KODU.Size = New System.Drawing.Size(110, 20)
        Me.L_CARI_KODU.TabIndex = 23
        Me.L_CARI_KODU.Text = "Kodu"
        Me.L_CARI_KODU.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_BUL
        '
        Me.B_BUL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_BUL.Appearance.Options.UseForeColor = True
        Me.B_BUL.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_BUL.Location = New System.Drawing.Point(444, 5)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(111, 23)
        Me.B_BUL.TabIndex = 1
        Me.B_BUL.Text = "Bul"
        '
        'K_ID
        '
        Me.K_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(557, 6)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(437, 22)
        Me.K_ID.TabIndex = 49
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(132, 98)
        Me.TextBox28.MaxLength = 100
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(311, 22)
        Me.TextBox28.TabIndex = 5
        '
        'L_CARI_UNVAN1
        '
        Me.L_CARI_UNVAN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_UNVAN1.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_UNVAN1.Location = New System.Drawing.Point(18, 98)
        Me.L_CARI_UNVAN1.Name = "L_CARI_UNVAN1"
        Me.L_CARI_UNVAN1.Size = New System.Drawing.Size(110, 24)
        Me.L_CARI_UNVAN1.TabIndex = 50
        Me.L_CARI_UNVAN1.Text = "Ünvan (1)"
        Me.L_CARI_UNVAN1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox29
        '
        Me.TextBox29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(557, 98)
        Me.TextBox29.MaxLength = 100
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(437, 22)
        Me.TextBox29.TabIndex = 7
        '
        'KKON
        '
        Me.KKON.BackColor = System.Drawing.Color.White
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(1129, 16)
        Me.KKON.TabIndex = 54
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox31
        '
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(132, 52)
        Me.TextBox31.MaxLength = 100
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(311, 22)
        Me.TextBox31.TabIndex = 3
        '
        'L_CARI_ALTER_ADI
        '
        Me.L_CARI_ALTER_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_ALTER_ADI.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_ALTER_ADI.Location = New System.Drawing.Point(18, 52)
        Me.L_CARI_ALTER_ADI.Name = "L_CARI_ALTER_ADI"
        Me.L_CARI_ALTER_ADI.Size = New System.Drawing.Size(110, 20)
        Me.L_CARI_ALTER_ADI.TabIndex = 56
        Me.L_CARI_ALTER_ADI.Text = "Alternatif Adı"
        Me.L_CARI_ALTER_ADI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(976, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(84, 18)
        Me.CheckBox1.TabIndex = 71
        Me.CheckBox1.Text = "Sürekli &Giriş"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(1063, 2)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(62, 16)
        Me.LinkLabel1.TabIndex = 70
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'L_CARI_HIZLI_ISLEM
        '
        Me.L_CARI_HIZLI_ISLEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_HIZLI_ISLEM.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_HIZLI_ISLEM.Location = New System.Drawing.Point(460, 121)
        Me.L_CARI_HIZLI_ISLEM.Name = "L_CARI_HIZLI_ISLEM"
        Me.L_CARI_HIZLI_ISLEM.Size = New System.Drawing.Size(95, 24)
        Me.L_CARI_HIZLI_ISLEM.TabIndex = 86
        Me.L_CARI_HIZLI_ISLEM.Text = "Hızlı İşlem"
        Me.L_CARI_HIZLI_ISLEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox4.Location = New System.Drawing.Point(557, 121)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(437, 24)
        Me.ComboBox4.TabIndex = 8
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(1036, 190)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(24, 20)
        Me.TextBox56.TabIndex = 89
        Me.TextBox56.Text = "0"
        Me.TextBox56.Visible = False
        '
        'L_CARI_UNVAN2
        '
        Me.L_CARI_UNVAN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_UNVAN2.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_UNVAN2.Location = New System.Drawing.Point(460, 98)
        Me.L_CARI_UNVAN2.Name = "L_CARI_UNVAN2"
        Me.L_CARI_UNVAN2.Size = New System.Drawing.Size(92, 24)
        Me.L_CARI_UNVAN2.TabIndex = 92
        Me.L_CARI_UNVAN2.Text = "Ünvan (2)"
        Me.L_CARI_UNVAN2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.KKON)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1129, 18)
        Me.Panel2.TabIndex = 93
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel2.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel2.Location = New System.Drawing.Point(4, 2)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(94, 16)
        Me.LinkLabel2.TabIndex = 87
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Form Tanımı"
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Button12)
        Me.Panel3.Controls.Add(Me.Label103)
        Me.Panel3.Controls.Add(Me.TextBox45)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.L_CARI_DURUM)
        Me.Panel3.Controls.Add(Me.ComboBox21)
        Me.Panel3.Controls.Add(Me.L_CARI_KODU)
        Me.Panel3.Controls.Add(Me.L_CARI_UNVAN2)
        Me.Panel3.Controls.Add(Me.ComboBox4)
        Me.Panel3.Controls.Add(Me.L_CARI_HIZLI_ISLEM)
        Me.Panel3.Controls.Add(Me.TextBox56)
        Me.Panel3.Controls.Add(Me.TextBox47)
        Me.Panel3.Controls.Add(Me.L_CARI_TCKIMLIK)
        Me.Panel3.Controls.Add(Me.L_CARI_ALTER_ADI)
        Me.Panel3.Controls.Add(Me.TextBox31)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.L_CARI_ADI)
        Me.Panel3.Controls.Add(Me.L_CARI_UNVAN1)
        Me.Panel3.Controls.Add(Me.TextBox29)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.L_CARI_ILGILI)
        Me.Panel3.Controls.Add(Me.K_ID)
        Me.Panel3.Controls.Add(Me.TextBox28)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.B_BUL)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 21)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1129, 150)
        Me.Panel3.TabIndex = 0
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.ImageOptions.Image = CType(resources.GetObject("Button12.ImageOptions.Image"), System.Drawing.Image)
        Me.Button12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button12.Location = New System.Drawing.Point(999, 121)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(125, 26)
        Me.Button12.TabIndex = 9
        Me.Button12.Text = "İşlemi &Gerçekleştir"
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label103.ForeColor = System.Drawing.Color.DimGray
        Me.Label103.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label103.Location = New System.Drawing.Point(18, 121)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(80, 22)
        Me.Label103.TabIndex = 97
        Me.Label103.Text = "Web Şifresi"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox45
        '
        Me.TextBox45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox45.Location = New System.Drawing.Point(132, 121)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(311, 22)
        Me.TextBox45.TabIndex = 96
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(999, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(125, 114)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 95
        Me.PictureBox2.TabStop = False
        '
        'L_CARI_DURUM
        '
        Me.L_CARI_DURUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_DURUM.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_DURUM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_CARI_DURUM.Location = New System.Drawing.Point(460, 52)
        Me.L_CARI_DURUM.Name = "L_CARI_DURUM"
        Me.L_CARI_DURUM.Size = New System.Drawing.Size(91, 24)
        Me.L_CARI_DURUM.TabIndex = 94
        Me.L_CARI_DURUM.Text = "Durum"
        Me.L_CARI_DURUM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox21
        '
        Me.ComboBox21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox21.ItemHeight = 13
        Me.ComboBox21.Location = New System.Drawing.Point(556, 52)
        Me.ComboBox21.MaxLength = 10
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(438, 21)
        Me.ComboBox21.TabIndex = 93
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Controls.Add(Me.TabPage15)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1143, 611)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Panel7)
        Me.TabPage14.Controls.Add(Me.Panel6)
        Me.TabPage14.Controls.Add(Me.Panel5)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(1135, 585)
        Me.TabPage14.TabIndex = 0
        Me.TabPage14.Text = "Bulunan Kayıtlar Listesi"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Controls.Add(Me.Splitter2)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 90)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1129, 444)
        Me.Panel7.TabIndex = 162
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.XGrid1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(18, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1111, 444)
        Me.Panel9.TabIndex = 5
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
    End Sub

End Class
