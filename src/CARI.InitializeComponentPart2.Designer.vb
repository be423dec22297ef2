Partial Class CARI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI))
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(404, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(62, 24)
        Me.Label21.TabIndex = 174
        Me.Label21.Text = "Kur / Vade"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TN_AKur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TN_AKur.BackColor = System.Drawing.Color.White
        Me.TN_AKur.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TN_AKur.Location = New System.Drawing.Point(472, 30)
        Me.TN_AKur.Name = "TN_AKur"
        Me.TN_AKur.Size = New System.Drawing.Size(95, 23)
        Me.TN_AKur.TabIndex = 173
        '
        'Label123
        '
        Me.Label123.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.DimGray
        Me.Label123.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label123.Location = New System.Drawing.Point(404, 5)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(62, 24)
        Me.Label123.TabIndex = 172
        Me.Label123.Text = "Kur / Vade"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_DAlacak
        '
        Me.CB_DAlacak.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_DAlacak.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_DAlacak.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CB_DAlacak.ItemHeight = 15
        Me.CB_DAlacak.Location = New System.Drawing.Point(347, 30)
        Me.CB_DAlacak.Name = "CB_DAlacak"
        Me.CB_DAlacak.Size = New System.Drawing.Size(54, 23)
        Me.CB_DAlacak.TabIndex = 170
        '
        'CB_DBorc
        '
        Me.CB_DBorc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_DBorc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_DBorc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CB_DBorc.ItemHeight = 15
        Me.CB_DBorc.Location = New System.Drawing.Point(347, 5)
        Me.CB_DBorc.Name = "CB_DBorc"
        Me.CB_DBorc.Size = New System.Drawing.Size(54, 23)
        Me.CB_DBorc.TabIndex = 169
        '
        'TN_BKur
        '
        Me.TN_BKur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TN_BKur.BackColor = System.Drawing.Color.White
        Me.TN_BKur.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TN_BKur.Location = New System.Drawing.Point(472, 5)
        Me.TN_BKur.Name = "TN_BKur"
        Me.TN_BKur.Size = New System.Drawing.Size(95, 23)
        Me.TN_BKur.TabIndex = 171
        '
        'L_CARI_FAT_DBORC
        '
        Me.L_CARI_FAT_DBORC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_DBORC.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_DBORC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_CARI_FAT_DBORC.Location = New System.Drawing.Point(9, 5)
        Me.L_CARI_FAT_DBORC.Name = "L_CARI_FAT_DBORC"
        Me.L_CARI_FAT_DBORC.Size = New System.Drawing.Size(87, 25)
        Me.L_CARI_FAT_DBORC.TabIndex = 142
        Me.L_CARI_FAT_DBORC.Text = "Devir Borç"
        Me.L_CARI_FAT_DBORC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_FAT_DALACAK
        '
        Me.L_CARI_FAT_DALACAK.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_DALACAK.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_DALACAK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.L_CARI_FAT_DALACAK.Location = New System.Drawing.Point(9, 29)
        Me.L_CARI_FAT_DALACAK.Name = "L_CARI_FAT_DALACAK"
        Me.L_CARI_FAT_DALACAK.Size = New System.Drawing.Size(88, 24)
        Me.L_CARI_FAT_DALACAK.TabIndex = 143
        Me.L_CARI_FAT_DALACAK.Text = "Devir Alacak"
        Me.L_CARI_FAT_DALACAK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tsayi1
        '
        Me.Tsayi1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi1.Location = New System.Drawing.Point(192, 5)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(149, 23)
        Me.Tsayi1.TabIndex = 14
        '
        'Tsayi2
        '
        Me.Tsayi2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        Me.Tsayi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi2.Location = New System.Drawing.Point(192, 30)
        Me.Tsayi2.Name = "Tsayi2"
        Me.Tsayi2.Size = New System.Drawing.Size(149, 23)
        Me.Tsayi2.TabIndex = 17
        '
        'Ttextbox3
        '
        Me.Ttextbox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox3.BackColor = System.Drawing.Color.White
        Me.Ttextbox3.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox3.Location = New System.Drawing.Point(99, 5)
        Me.Ttextbox3.MinimumSize = New System.Drawing.Size(90, 23)
        Me.Ttextbox3.Name = "Ttextbox3"
        Me.Ttextbox3.Size = New System.Drawing.Size(90, 23)
        Me.Ttextbox3.TabIndex = 15
        '
        'Ttextbox4
        '
        Me.Ttextbox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox4.BackColor = System.Drawing.Color.White
        Me.Ttextbox4.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox4.Location = New System.Drawing.Point(99, 30)
        Me.Ttextbox4.MinimumSize = New System.Drawing.Size(90, 23)
        Me.Ttextbox4.Name = "Ttextbox4"
        Me.Ttextbox4.Size = New System.Drawing.Size(90, 24)
        Me.Ttextbox4.TabIndex = 18
        '
        'B_Tan_Adres
        '
        Me.B_Tan_Adres.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_Tan_Adres.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Tan_Adres.Appearance.Options.UseForeColor = True
        Me.B_Tan_Adres.ImageOptions.Image = My.Resources.Resources.folderopen
        Me.B_Tan_Adres.Location = New System.Drawing.Point(689, 300)
        Me.B_Tan_Adres.LookAndFeel.SkinName = "Lilian"
        Me.B_Tan_Adres.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Tan_Adres.Name = "B_Tan_Adres"
        Me.B_Tan_Adres.Size = New System.Drawing.Size(115, 54)
        Me.B_Tan_Adres.TabIndex = 160
        Me.B_Tan_Adres.Text = "Tanımlı Adres"
        '
        'Button59
        '
        Me.Button59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button59.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button59.Appearance.Options.UseForeColor = True
        Me.Button59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button59.Location = New System.Drawing.Point(956, 158)
        Me.Button59.LookAndFeel.SkinName = "Lilian"
        Me.Button59.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(52, 26)
        Me.Button59.TabIndex = 153
        Me.Button59.Text = "Ülke Ekle"
        '
        'ComboBox11
        '
        Me.ComboBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox11.Location = New System.Drawing.Point(484, 157)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(466, 24)
        Me.ComboBox11.TabIndex = 10
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label57.ForeColor = System.Drawing.Color.DimGray
        Me.Label57.Location = New System.Drawing.Point(405, 158)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(73, 20)
        Me.Label57.TabIndex = 152
        Me.Label57.Text = "Ülke"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button54
        '
        Me.Button54.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button54.Appearance.Options.UseForeColor = True
        Me.Button54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button54.Location = New System.Drawing.Point(336, 155)
        Me.Button54.LookAndFeel.SkinName = "Lilian"
        Me.Button54.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(52, 26)
        Me.Button54.TabIndex = 150
        Me.Button54.Text = "..."
        '
        'TextBox88
        '
        Me.TextBox88.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox88.Location = New System.Drawing.Point(128, 155)
        Me.TextBox88.MaxLength = 50
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(204, 22)
        Me.TextBox88.TabIndex = 9
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label56.ForeColor = System.Drawing.Color.DimGray
        Me.Label56.Location = New System.Drawing.Point(17, 159)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(107, 20)
        Me.Label56.TabIndex = 148
        Me.Label56.Text = "Posta Kodu"
        '
        'Button24
        '
        Me.Button24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button24.Appearance.Options.UseForeColor = True
        Me.Button24.ImageOptions.Image = CType(resources.GetObject("Button24.ImageOptions.Image"), System.Drawing.Image)
        Me.Button24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button24.Location = New System.Drawing.Point(956, 125)
        Me.Button24.LookAndFeel.SkinName = "Lilian"
        Me.Button24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(52, 26)
        Me.Button24.TabIndex = 75
        Me.Button24.Text = "Çevir"
        '
        'Button23
        '
        Me.Button23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.ImageOptions.Image = CType(resources.GetObject("Button23.ImageOptions.Image"), System.Drawing.Image)
        Me.Button23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button23.Location = New System.Drawing.Point(956, 95)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(52, 26)
        Me.Button23.TabIndex = 74
        Me.Button23.Text = "Çevir"
        '
        'Button22
        '
        Me.Button22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button22.Appearance.Options.UseForeColor = True
        Me.Button22.ImageOptions.Image = CType(resources.GetObject("Button22.ImageOptions.Image"), System.Drawing.Image)
        Me.Button22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button22.Location = New System.Drawing.Point(652, 95)
        Me.Button22.LookAndFeel.SkinName = "Lilian"
        Me.Button22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(52, 26)
        Me.Button22.TabIndex = 73
        Me.Button22.Text = "Çevir"
        '
        'Button21
        '
        Me.Button21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button21.Appearance.Options.UseForeColor = True
        Me.Button21.ImageOptions.Image = CType(resources.GetObject("Button21.ImageOptions.Image"), System.Drawing.Image)
        Me.Button21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button21.Location = New System.Drawing.Point(652, 125)
        Me.Button21.LookAndFeel.SkinName = "Lilian"
        Me.Button21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(52, 26)
        Me.Button21.TabIndex = 72
        Me.Button21.Text = "Çevir"
        '
        'Button20
        '
        Me.Button20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button20.Appearance.Options.UseForeColor = True
        Me.Button20.ImageOptions.Image = CType(resources.GetObject("Button20.ImageOptions.Image"), System.Drawing.Image)
        Me.Button20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button20.Location = New System.Drawing.Point(336, 125)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(52, 26)
        Me.Button20.TabIndex = 71
        Me.Button20.Text = "Çevir"
        '
        'Button19
        '
        Me.Button19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button19.Appearance.Options.UseForeColor = True
        Me.Button19.ImageOptions.Image = CType(resources.GetObject("Button19.ImageOptions.Image"), System.Drawing.Image)
        Me.Button19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button19.Location = New System.Drawing.Point(336, 95)
        Me.Button19.LookAndFeel.SkinName = "Lilian"
        Me.Button19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(52, 26)
        Me.Button19.TabIndex = 70
        Me.Button19.Text = "Çevir"
        '
        'TextBox62
        '
        Me.TextBox62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox62.Location = New System.Drawing.Point(810, 125)
        Me.TextBox62.MaxLength = 50
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(140, 22)
        Me.TextBox62.TabIndex = 8
        '
        'L_CARI_FAT_GSM2
        '
        Me.L_CARI_FAT_GSM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_GSM2.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_GSM2.Location = New System.Drawing.Point(720, 128)
        Me.L_CARI_FAT_GSM2.Name = "L_CARI_FAT_GSM2"
        Me.L_CARI_FAT_GSM2.Size = New System.Drawing.Size(84, 20)
        Me.L_CARI_FAT_GSM2.TabIndex = 69
        Me.L_CARI_FAT_GSM2.Text = "Gsm 2"
        Me.L_CARI_FAT_GSM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox60
        '
        Me.TextBox60.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox60.Location = New System.Drawing.Point(810, 99)
        Me.TextBox60.MaxLength = 50
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(140, 22)
        Me.TextBox60.TabIndex = 6
        '
        'TextBox61
        '
        Me.TextBox61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox61.Location = New System.Drawing.Point(484, 97)
        Me.TextBox61.MaxLength = 50
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(166, 22)
        Me.TextBox61.TabIndex = 4
        '
        'L_CARI_FAT_TEL3
        '
        Me.L_CARI_FAT_TEL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_TEL3.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_TEL3.Location = New System.Drawing.Point(720, 99)
        Me.L_CARI_FAT_TEL3.Name = "L_CARI_FAT_TEL3"
        Me.L_CARI_FAT_TEL3.Size = New System.Drawing.Size(84, 24)
        Me.L_CARI_FAT_TEL3.TabIndex = 67
        Me.L_CARI_FAT_TEL3.Text = "Telefon 3"
        Me.L_CARI_FAT_TEL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_CARI_FAT_TEL2
        '
        Me.L_CARI_FAT_TEL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_TEL2.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_TEL2.Location = New System.Drawing.Point(394, 100)
        Me.L_CARI_FAT_TEL2.Name = "L_CARI_FAT_TEL2"
        Me.L_CARI_FAT_TEL2.Size = New System.Drawing.Size(84, 21)
        Me.L_CARI_FAT_TEL2.TabIndex = 66
        Me.L_CARI_FAT_TEL2.Text = "Telefon 2"
        Me.L_CARI_FAT_TEL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button9.Location = New System.Drawing.Point(956, 187)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(52, 26)
        Me.Button9.TabIndex = 12
        Me.Button9.Text = "Şehir Ekle"
        '
        'L_CARI_FATADR3
        '
        Me.L_CARI_FATADR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FATADR3.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FATADR3.Location = New System.Drawing.Point(17, 72)
        Me.L_CARI_FATADR3.Name = "L_CARI_FATADR3"
        Me.L_CARI_FATADR3.Size = New System.Drawing.Size(107, 24)
        Me.L_CARI_FATADR3.TabIndex = 62
        Me.L_CARI_FATADR3.Text = "Adres 3"
        Me.L_CARI_FATADR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_FATADR2
        '
        Me.L_CARI_FATADR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FATADR2.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FATADR2.Location = New System.Drawing.Point(17, 44)
        Me.L_CARI_FATADR2.Name = "L_CARI_FATADR2"
        Me.L_CARI_FATADR2.Size = New System.Drawing.Size(107, 24)
        Me.L_CARI_FATADR2.TabIndex = 61
        Me.L_CARI_FATADR2.Text = "Adres 2"
        Me.L_CARI_FATADR2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_FATADR1
        '
        Me.L_CARI_FATADR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FATADR1.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FATADR1.Location = New System.Drawing.Point(17, 16)
        Me.L_CARI_FATADR1.Name = "L_CARI_FATADR1"
        Me.L_CARI_FATADR1.Size = New System.Drawing.Size(107, 24)
        Me.L_CARI_FATADR1.TabIndex = 60
        Me.L_CARI_FATADR1.Text = "Adres 1"
        Me.L_CARI_FATADR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(484, 185)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(466, 24)
        Me.ComboBox1.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(394, 187)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 20)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Şehir"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(127, 242)
        Me.TextBox11.MaxLength = 50
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(204, 22)
        Me.TextBox11.TabIndex = 16
        '
        'L_CARI_FAT_WEB
        '
        Me.L_CARI_FAT_WEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_WEB.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_WEB.Location = New System.Drawing.Point(16, 246)
        Me.L_CARI_FAT_WEB.Name = "L_CARI_FAT_WEB"
        Me.L_CARI_FAT_WEB.Size = New System.Drawing.Size(107, 20)
        Me.L_CARI_FAT_WEB.TabIndex = 46
        Me.L_CARI_FAT_WEB.Text = "Web"
        Me.L_CARI_FAT_WEB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(127, 214)
        Me.TextBox10.MaxLength = 50
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(204, 22)
        Me.TextBox10.TabIndex = 13
        '
        'L_CARI_FAT_EPOSTA
        '
        Me.L_CARI_FAT_EPOSTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_EPOSTA.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_EPOSTA.Location = New System.Drawing.Point(16, 217)
        Me.L_CARI_FAT_EPOSTA.Name = "L_CARI_FAT_EPOSTA"
        Me.L_CARI_FAT_EPOSTA.Size = New System.Drawing.Size(107, 20)
        Me.L_CARI_FAT_EPOSTA.TabIndex = 44
        Me.L_CARI_FAT_EPOSTA.Text = "e-posta"
        Me.L_CARI_FAT_EPOSTA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(484, 125)
        Me.TextBox9.MaxLength = 50
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(166, 22)
        Me.TextBox9.TabIndex = 7
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(128, 125)
        Me.TextBox8.MaxLength = 50
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(204, 22)
        Me.TextBox8.TabIndex = 5
        '
        'L_CARI_FAT_GSM1
        '
        Me.L_CARI_FAT_GSM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_GSM1.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_GSM1.Location = New System.Drawing.Point(394, 126)
        Me.L_CARI_FAT_GSM1.Name = "L_CARI_FAT_GSM1"
        Me.L_CARI_FAT_GSM1.Size = New System.Drawing.Size(91, 20)
        Me.L_CARI_FAT_GSM1.TabIndex = 38
        Me.L_CARI_FAT_GSM1.Text = "Gsm 1"
        Me.L_CARI_FAT_GSM1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_CARI_FAT_FAX
        '
        Me.L_CARI_FAT_FAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_FAX.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_FAX.Location = New System.Drawing.Point(17, 125)
        Me.L_CARI_FAT_FAX.Name = "L_CARI_FAT_FAX"
        Me.L_CARI_FAT_FAX.Size = New System.Drawing.Size(107, 24)
        Me.L_CARI_FAT_FAX.TabIndex = 37
        Me.L_CARI_FAT_FAX.Text = "Fax"
        '
        'L_CARI_FAT_TEL1
        '
        Me.L_CARI_FAT_TEL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.L_CARI_FAT_TEL1.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_FAT_TEL1.Location = New System.Drawing.Point(17, 100)
        Me.L_CARI_FAT_TEL1.Name = "L_CARI_FAT_TEL1"
        Me.L_CARI_FAT_TEL1.Size = New System.Drawing.Size(107, 21)
        Me.L_CARI_FAT_TEL1.TabIndex = 36
        Me.L_CARI_FAT_TEL1.Text = "Telefon 1"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(128, 69)
        Me.TextBox6.MaxLength = 100
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(887, 22)
        Me.TextBox6.TabIndex = 2
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(128, 41)
        Me.TextBox5.MaxLength = 100
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(887, 22)
        Me.TextBox5.TabIndex = 1
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(128, 13)
        Me.TextBox4.MaxLength = 100
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(887, 22)
        Me.TextBox4.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage3.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage3.Controls.Add(Me.Tsayi3)
        Me.TabPage3.Controls.Add(Me.Label129)
        Me.TabPage3.Controls.Add(Me.ComboBox15)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Controls.Add(Me.TNsayi2)
        Me.TabPage3.Controls.Add(Me.TNsayi1)
        Me.TabPage3.Controls.Add(Me.ComboBox14)
        Me.TabPage3.Controls.Add(Me.Label101)
        Me.TabPage3.Controls.Add(Me.ComboBox13)
        Me.TabPage3.Controls.Add(Me.Label102)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox12)
        Me.TabPage3.Controls.Add(Me.ComboBox8)
        Me.TabPage3.Controls.Add(Me.ComboBox9)
        Me.TabPage3.Controls.Add(Me.TextBox65)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_AYVADE)
        Me.TabPage3.Controls.Add(Me.ComboBox6)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_SATPER)
        Me.TabPage3.Controls.Add(Me.TextBox63)
        Me.TabPage3.Controls.Add(Me.TextBox59)
        Me.TabPage3.Controls.Add(Me.Label76)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_ALVADE)
        Me.TabPage3.Controls.Add(Me.TextBox58)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_SATVADE)
        Me.TabPage3.Controls.Add(Me.ComboBox3)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_RISK_ASIM)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_ALACAK)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_BORC)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_BAKIYE)
        Me.TabPage3.Controls.Add(Me.TextBox24)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_ISK_ORAN)
        Me.TabPage3.Controls.Add(Me.TextBox22)
        Me.TabPage3.Controls.Add(Me.TextBox23)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_ISK_TUT)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_RISK_LIM)
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.TextBox51)
        Me.TabPage3.Controls.Add(Me.TextBox18)
        Me.TabPage3.Controls.Add(Me.TextBox19)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_VERGINOSU)
        Me.TabPage3.Controls.Add(Me.L_CARI_TIC_VERGIDAIRESI)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage3.Text = "Ticari bilgiler"
        '
        'Tsayi3
        '
        Me.Tsayi3.BackColor = System.Drawing.Color.White
        Me.Tsayi3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi3.Location = New System.Drawing.Point(128, 199)
        Me.Tsayi3.Name = "Tsayi3"
        Me.Tsayi3.Size = New System.Drawing.Size(173, 26)
        Me.Tsayi3.TabIndex = 120
        '
        'Label129
        '
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label129.ForeColor = System.Drawing.Color.DimGray
        Me.Label129.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label129.Location = New System.Drawing.Point(6, 203)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(109, 20)
        Me.Label129.TabIndex = 119
        Me.Label129.Text = "Puan Çarpanı"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox15.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox15.Items.AddRange(New Object() {"Mümkün", "Uyar", "Durdur"})
        Me.ComboBox15.Location = New System.Drawing.Point(419, 147)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(190, 24)
        Me.ComboBox15.TabIndex = 116
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label68.ForeColor = System.Drawing.Color.DimGray
        Me.Label68.Location = New System.Drawing.Point(307, 147)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(108, 26)
        Me.Label68.TabIndex = 117
        Me.Label68.Text = "Şube Öndeğeri "
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNsayi2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi2.Location = New System.Drawing.Point(769, 296)
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.Size = New System.Drawing.Size(103, 24)
        Me.TNsayi2.TabIndex = 115
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.SystemColors.Window
        Me.TNsayi1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNsayi1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi1.Location = New System.Drawing.Point(768, 267)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(103, 24)
        Me.TNsayi1.TabIndex = 114
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox14.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox14.Items.AddRange(New Object() {"Mümkün", "Uyar", "Durdur"})
        Me.ComboBox14.Location = New System.Drawing.Point(877, 296)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(100, 24)
        Me.ComboBox14.TabIndex = 112
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label101.ForeColor = System.Drawing.Color.DimGray
        Me.Label101.Location = New System.Drawing.Point(623, 300)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(140, 20)
        Me.Label101.TabIndex = 113
        Me.Label101.Text = "Pörtföy Senet Risk Limiti"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox13.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox13.Items.AddRange(New Object() {"Mümkün", "Uyar", "Durdur"})
        Me.ComboBox13.Location = New System.Drawing.Point(877, 266)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(100, 24)
        Me.ComboBox13.TabIndex = 109
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label102.ForeColor = System.Drawing.Color.DimGray
        Me.Label102.Location = New System.Drawing.Point(623, 270)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(139, 20)
        Me.Label102.TabIndex = 110
        Me.Label102.Text = "Pörtföy Çek Risk Limiti"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBox13.Location = New System.Drawing.Point(9, 177)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(99, 19)
        Me.CheckBox13.TabIndex = 99
        Me.CheckBox13.Text = "Alış Öndeğeri"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBox12.Location = New System.Drawing.Point(9, 152)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(107, 19)
        Me.CheckBox12.TabIndex = 98
        Me.CheckBox12.Text = "Satış Öndeğeri"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox8.ItemHeight = 16
        Me.ComboBox8.Location = New System.Drawing.Point(127, 150)
        Me.ComboBox8.MaxLength = 10
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(174, 24)
        Me.ComboBox8.TabIndex = 97
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox9.ItemHeight = 16
        Me.ComboBox9.Location = New System.Drawing.Point(127, 175)
        Me.ComboBox9.MaxLength = 10
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(174, 24)
        Me.ComboBox9.TabIndex = 96
        '
        'TextBox65
        '
        Me.TextBox65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox65.Location = New System.Drawing.Point(419, 64)
        Me.TextBox65.MaxLength = 10
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(189, 22)
        Me.TextBox65.TabIndex = 64
        '
        'L_CARI_TIC_AYVADE
        '
        Me.L_CARI_TIC_AYVADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_AYVADE.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_AYVADE.Location = New System.Drawing.Point(308, 68)
        Me.L_CARI_TIC_AYVADE.Name = "L_CARI_TIC_AYVADE"
        Me.L_CARI_TIC_AYVADE.Size = New System.Drawing.Size(107, 20)
        Me.L_CARI_TIC_AYVADE.TabIndex = 65
        Me.L_CARI_TIC_AYVADE.Text = "Aylık Vade Oranı"
        Me.L_CARI_TIC_AYVADE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox6.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox6.Items.AddRange(New Object() {"Mümkün", "Uyar", "Durdur"})
        Me.ComboBox6.Location = New System.Drawing.Point(419, 94)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(190, 24)
        Me.ComboBox6.TabIndex = 10
        '
        'L_CARI_TIC_SATPER
        '
        Me.L_CARI_TIC_SATPER.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_SATPER.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_SATPER.Location = New System.Drawing.Point(308, 93)
        Me.L_CARI_TIC_SATPER.Name = "L_CARI_TIC_SATPER"
        Me.L_CARI_TIC_SATPER.Size = New System.Drawing.Size(107, 24)
        Me.L_CARI_TIC_SATPER.TabIndex = 63
        Me.L_CARI_TIC_SATPER.Text = "Satış Personeli"
        Me.L_CARI_TIC_SATPER.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox63
        '
        Me.TextBox63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox63.Enabled = False
        Me.TextBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox63.Location = New System.Drawing.Point(128, 227)
        Me.TextBox63.MaxLength = 30
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(173, 22)
        Me.TextBox63.TabIndex = 8
        '
        'TextBox59
        '
        Me.TextBox59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox59.Location = New System.Drawing.Point(128, 94)
        Me.TextBox59.MaxLength = 10
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(173, 22)
        Me.TextBox59.TabIndex = 3
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label76.ForeColor = System.Drawing.Color.DimGray
        Me.Label76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label76.Location = New System.Drawing.Point(7, 231)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(109, 20)
        Me.Label76.TabIndex = 107
        Me.Label76.Text = "Biriken Para Puanı"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_CARI_TIC_ALVADE
        '
        Me.L_CARI_TIC_ALVADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_ALVADE.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_ALVADE.Location = New System.Drawing.Point(20, 98)
        Me.L_CARI_TIC_ALVADE.Name = "L_CARI_TIC_ALVADE"
        Me.L_CARI_TIC_ALVADE.Size = New System.Drawing.Size(104, 20)
        Me.L_CARI_TIC_ALVADE.TabIndex = 62
        Me.L_CARI_TIC_ALVADE.Text = "Alış Vade Gün"
        Me.L_CARI_TIC_ALVADE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox58
        '
        Me.TextBox58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox58.Location = New System.Drawing.Point(128, 66)
        Me.TextBox58.MaxLength = 10
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(173, 22)
        Me.TextBox58.TabIndex = 2
        '
        'L_CARI_TIC_SATVADE
        '
        Me.L_CARI_TIC_SATVADE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_SATVADE.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_SATVADE.Location = New System.Drawing.Point(18, 70)
        Me.L_CARI_TIC_SATVADE.Name = "L_CARI_TIC_SATVADE"
        Me.L_CARI_TIC_SATVADE.Size = New System.Drawing.Size(104, 20)
        Me.L_CARI_TIC_SATVADE.TabIndex = 60
        Me.L_CARI_TIC_SATVADE.Text = "Satış Vade Gün"
        Me.L_CARI_TIC_SATVADE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox3.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox3.Items.AddRange(New Object() {"Mümkün", "Uyar", "Durdur"})
        Me.ComboBox3.Location = New System.Drawing.Point(419, 122)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(190, 24)
        Me.ComboBox3.TabIndex = 12
        '
        'L_CARI_TIC_RISK_ASIM
        '
        Me.L_CARI_TIC_RISK_ASIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI_TIC_RISK_ASIM.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_RISK_ASIM.Location = New System.Drawing.Point(307, 115)
        Me.L_CARI_TIC_RISK_ASIM.Name = "L_CARI_TIC_RISK_ASIM"
        Me.L_CARI_TIC_RISK_ASIM.Size = New System.Drawing.Size(113, 35)
        Me.L_CARI_TIC_RISK_ASIM.TabIndex = 58
        Me.L_CARI_TIC_RISK_ASIM.Text = "Bakiye Limiti Aşımında"
        Me.L_CARI_TIC_RISK_ASIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(257, 296)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(147, 24)
        Me.Label51.TabIndex = 57
        Me.Label51.Text = "0"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_CARI_TIC_ALACAK
        '
        Me.L_CARI_TIC_ALACAK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_CARI_TIC_ALACAK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI_TIC_ALACAK.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_ALACAK.Location = New System.Drawing.Point(257, 270)
        Me.L_CARI_TIC_ALACAK.Name = "L_CARI_TIC_ALACAK"
        Me.L_CARI_TIC_ALACAK.Size = New System.Drawing.Size(147, 20)
        Me.L_CARI_TIC_ALACAK.TabIndex = 56
        Me.L_CARI_TIC_ALACAK.Text = "Alacağı"
        Me.L_CARI_TIC_ALACAK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Black
        Me.Label48.Location = New System.Drawing.Point(79, 296)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(172, 24)
        Me.Label48.TabIndex = 54
        Me.Label48.Text = "0"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_CARI_TIC_BORC
        '
        Me.L_CARI_TIC_BORC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_CARI_TIC_BORC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI_TIC_BORC.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_BORC.Location = New System.Drawing.Point(79, 270)
        Me.L_CARI_TIC_BORC.Name = "L_CARI_TIC_BORC"
        Me.L_CARI_TIC_BORC.Size = New System.Drawing.Size(172, 20)
        Me.L_CARI_TIC_BORC.TabIndex = 53
        Me.L_CARI_TIC_BORC.Text = "Borcu"
        Me.L_CARI_TIC_BORC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(578, 296)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 24)
        Me.Label25.TabIndex = 52
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(410, 296)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(165, 24)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "0"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_CARI_TIC_BAKIYE
        '
        Me.L_CARI_TIC_BAKIYE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_CARI_TIC_BAKIYE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_CARI_TIC_BAKIYE.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_BAKIYE.Location = New System.Drawing.Point(410, 270)
        Me.L_CARI_TIC_BAKIYE.Name = "L_CARI_TIC_BAKIYE"
        Me.L_CARI_TIC_BAKIYE.Size = New System.Drawing.Size(189, 20)
        Me.L_CARI_TIC_BAKIYE.TabIndex = 50
        Me.L_CARI_TIC_BAKIYE.Text = "Bakiyesi"
        Me.L_CARI_TIC_BAKIYE.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TextBox24
        '
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(419, 201)
        Me.TextBox24.MaxLength = 3
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(189, 22)
        Me.TextBox24.TabIndex = 9
        Me.TextBox24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L_CARI_TIC_ISK_ORAN
        '
        Me.L_CARI_TIC_ISK_ORAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_ISK_ORAN.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_ISK_ORAN.Location = New System.Drawing.Point(307, 205)
        Me.L_CARI_TIC_ISK_ORAN.Name = "L_CARI_TIC_ISK_ORAN"
        Me.L_CARI_TIC_ISK_ORAN.Size = New System.Drawing.Size(108, 20)
        Me.L_CARI_TIC_ISK_ORAN.TabIndex = 45
        Me.L_CARI_TIC_ISK_ORAN.Text = "İskonto oranı"
        Me.L_CARI_TIC_ISK_ORAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox22
        '
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(128, 122)
        Me.TextBox22.MaxLength = 17
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(173, 22)
        Me.TextBox22.TabIndex = 8
        Me.TextBox22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox23
        '
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(419, 172)
        Me.TextBox23.MaxLength = 17
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(189, 22)
        Me.TextBox23.TabIndex = 11
        Me.TextBox23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'L_CARI_TIC_ISK_TUT
        '
        Me.L_CARI_TIC_ISK_TUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_ISK_TUT.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_ISK_TUT.Location = New System.Drawing.Point(308, 174)
        Me.L_CARI_TIC_ISK_TUT.Name = "L_CARI_TIC_ISK_TUT"
        Me.L_CARI_TIC_ISK_TUT.Size = New System.Drawing.Size(108, 20)
        Me.L_CARI_TIC_ISK_TUT.TabIndex = 42
        Me.L_CARI_TIC_ISK_TUT.Text = "İskonto Tutarı"
        Me.L_CARI_TIC_ISK_TUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
