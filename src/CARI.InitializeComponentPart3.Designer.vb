Partial Class CARI
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI))
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label27.ForeColor = System.Drawing.Color.DimGray
        Me.Label27.Location = New System.Drawing.Point(629, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(315, 12)
        Me.Label27.TabIndex = 75
        Me.Label27.Text = "Açıklama (1)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox27
        '
        Me.TextBox27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(628, 34)
        Me.TextBox27.MaxLength = 8000
        Me.TextBox27.Multiline = True
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox27.Size = New System.Drawing.Size(389, 86)
        Me.TextBox27.TabIndex = 0
        '
        'L_CARI_TIC_RISK_LIM
        '
        Me.L_CARI_TIC_RISK_LIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_RISK_LIM.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_RISK_LIM.Location = New System.Drawing.Point(21, 125)
        Me.L_CARI_TIC_RISK_LIM.Name = "L_CARI_TIC_RISK_LIM"
        Me.L_CARI_TIC_RISK_LIM.Size = New System.Drawing.Size(104, 20)
        Me.L_CARI_TIC_RISK_LIM.TabIndex = 41
        Me.L_CARI_TIC_RISK_LIM.Text = "Bakiye limiti"
        Me.L_CARI_TIC_RISK_LIM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label59.ForeColor = System.Drawing.Color.DimGray
        Me.Label59.Location = New System.Drawing.Point(629, 123)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(315, 12)
        Me.Label59.TabIndex = 80
        Me.Label59.Text = "Açıklama (2)"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TextBox51
        '
        Me.TextBox51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox51.Location = New System.Drawing.Point(628, 137)
        Me.TextBox51.MaxLength = 8000
        Me.TextBox51.Multiline = True
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox51.Size = New System.Drawing.Size(389, 81)
        Me.TextBox51.TabIndex = 1
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(128, 38)
        Me.TextBox18.MaxLength = 30
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(173, 22)
        Me.TextBox18.TabIndex = 0
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(419, 36)
        Me.TextBox19.MaxLength = 30
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(189, 22)
        Me.TextBox19.TabIndex = 1
        '
        'L_CARI_TIC_VERGINOSU
        '
        Me.L_CARI_TIC_VERGINOSU.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_VERGINOSU.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_VERGINOSU.Location = New System.Drawing.Point(308, 40)
        Me.L_CARI_TIC_VERGINOSU.Name = "L_CARI_TIC_VERGINOSU"
        Me.L_CARI_TIC_VERGINOSU.Size = New System.Drawing.Size(107, 20)
        Me.L_CARI_TIC_VERGINOSU.TabIndex = 30
        Me.L_CARI_TIC_VERGINOSU.Text = "Vergi numarası"
        Me.L_CARI_TIC_VERGINOSU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_CARI_TIC_VERGIDAIRESI
        '
        Me.L_CARI_TIC_VERGIDAIRESI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.L_CARI_TIC_VERGIDAIRESI.ForeColor = System.Drawing.Color.DimGray
        Me.L_CARI_TIC_VERGIDAIRESI.Location = New System.Drawing.Point(20, 42)
        Me.L_CARI_TIC_VERGIDAIRESI.Name = "L_CARI_TIC_VERGIDAIRESI"
        Me.L_CARI_TIC_VERGIDAIRESI.Size = New System.Drawing.Size(104, 20)
        Me.L_CARI_TIC_VERGIDAIRESI.TabIndex = 29
        Me.L_CARI_TIC_VERGIDAIRESI.Text = "Vergi dairesi"
        Me.L_CARI_TIC_VERGIDAIRESI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage5
        '
        Me.TabPage5.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage5.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage5.Text = "Kimlik bilgileri"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.TbTarih5)
        Me.GroupBox2.Controls.Add(Me.Label82)
        Me.GroupBox2.Controls.Add(Me.Label81)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.Label79)
        Me.GroupBox2.Controls.Add(Me.Label78)
        Me.GroupBox2.Controls.Add(Me.Label77)
        Me.GroupBox2.Controls.Add(Me.Button18)
        Me.GroupBox2.Controls.Add(Me.Label64)
        Me.GroupBox2.Controls.Add(Me.TextBox55)
        Me.GroupBox2.Controls.Add(Me.Label63)
        Me.GroupBox2.Controls.Add(Me.TextBox32)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.TextBox33)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.TextBox34)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.TextBox35)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.TextBox36)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.TextBox37)
        Me.GroupBox2.Controls.Add(Me.Label33)
        Me.GroupBox2.Controls.Add(Me.TextBox38)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.TextBox39)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.Label36)
        Me.GroupBox2.Controls.Add(Me.TextBox40)
        Me.GroupBox2.Controls.Add(Me.TextBox41)
        Me.GroupBox2.Controls.Add(Me.Label37)
        Me.GroupBox2.Controls.Add(Me.TextBox42)
        Me.GroupBox2.Controls.Add(Me.Label38)
        Me.GroupBox2.Controls.Add(Me.TextBox43)
        Me.GroupBox2.Controls.Add(Me.Label39)
        Me.GroupBox2.Controls.Add(Me.TextBox44)
        Me.GroupBox2.Controls.Add(Me.Label40)
        Me.GroupBox2.Controls.Add(Me.Label41)
        Me.GroupBox2.Controls.Add(Me.TextBox46)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.TextBox48)
        Me.GroupBox2.Controls.Add(Me.Label45)
        Me.GroupBox2.Controls.Add(Me.TextBox49)
        Me.GroupBox2.Controls.Add(Me.TextBox50)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1023, 369)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(98, 163)
        Me.TbTarih5.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(117, 23)
        Me.TbTarih5.TabIndex = 96
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.DimGray
        Me.Label82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label82.Location = New System.Drawing.Point(448, 57)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(86, 18)
        Me.Label82.TabIndex = 95
        Me.Label82.Text = "Doğum Yılı"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.DimGray
        Me.Label81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label81.Location = New System.Drawing.Point(448, 36)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(86, 18)
        Me.Label81.TabIndex = 94
        Me.Label81.Text = "Soy İsim"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.DimGray
        Me.Label80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label80.Location = New System.Drawing.Point(448, 15)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(86, 18)
        Me.Label80.TabIndex = 93
        Me.Label80.Text = "İsim"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label79
        '
        Me.Label79.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label79.Location = New System.Drawing.Point(538, 60)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(478, 18)
        Me.Label79.TabIndex = 92
        '
        'Label78
        '
        Me.Label78.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label78.Location = New System.Drawing.Point(538, 37)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(478, 18)
        Me.Label78.TabIndex = 91
        '
        'Label77
        '
        Me.Label77.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label77.Location = New System.Drawing.Point(538, 14)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(478, 18)
        Me.Label77.TabIndex = 90
        '
        'Button18
        '
        Me.Button18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button18.Appearance.Options.UseFont = True
        Me.Button18.Appearance.Options.UseForeColor = True
        Me.Button18.ImageOptions.Image = CType(resources.GetObject("Button18.ImageOptions.Image"), System.Drawing.Image)
        Me.Button18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button18.Location = New System.Drawing.Point(8, 13)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(206, 29)
        Me.Button18.TabIndex = 89
        Me.Button18.Text = "T.C. Kimlik Sorgula"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label64.ForeColor = System.Drawing.Color.DimGray
        Me.Label64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label64.Location = New System.Drawing.Point(448, 213)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(90, 24)
        Me.Label64.TabIndex = 88
        Me.Label64.Text = "Alındığı Tarihi"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox55
        '
        Me.TextBox55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(538, 218)
        Me.TextBox55.MaxLength = 10
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(478, 22)
        Me.TextBox55.TabIndex = 18
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label63.ForeColor = System.Drawing.Color.DimGray
        Me.Label63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label63.Location = New System.Drawing.Point(220, 218)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(70, 24)
        Me.Label63.TabIndex = 86
        Me.Label63.Text = "İş Sicil No "
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox32
        '
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(294, 216)
        Me.TextBox32.MaxLength = 10
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(146, 22)
        Me.TextBox32.TabIndex = 12
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label32.Location = New System.Drawing.Point(448, 186)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(90, 24)
        Me.Label32.TabIndex = 84
        Me.Label32.Text = "Veriliş Tarihi"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox33
        '
        Me.TextBox33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(538, 191)
        Me.TextBox33.MaxLength = 10
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(478, 22)
        Me.TextBox33.TabIndex = 17
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label31.Location = New System.Drawing.Point(448, 159)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 24)
        Me.Label31.TabIndex = 82
        Me.Label31.Text = "Veriliş Sebebi"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox34
        '
        Me.TextBox34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(538, 164)
        Me.TextBox34.MaxLength = 30
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(478, 22)
        Me.TextBox34.TabIndex = 16
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(448, 132)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 24)
        Me.Label30.TabIndex = 80
        Me.Label30.Text = "Verildiği Yer"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox35
        '
        Me.TextBox35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(538, 137)
        Me.TextBox35.MaxLength = 20
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(478, 22)
        Me.TextBox35.TabIndex = 15
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(220, 190)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 24)
        Me.Label29.TabIndex = 78
        Me.Label29.Text = "Cüz. No "
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox36
        '
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(294, 188)
        Me.TextBox36.MaxLength = 10
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(146, 22)
        Me.TextBox36.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label28.Location = New System.Drawing.Point(220, 162)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 24)
        Me.Label28.TabIndex = 76
        Me.Label28.Text = "Aile/Sı.No"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox37
        '
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(294, 160)
        Me.TextBox37.MaxLength = 10
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(146, 22)
        Me.TextBox37.TabIndex = 10
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label33.ForeColor = System.Drawing.Color.DimGray
        Me.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label33.Location = New System.Drawing.Point(220, 134)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 24)
        Me.Label33.TabIndex = 74
        Me.Label33.Text = "Cilt/Sa.No"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox38
        '
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(294, 132)
        Me.TextBox38.MaxLength = 10
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(146, 22)
        Me.TextBox38.TabIndex = 9
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(222, 106)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(68, 24)
        Me.Label34.TabIndex = 72
        Me.Label34.Text = "Mah-Köy"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox39
        '
        Me.TextBox39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(538, 83)
        Me.TextBox39.MaxLength = 20
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(478, 22)
        Me.TextBox39.TabIndex = 13
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label35.Location = New System.Drawing.Point(448, 105)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(90, 24)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "İlçesi"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label36.Location = New System.Drawing.Point(446, 78)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(88, 24)
        Me.Label36.TabIndex = 68
        Me.Label36.Text = "İli"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox40
        '
        Me.TextBox40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(538, 110)
        Me.TextBox40.MaxLength = 20
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(478, 22)
        Me.TextBox40.TabIndex = 14
        '
        'TextBox41
        '
        Me.TextBox41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(294, 104)
        Me.TextBox41.MaxLength = 20
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(146, 22)
        Me.TextBox41.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label37.ForeColor = System.Drawing.Color.DimGray
        Me.Label37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label37.Location = New System.Drawing.Point(222, 78)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(68, 24)
        Me.Label37.TabIndex = 66
        Me.Label37.Text = "Uyruğu"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox42
        '
        Me.TextBox42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(295, 77)
        Me.TextBox42.MaxLength = 10
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(145, 22)
        Me.TextBox42.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label38.Location = New System.Drawing.Point(8, 215)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(82, 24)
        Me.Label38.TabIndex = 64
        Me.Label38.Text = "Dini"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox43
        '
        Me.TextBox43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(98, 215)
        Me.TextBox43.MaxLength = 10
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(116, 22)
        Me.TextBox43.TabIndex = 6
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label39.Location = New System.Drawing.Point(8, 190)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(90, 24)
        Me.Label39.TabIndex = 62
        Me.Label39.Text = "Kan Grubu"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox44
        '
        Me.TextBox44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(98, 186)
        Me.TextBox44.MaxLength = 5
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(116, 22)
        Me.TextBox44.TabIndex = 5
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label40.Location = New System.Drawing.Point(8, 164)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 24)
        Me.Label40.TabIndex = 60
        Me.Label40.Text = "Doğum Tarihi"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label41.Location = New System.Drawing.Point(8, 136)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(90, 24)
        Me.Label41.TabIndex = 58
        Me.Label41.Text = "Doğum Yeri"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox46
        '
        Me.TextBox46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(98, 134)
        Me.TextBox46.MaxLength = 20
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(116, 22)
        Me.TextBox46.TabIndex = 3
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label42.ForeColor = System.Drawing.Color.DimGray
        Me.Label42.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label42.Location = New System.Drawing.Point(8, 108)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 24)
        Me.Label42.TabIndex = 56
        Me.Label42.Text = "Ana Adı"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label43.ForeColor = System.Drawing.Color.DimGray
        Me.Label43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label43.Location = New System.Drawing.Point(7, 80)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 24)
        Me.Label43.TabIndex = 53
        Me.Label43.Text = "Baba Adı"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox48
        '
        Me.TextBox48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(98, 106)
        Me.TextBox48.MaxLength = 20
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(116, 22)
        Me.TextBox48.TabIndex = 2
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label45.ForeColor = System.Drawing.Color.DimGray
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(7, 49)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 24)
        Me.Label45.TabIndex = 52
        Me.Label45.Text = "Seri No"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox49
        '
        Me.TextBox49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(98, 48)
        Me.TextBox49.MaxLength = 20
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(116, 22)
        Me.TextBox49.TabIndex = 0
        '
        'TextBox50
        '
        Me.TextBox50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(98, 78)
        Me.TextBox50.MaxLength = 20
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(116, 22)
        Me.TextBox50.TabIndex = 1
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.SplitContainer1)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage17.Text = "Risk Yönetimi"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel13)
        Me.SplitContainer1.Size = New System.Drawing.Size(1017, 363)
        Me.SplitContainer1.SplitterDistance = 724
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel11)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel12)
        Me.SplitContainer2.Size = New System.Drawing.Size(724, 363)
        Me.SplitContainer2.SplitterDistance = 341
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.XGrid3)
        Me.Panel11.Controls.Add(Me.Label108)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(341, 363)
        Me.Panel11.TabIndex = 0
        '
        'XGrid3
        '
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid3.Location = New System.Drawing.Point(0, 26)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(339, 335)
        Me.XGrid3.TabIndex = 210
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.Color.White
        Me.Label108.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label108.ForeColor = System.Drawing.Color.DimGray
        Me.Label108.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label108.Location = New System.Drawing.Point(0, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(339, 26)
        Me.Label108.TabIndex = 55
        Me.Label108.Text = "Çek Riski"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel12
        '
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.XGrid4)
        Me.Panel12.Controls.Add(Me.Label109)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(379, 363)
        Me.Panel12.TabIndex = 1
        '
        'XGrid4
        '
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid4.Location = New System.Drawing.Point(0, 26)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(377, 335)
        Me.XGrid4.TabIndex = 211
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.Color.White
        Me.Label109.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label109.ForeColor = System.Drawing.Color.DimGray
        Me.Label109.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label109.Location = New System.Drawing.Point(0, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(377, 26)
        Me.Label109.TabIndex = 55
        Me.Label109.Text = "Senet Riski"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Label115)
        Me.Panel13.Controls.Add(Me.Label116)
        Me.Panel13.Controls.Add(Me.Label117)
        Me.Panel13.Controls.Add(Me.Label118)
        Me.Panel13.Controls.Add(Me.TNsayi3)
        Me.Panel13.Controls.Add(Me.Label110)
        Me.Panel13.Controls.Add(Me.Label111)
        Me.Panel13.Controls.Add(Me.Label112)
        Me.Panel13.Controls.Add(Me.Label113)
        Me.Panel13.Controls.Add(Me.Label114)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(289, 363)
        Me.Panel13.TabIndex = 2
        '
        'Label115
        '
        Me.Label115.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label115.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label115.ForeColor = System.Drawing.Color.Black
        Me.Label115.Location = New System.Drawing.Point(155, 148)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(119, 24)
        Me.Label115.TabIndex = 71
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label116
        '
        Me.Label116.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label116.ForeColor = System.Drawing.Color.Black
        Me.Label116.Location = New System.Drawing.Point(155, 120)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(119, 24)
        Me.Label116.TabIndex = 68
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label117
        '
        Me.Label117.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label117.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label117.ForeColor = System.Drawing.Color.Black
        Me.Label117.Location = New System.Drawing.Point(155, 204)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(119, 24)
        Me.Label117.TabIndex = 70
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label118
        '
        Me.Label118.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label118.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label118.ForeColor = System.Drawing.Color.Black
        Me.Label118.Location = New System.Drawing.Point(155, 176)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(119, 24)
        Me.Label118.TabIndex = 69
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TNsayi3
        '
        Me.TNsayi3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNsayi3.BackColor = System.Drawing.Color.White
        Me.TNsayi3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi3.Location = New System.Drawing.Point(154, 90)
        Me.TNsayi3.Name = "TNsayi3"
        Me.TNsayi3.Size = New System.Drawing.Size(120, 24)
        Me.TNsayi3.TabIndex = 67
        '
        'Label110
        '
        Me.Label110.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.DimGray
        Me.Label110.Location = New System.Drawing.Point(29, 91)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(121, 24)
        Me.Label110.TabIndex = 62
        Me.Label110.Text = "Toplam Kredi Risk Limiti"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label111
        '
        Me.Label111.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.DimGray
        Me.Label111.Location = New System.Drawing.Point(29, 146)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(121, 24)
        Me.Label111.TabIndex = 66
        Me.Label111.Text = "Senet Riski"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label112
        '
        Me.Label112.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.DimGray
        Me.Label112.Location = New System.Drawing.Point(29, 118)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(121, 24)
        Me.Label112.TabIndex = 63
        Me.Label112.Text = "Çek Riski"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label113
        '
        Me.Label113.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label113.ForeColor = System.Drawing.Color.DimGray
        Me.Label113.Location = New System.Drawing.Point(29, 202)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(121, 24)
        Me.Label113.TabIndex = 65
        Me.Label113.Text = "Toplam Risk"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Me.Label114.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label114.ForeColor = System.Drawing.Color.DimGray
        Me.Label114.Location = New System.Drawing.Point(29, 174)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(121, 24)
        Me.Label114.TabIndex = 64
        Me.Label114.Text = "Açık Bakiye"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage4.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage4.Controls.Add(Me.Label128)
        Me.TabPage4.Controls.Add(Me.TextBox86)
        Me.TabPage4.Controls.Add(Me.SimpleButton10)
        Me.TabPage4.Controls.Add(Me.Label127)
        Me.TabPage4.Controls.Add(Me.SimpleButton9)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.G4)
        Me.TabPage4.Controls.Add(Me.G3)
        Me.TabPage4.Controls.Add(Me.G2)
        Me.TabPage4.Controls.Add(Me.G1)
        Me.TabPage4.Controls.Add(Me.Button53)
        Me.TabPage4.Controls.Add(Me.Button52)
        Me.TabPage4.Controls.Add(Me.Button51)
        Me.TabPage4.Controls.Add(Me.Button50)
        Me.TabPage4.Controls.Add(Me.L_CARI_TIC_HES_TUR)
        Me.TabPage4.Controls.Add(Me.L_CARI_TIC_HES_GRP)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.TextBox21)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.TextBox20)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.Button2)
        Me.TabPage4.Controls.Add(Me.TextBox64)
        Me.TabPage4.Controls.Add(Me.Label88)
        Me.TabPage4.Controls.Add(Me.ComboBox7)
        Me.TabPage4.Controls.Add(Me.Label87)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.TextBox57)
        Me.TabPage4.Controls.Add(Me.Button13)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.MUH_L2)
        Me.TabPage4.Controls.Add(Me.MUH_TEXT)
        Me.TabPage4.Controls.Add(Me.MUH_BUT)
        Me.TabPage4.Controls.Add(Me.MUH_L1)
        Me.TabPage4.Controls.Add(Me.TextBox52)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.TextBox53)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.TextBox54)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.TextBox30)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage4.Text = "Grup bilgileri"
        '
        'Label128
        '
        Me.Label128.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label128.ForeColor = System.Drawing.Color.DimGray
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(259, 300)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(253, 24)
        Me.Label128.TabIndex = 132
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox86
        '
        Me.TextBox86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox86.Location = New System.Drawing.Point(128, 300)
        Me.TextBox86.MaxLength = 30
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(101, 22)
        Me.TextBox86.TabIndex = 130
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton10.Location = New System.Drawing.Point(229, 300)
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(29, 26)
        Me.SimpleButton10.TabIndex = 131
        Me.SimpleButton10.Text = "..."
        '
        'Label127
        '
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.DimGray
        Me.Label127.Location = New System.Drawing.Point(7, 303)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(105, 20)
        Me.Label127.TabIndex = 129
        Me.Label127.Text = "Referans Carisi"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton9.Appearance.Options.UseFont = True
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        Me.SimpleButton9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton9.Location = New System.Drawing.Point(128, 241)
        Me.SimpleButton9.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(101, 26)
        Me.SimpleButton9.TabIndex = 128
        Me.SimpleButton9.Text = "Muh Hesap Oluştur"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.DGV6)
        Me.GroupBox6.Controls.Add(Me.CGrp1)
        Me.GroupBox6.Controls.Add(Me.Button58)
        Me.GroupBox6.Controls.Add(Me.Button57)
        Me.GroupBox6.Controls.Add(Me.Button56)
        Me.GroupBox6.Location = New System.Drawing.Point(521, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(494, 353)
        Me.GroupBox6.TabIndex = 100
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Cari Hesap Hiyerarşi Üyelik Grupları"
        '
        'DGV6
        '
        Me.DGV6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV6.BackColor = System.Drawing.Color.White
        Me.DGV6.DataSource = Nothing
        Me.DGV6.Location = New System.Drawing.Point(12, 127)
        Me.DGV6.Name = "DGV6"
        Me.DGV6.RowCount = 0
        Me.DGV6.Size = New System.Drawing.Size(482, 221)
        Me.DGV6.TabIndex = 160
        Me.DGV6.X_RowCount = 0
        Me.DGV6.X_Secili_Satir = 0
        Me.DGV6.X_Secili_Sutun = ""
        '
        'CGrp1
        '
        Me.CGrp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CGrp1.BackColor = System.Drawing.Color.White
        Me.CGrp1.G1_Id = CType(0, Long)
        Me.CGrp1.G1_Text = ""
        Me.CGrp1.G2_Id = CType(0, Long)
        Me.CGrp1.G2_Text = ""
        Me.CGrp1.G3_Id = CType(0, Long)
        Me.CGrp1.G3_Text = ""
        Me.CGrp1.G4_Id = CType(0, Long)
        Me.CGrp1.G4_Text = ""
        Me.CGrp1.Location = New System.Drawing.Point(6, 18)
        Me.CGrp1.Name = "CGrp1"
        Me.CGrp1.Size = New System.Drawing.Size(418, 103)
        Me.CGrp1.SQL_IN = ""
        Me.CGrp1.TabIndex = 159
        '
        'Button58
        '
        Me.Button58.Anchor = (System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right)
        Me.Button58.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button58.Appearance.Options.UseForeColor = True
        Me.Button58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button58.Location = New System.Drawing.Point(430, 73)
    End Sub
End Class
