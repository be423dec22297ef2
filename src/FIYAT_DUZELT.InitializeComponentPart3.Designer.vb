Partial Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FIYAT_DUZELT))
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton8.TabIndex = 200
        Me.SimpleButton8.Text = "Güncelle"
        '
        'Button43
        '
        Me.Button43.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button43.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button43.Appearance.Options.UseFont = True
        Me.Button43.Appearance.Options.UseForeColor = True
        Me.Button43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button43.ImageOptions.Image = CType(resources.GetObject("Button43.ImageOptions.Image"), System.Drawing.Image)
        Me.Button43.Location = New System.Drawing.Point(296, 132)
        Me.Button43.LookAndFeel.SkinName = "Lilian"
        Me.Button43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(96, 25)
        Me.Button43.TabIndex = 194
        Me.Button43.Text = "Güncelle"
        '
        'Button44
        '
        Me.Button44.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button44.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button44.Appearance.Options.UseFont = True
        Me.Button44.Appearance.Options.UseForeColor = True
        Me.Button44.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button44.ImageOptions.Image = CType(resources.GetObject("Button44.ImageOptions.Image"), System.Drawing.Image)
        Me.Button44.Location = New System.Drawing.Point(296, 105)
        Me.Button44.LookAndFeel.SkinName = "Lilian"
        Me.Button44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(96, 25)
        Me.Button44.TabIndex = 193
        Me.Button44.Text = "Güncelle"
        '
        'Button37
        '
        Me.Button37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button37.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button37.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button37.Appearance.Options.UseFont = True
        Me.Button37.Appearance.Options.UseForeColor = True
        Me.Button37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button37.ImageOptions.Image = CType(resources.GetObject("Button37.ImageOptions.Image"), System.Drawing.Image)
        Me.Button37.Location = New System.Drawing.Point(902, 142)
        Me.Button37.LookAndFeel.SkinName = "Lilian"
        Me.Button37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(96, 25)
        Me.Button37.TabIndex = 186
        Me.Button37.Text = "Güncelle"
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseFont = True
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.ImageOptions.Image = CType(resources.GetObject("Button14.ImageOptions.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(902, 117)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(96, 25)
        Me.Button14.TabIndex = 185
        Me.Button14.Text = "Güncelle"
        '
        'Button13
        '
        Me.Button13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.ImageOptions.Image = CType(resources.GetObject("Button13.ImageOptions.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(296, 75)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(96, 25)
        Me.Button13.TabIndex = 102
        Me.Button13.Text = "Güncelle"
        '
        'Button12
        '
        Me.Button12.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseFont = True
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.ImageOptions.Image = CType(resources.GetObject("Button12.ImageOptions.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(296, 48)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(96, 25)
        Me.Button12.TabIndex = 101
        Me.Button12.Text = "Güncelle"
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(85, 256)
        Me.TbTarih4.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(208, 23)
        Me.TbTarih4.TabIndex = 226
        '
        'CBM_OzNitelik2
        '
        Me.CBM_OzNitelik2.AllowDrop = True
        Me.CBM_OzNitelik2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBM_OzNitelik2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CBM_OzNitelik2.BackColor = System.Drawing.Color.White
        Me.CBM_OzNitelik2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CBM_OzNitelik2.Location = New System.Drawing.Point(508, 224)
        Me.CBM_OzNitelik2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CBM_OzNitelik2.Name = "CBM_OzNitelik2"
        Me.CBM_OzNitelik2.Size = New System.Drawing.Size(388, 25)
        Me.CBM_OzNitelik2.TabIndex = 221
        '
        'Tsayi2
        '
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        Me.Tsayi2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi2.Location = New System.Drawing.Point(174, 77)
        Me.Tsayi2.Name = "Tsayi2"
        Me.Tsayi2.Size = New System.Drawing.Size(120, 20)
        Me.Tsayi2.TabIndex = 100
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi1.Location = New System.Drawing.Point(174, 51)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(120, 20)
        Me.Tsayi1.TabIndex = 99
        '
        'SGruplar2
        '
        Me.SGruplar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar2.BackColor = System.Drawing.Color.White
        Me.SGruplar2.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar2.Location = New System.Drawing.Point(401, 19)
        Me.SGruplar2.Name = "SGruplar2"
        Me.SGruplar2.Size = New System.Drawing.Size(501, 100)
        Me.SGruplar2.TabIndex = 178
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.SimpleButton26)
        Me.TabPage4.Controls.Add(Me.Label41)
        Me.TabPage4.Controls.Add(Me.ComboBox17)
        Me.TabPage4.Controls.Add(Me.SimpleButton1)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.ComboBox18)
        Me.TabPage4.Controls.Add(Me.Button22)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Button21)
        Me.TabPage4.Controls.Add(Me.Button20)
        Me.TabPage4.Controls.Add(Me.TextBox11)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.ComboBox8)
        Me.TabPage4.Controls.Add(Me.ComboBox7)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Button19)
        Me.TabPage4.Controls.Add(Me.Button18)
        Me.TabPage4.Controls.Add(Me.TNsayi3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Fiyat/İsk Politikası Güncelleme"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'SimpleButton26
        '
        Me.SimpleButton26.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton26.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton26.Appearance.Options.UseFont = True
        Me.SimpleButton26.Appearance.Options.UseForeColor = True
        Me.SimpleButton26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton26.ImageOptions.Image = CType(resources.GetObject("SimpleButton26.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton26.Location = New System.Drawing.Point(633, 188)
        Me.SimpleButton26.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton26.Name = "SimpleButton26"
        Me.SimpleButton26.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton26.TabIndex = 213
        Me.SimpleButton26.Text = "Güncelle"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.Location = New System.Drawing.Point(184, 190)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(184, 23)
        Me.Label41.TabIndex = 212
        Me.Label41.Text = "Yazar Kasa Fiyat Değişimi"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox17.Location = New System.Drawing.Point(405, 188)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(232, 24)
        Me.ComboBox17.TabIndex = 211
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(634, 160)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton1.TabIndex = 210
        Me.SimpleButton1.Text = "Güncelle"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label44.Location = New System.Drawing.Point(402, 141)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(235, 16)
        Me.Label44.TabIndex = 209
        Me.Label44.Text = "Güncellenecek İskonto % Oranı"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(377, 165)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(25, 19)
        Me.Label43.TabIndex = 128
        Me.Label43.Text = " = "
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label36.Location = New System.Drawing.Point(184, 141)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(184, 16)
        Me.Label36.TabIndex = 127
        Me.Label36.Text = "Güncellenecek İskonto Alanı"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox18.Location = New System.Drawing.Point(187, 160)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(164, 24)
        Me.ComboBox18.TabIndex = 126
        '
        'Button22
        '
        Me.Button22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button22.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button22.Appearance.Options.UseFont = True
        Me.Button22.Appearance.Options.UseForeColor = True
        Me.Button22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button22.ImageOptions.Image = CType(resources.GetObject("Button22.ImageOptions.Image"), System.Drawing.Image)
        Me.Button22.Location = New System.Drawing.Point(634, 110)
        Me.Button22.LookAndFeel.SkinName = "Lilian"
        Me.Button22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(96, 25)
        Me.Button22.TabIndex = 125
        Me.Button22.Text = "Güncelle"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(328, 106)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 19)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = " = "
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label18.Location = New System.Drawing.Point(184, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(406, 19)
        Me.Label18.TabIndex = 123
        Me.Label18.Text = "Güncelleme işleminden önce kayıtları satır bazında seçiniz."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button21
        '
        Me.Button21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button21.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button21.Appearance.Options.UseFont = True
        Me.Button21.Appearance.Options.UseForeColor = True
        Me.Button21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button21.Location = New System.Drawing.Point(686, 14)
        Me.Button21.LookAndFeel.SkinName = "Lilian"
        Me.Button21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(44, 25)
        Me.Button21.TabIndex = 122
        Me.Button21.Text = "-"
        '
        'Button20
        '
        Me.Button20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button20.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button20.Appearance.Options.UseFont = True
        Me.Button20.Appearance.Options.UseForeColor = True
        Me.Button20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button20.Location = New System.Drawing.Point(634, 14)
        Me.Button20.LookAndFeel.SkinName = "Lilian"
        Me.Button20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(44, 25)
        Me.Button20.TabIndex = 121
        Me.Button20.Text = "+"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox11.Location = New System.Drawing.Point(360, 110)
        Me.TextBox11.MaxLength = 100
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(270, 20)
        Me.TextBox11.TabIndex = 120
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.Location = New System.Drawing.Point(184, 112)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(148, 16)
        Me.Label17.TabIndex = 119
        Me.Label17.Text = "% Fiyat Çarpanı"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox8.Location = New System.Drawing.Point(360, 78)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(270, 24)
        Me.ComboBox8.TabIndex = 116
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox7.Location = New System.Drawing.Point(360, 46)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(270, 24)
        Me.ComboBox7.TabIndex = 115
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(328, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 19)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = " = "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(328, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 19)
        Me.Label15.TabIndex = 113
        Me.Label15.Text = " = "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.Location = New System.Drawing.Point(184, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 19)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "Satış Fiyat Öndeğeri"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label14.Location = New System.Drawing.Point(184, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 19)
        Me.Label14.TabIndex = 111
        Me.Label14.Text = "Alış Fiyat Öndeğeri"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button19
        '
        Me.Button19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button19.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button19.Appearance.Options.UseFont = True
        Me.Button19.Appearance.Options.UseForeColor = True
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.ImageOptions.Image = CType(resources.GetObject("Button19.ImageOptions.Image"), System.Drawing.Image)
        Me.Button19.Location = New System.Drawing.Point(634, 78)
        Me.Button19.LookAndFeel.SkinName = "Lilian"
        Me.Button19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(96, 25)
        Me.Button19.TabIndex = 118
        Me.Button19.Text = "Güncelle"
        '
        'Button18
        '
        Me.Button18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button18.Appearance.Options.UseFont = True
        Me.Button18.Appearance.Options.UseForeColor = True
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.ImageOptions.Image = CType(resources.GetObject("Button18.ImageOptions.Image"), System.Drawing.Image)
        Me.Button18.Location = New System.Drawing.Point(634, 46)
        Me.Button18.LookAndFeel.SkinName = "Lilian"
        Me.Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(96, 25)
        Me.Button18.TabIndex = 117
        Me.Button18.Text = "Güncelle"
        '
        'TNsayi3
        '
        Me.TNsayi3.BackColor = System.Drawing.Color.White
        Me.TNsayi3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi3.Location = New System.Drawing.Point(405, 160)
        Me.TNsayi3.Name = "TNsayi3"
        Me.TNsayi3.Size = New System.Drawing.Size(232, 24)
        Me.TNsayi3.TabIndex = 208
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.SimpleButton16)
        Me.TabPage5.Controls.Add(Me.SimpleButton18)
        Me.TabPage5.Controls.Add(Me.SimpleButton19)
        Me.TabPage5.Controls.Add(Me.SimpleButton20)
        Me.TabPage5.Controls.Add(Me.SimpleButton21)
        Me.TabPage5.Controls.Add(Me.SimpleButton17)
        Me.TabPage5.Controls.Add(Me.SimpleButton14)
        Me.TabPage5.Controls.Add(Me.SimpleButton15)
        Me.TabPage5.Controls.Add(Me.Button26)
        Me.TabPage5.Controls.Add(Me.Button25)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Button23)
        Me.TabPage5.Controls.Add(Me.Button24)
        Me.TabPage5.Controls.Add(Me.HL_LISTE6)
        Me.TabPage5.Controls.Add(Me.HL_LISTE8)
        Me.TabPage5.Controls.Add(Me.HL_LISTE9)
        Me.TabPage5.Controls.Add(Me.HL_LISTE10)
        Me.TabPage5.Controls.Add(Me.HL_LISTE11)
        Me.TabPage5.Controls.Add(Me.HL_LISTE7)
        Me.TabPage5.Controls.Add(Me.HL_LISTE4)
        Me.TabPage5.Controls.Add(Me.HL_LISTE5)
        Me.TabPage5.Controls.Add(Me.HL_LISTE2)
        Me.TabPage5.Controls.Add(Me.HL_LISTE1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Muhasebe Kodları"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton16.Appearance.Options.UseFont = True
        Me.SimpleButton16.Appearance.Options.UseForeColor = True
        Me.SimpleButton16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton16.ImageOptions.Image = CType(resources.GetObject("SimpleButton16.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton16.Location = New System.Drawing.Point(953, 133)
        Me.SimpleButton16.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.SimpleButton16.Size = New System.Drawing.Size(79, 25)
        Me.SimpleButton16.TabIndex = 149
        Me.SimpleButton16.Text = "Güncelle"
        '
        'SimpleButton18
        '
        Me.SimpleButton18.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton18.Appearance.Options.UseFont = True
        Me.SimpleButton18.Appearance.Options.UseForeColor = True
        Me.SimpleButton18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton18.ImageOptions.Image = CType(resources.GetObject("SimpleButton18.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton18.Location = New System.Drawing.Point(953, 102)
        Me.SimpleButton18.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton18.Name = "SimpleButton18"
        Me.SimpleButton18.Size = New System.Drawing.Size(79, 25)
        Me.SimpleButton18.TabIndex = 147
        Me.SimpleButton18.Text = "Güncelle"
        '
        'SimpleButton19
        '
        Me.SimpleButton19.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton19.Appearance.Options.UseFont = True
        Me.SimpleButton19.Appearance.Options.UseForeColor = True
        Me.SimpleButton19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton19.ImageOptions.Image = CType(resources.GetObject("SimpleButton19.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton19.Location = New System.Drawing.Point(953, 73)
        Me.SimpleButton19.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton19.Name = "SimpleButton19"
        Me.SimpleButton19.Size = New System.Drawing.Size(79, 25)
        Me.SimpleButton19.TabIndex = 146
        Me.SimpleButton19.Text = "Güncelle"
        '
        'SimpleButton20
        '
        Me.SimpleButton20.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton20.Appearance.Options.UseFont = True
        Me.SimpleButton20.Appearance.Options.UseForeColor = True
        Me.SimpleButton20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton20.ImageOptions.Image = CType(resources.GetObject("SimpleButton20.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton20.Location = New System.Drawing.Point(953, 45)
        Me.SimpleButton20.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton20.Name = "SimpleButton20"
        Me.SimpleButton20.Size = New System.Drawing.Size(79, 25)
        Me.SimpleButton20.TabIndex = 143
        Me.SimpleButton20.Text = "Güncelle"
        '
        'SimpleButton21
        '
        Me.SimpleButton21.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton21.Appearance.Options.UseFont = True
        Me.SimpleButton21.Appearance.Options.UseForeColor = True
        Me.SimpleButton21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton21.ImageOptions.Image = CType(resources.GetObject("SimpleButton21.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton21.Location = New System.Drawing.Point(953, 16)
        Me.SimpleButton21.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton21.Name = "SimpleButton21"
        Me.SimpleButton21.Size = New System.Drawing.Size(79, 25)
        Me.SimpleButton21.TabIndex = 142
        Me.SimpleButton21.Text = "Güncelle"
        '
        'SimpleButton17
        '
        Me.SimpleButton17.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton17.Appearance.Options.UseFont = True
        Me.SimpleButton17.Appearance.Options.UseForeColor = True
        Me.SimpleButton17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton17.ImageOptions.Image = CType(resources.GetObject("SimpleButton17.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton17.Location = New System.Drawing.Point(448, 132)
        Me.SimpleButton17.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.SimpleButton17.Size = New System.Drawing.Size(80, 25)
        Me.SimpleButton17.TabIndex = 139
        Me.SimpleButton17.Text = "Güncelle"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton14.Appearance.Options.UseFont = True
        Me.SimpleButton14.Appearance.Options.UseForeColor = True
        Me.SimpleButton14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton14.ImageOptions.Image = CType(resources.GetObject("SimpleButton14.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton14.Location = New System.Drawing.Point(448, 101)
        Me.SimpleButton14.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(80, 25)
        Me.SimpleButton14.TabIndex = 136
        Me.SimpleButton14.Text = "Güncelle"
        '
        'SimpleButton15
        '
        Me.SimpleButton15.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton15.Appearance.Options.UseFont = True
        Me.SimpleButton15.Appearance.Options.UseForeColor = True
        Me.SimpleButton15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton15.ImageOptions.Image = CType(resources.GetObject("SimpleButton15.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton15.Location = New System.Drawing.Point(448, 72)
        Me.SimpleButton15.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton15.Name = "SimpleButton15"
        Me.SimpleButton15.Size = New System.Drawing.Size(80, 25)
        Me.SimpleButton15.TabIndex = 135
        Me.SimpleButton15.Text = "Güncelle"
        '
        'Button26
        '
        Me.Button26.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button26.Appearance.Options.UseFont = True
        Me.Button26.Appearance.Options.UseForeColor = True
        Me.Button26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button26.ImageOptions.Image = CType(resources.GetObject("Button26.ImageOptions.Image"), System.Drawing.Image)
        Me.Button26.Location = New System.Drawing.Point(448, 44)
        Me.Button26.LookAndFeel.SkinName = "Lilian"
        Me.Button26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(80, 25)
        Me.Button26.TabIndex = 132
        Me.Button26.Text = "Güncelle"
        '
        'Button25
        '
        Me.Button25.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button25.Appearance.Options.UseFont = True
        Me.Button25.Appearance.Options.UseForeColor = True
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.ImageOptions.Image = CType(resources.GetObject("Button25.ImageOptions.Image"), System.Drawing.Image)
        Me.Button25.Location = New System.Drawing.Point(448, 15)
        Me.Button25.LookAndFeel.SkinName = "Lilian"
        Me.Button25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(80, 25)
        Me.Button25.TabIndex = 131
        Me.Button25.Text = "Güncelle"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label20.Location = New System.Drawing.Point(566, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(377, 25)
        Me.Label20.TabIndex = 126
        Me.Label20.Text = "Güncelleme işleminden önce kayıtları satır bazında seçiniz."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button23
        '
        Me.Button23.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = True
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button23.Location = New System.Drawing.Point(995, 167)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(37, 25)
        Me.Button23.TabIndex = 125
        Me.Button23.Text = "-"
        '
        'Button24
        '
        Me.Button24.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button24.Appearance.Options.UseFont = True
        Me.Button24.Appearance.Options.UseForeColor = True
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.Location = New System.Drawing.Point(954, 167)
        Me.Button24.LookAndFeel.SkinName = "Lilian"
        Me.Button24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(37, 25)
        Me.Button24.TabIndex = 124
        Me.Button24.Text = "+"
        '
        'HL_LISTE6
        '
        Me.HL_LISTE6.BackColor = System.Drawing.Color.White
        Me.HL_LISTE6.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE6.Location = New System.Drawing.Point(538, 133)
        Me.HL_LISTE6.Name = "HL_LISTE6"
        Me.HL_LISTE6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE6.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE6.TabIndex = 148
        '
        'HL_LISTE8
        '
        Me.HL_LISTE8.BackColor = System.Drawing.Color.White
        Me.HL_LISTE8.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE8.Location = New System.Drawing.Point(538, 103)
        Me.HL_LISTE8.Name = "HL_LISTE8"
        Me.HL_LISTE8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE8.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE8.TabIndex = 145
        '
        'HL_LISTE9
        '
        Me.HL_LISTE9.BackColor = System.Drawing.Color.White
        Me.HL_LISTE9.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE9.Location = New System.Drawing.Point(538, 73)
        Me.HL_LISTE9.Name = "HL_LISTE9"
        Me.HL_LISTE9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE9.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE9.TabIndex = 144
        '
        'HL_LISTE10
        '
        Me.HL_LISTE10.BackColor = System.Drawing.Color.White
        Me.HL_LISTE10.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE10.Location = New System.Drawing.Point(538, 46)
        Me.HL_LISTE10.Name = "HL_LISTE10"
        Me.HL_LISTE10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE10.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE10.TabIndex = 141
        '
        'HL_LISTE11
        '
        Me.HL_LISTE11.BackColor = System.Drawing.Color.White
        Me.HL_LISTE11.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE11.Location = New System.Drawing.Point(538, 16)
        Me.HL_LISTE11.Name = "HL_LISTE11"
        Me.HL_LISTE11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE11.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE11.TabIndex = 140
        '
        'HL_LISTE7
        '
        Me.HL_LISTE7.BackColor = System.Drawing.Color.White
        Me.HL_LISTE7.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE7.Location = New System.Drawing.Point(32, 133)
        Me.HL_LISTE7.Name = "HL_LISTE7"
        Me.HL_LISTE7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE7.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE7.TabIndex = 137
        '
        'HL_LISTE4
        '
        Me.HL_LISTE4.BackColor = System.Drawing.Color.White
        Me.HL_LISTE4.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE4.Location = New System.Drawing.Point(32, 103)
        Me.HL_LISTE4.Name = "HL_LISTE4"
        Me.HL_LISTE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE4.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE4.TabIndex = 134
        '
        'HL_LISTE5
        '
        Me.HL_LISTE5.BackColor = System.Drawing.Color.White
        Me.HL_LISTE5.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE5.Location = New System.Drawing.Point(32, 73)
        Me.HL_LISTE5.Name = "HL_LISTE5"
        Me.HL_LISTE5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE5.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE5.TabIndex = 133
        '
        'HL_LISTE2
        '
        Me.HL_LISTE2.BackColor = System.Drawing.Color.White
        Me.HL_LISTE2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE2.Location = New System.Drawing.Point(32, 46)
        Me.HL_LISTE2.Name = "HL_LISTE2"
        Me.HL_LISTE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE2.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE2.TabIndex = 128
        '
        'HL_LISTE1
        '
        Me.HL_LISTE1.BackColor = System.Drawing.Color.White
        Me.HL_LISTE1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE1.Location = New System.Drawing.Point(32, 16)
        Me.HL_LISTE1.Name = "HL_LISTE1"
        Me.HL_LISTE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE1.Size = New System.Drawing.Size(415, 24)
        Me.HL_LISTE1.TabIndex = 127
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.Controls.Add(Me.C_YURORTA)
        Me.TabPage7.Controls.Add(Me.C_ORTA)
        Me.TabPage7.Controls.Add(Me.C_LIFO)
        Me.TabPage7.Controls.Add(Me.C_FIFO)
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.TabPage7.Controls.Add(Me.Button41)
        Me.TabPage7.Controls.Add(Me.Button42)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.CheckBox17)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Controls.Add(Me.Button31)
        Me.TabPage7.Controls.Add(Me.TbTarih1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Stok Maliyetlendirmesi"
        '
        'C_YURORTA
        '
        Me.C_YURORTA.AutoSize = True
        Me.C_YURORTA.Location = New System.Drawing.Point(50, 127)
        Me.C_YURORTA.Name = "C_YURORTA"
        Me.C_YURORTA.Size = New System.Drawing.Size(181, 17)
        Me.C_YURORTA.TabIndex = 122
        Me.C_YURORTA.Text = "Yürüyen Ağırlıklı Ortalama Maliyet"
        Me.C_YURORTA.UseVisualStyleBackColor = True
        '
        'C_ORTA
        '
        Me.C_ORTA.AutoSize = True
        Me.C_ORTA.Location = New System.Drawing.Point(50, 110)
        Me.C_ORTA.Name = "C_ORTA"
        Me.C_ORTA.Size = New System.Drawing.Size(104, 17)
        Me.C_ORTA.TabIndex = 121
        Me.C_ORTA.Text = "Ortalama Maliyet"
        Me.C_ORTA.UseVisualStyleBackColor = True
        '
        'C_LIFO
        '
        Me.C_LIFO.AutoSize = True
        Me.C_LIFO.Location = New System.Drawing.Point(50, 91)
        Me.C_LIFO.Name = "C_LIFO"
        Me.C_LIFO.Size = New System.Drawing.Size(143, 17)
        Me.C_LIFO.TabIndex = 120
        Me.C_LIFO.Text = "Son Giren İlk Çıkar(LİFO)"
        Me.C_LIFO.UseVisualStyleBackColor = True
        Me.C_LIFO.Visible = False
        '
        'C_FIFO
        '
        Me.C_FIFO.AutoSize = True
        Me.C_FIFO.Location = New System.Drawing.Point(50, 73)
        Me.C_FIFO.Name = "C_FIFO"
        Me.C_FIFO.Size = New System.Drawing.Size(135, 17)
        Me.C_FIFO.TabIndex = 119
        Me.C_FIFO.Text = "İlk Giren İlk Çıkar(FİFO)"
        Me.C_FIFO.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label34.Location = New System.Drawing.Point(12, 185)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(863, 19)
        Me.Label34.TabIndex = 114
        Me.Label34.Text = "Güncelleme işleminden önce kayıtları satır bazında seçiniz."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button41
        '
        Me.Button41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button41.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseFont = True
        Me.Button41.Appearance.Options.UseForeColor = True
        Me.Button41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button41.Location = New System.Drawing.Point(952, 127)
        Me.Button41.LookAndFeel.SkinName = "Lilian"
        Me.Button41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(55, 25)
        Me.Button41.TabIndex = 113
        Me.Button41.Text = "-"
        '
        'Button42
        '
        Me.Button42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button42.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button42.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button42.Appearance.Options.UseFont = True
        Me.Button42.Appearance.Options.UseForeColor = True
        Me.Button42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button42.Location = New System.Drawing.Point(875, 127)
        Me.Button42.LookAndFeel.SkinName = "Lilian"
        Me.Button42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(55, 25)
        Me.Button42.TabIndex = 112
        Me.Button42.Text = "+"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(12, 157)
        Me.Label33.Name = "Label33"
    End Sub

End Class
