Partial Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FIYAT_DUZELT))
        Me.Label33.Size = New System.Drawing.Size(128, 19)
        Me.Label33.TabIndex = 74
        Me.Label33.Text = "Maliyetlendirme Tarihi"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(15, 16)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(263, 17)
        Me.CheckBox17.TabIndex = 73
        Me.CheckBox17.Text = "Üretilen Ürünlerin Maliyetlerini Üretim Ağacından Al"
        Me.CheckBox17.UseVisualStyleBackColor = True
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.Location = New System.Drawing.Point(284, 156)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(430, 19)
        Me.Label26.TabIndex = 70
        Me.Label26.Text = "0/0"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(12, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(266, 19)
        Me.Label25.TabIndex = 67
        Me.Label25.Text = "Maliyetlendirme Sistemi"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button31.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button31.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button31.Appearance.Options.UseFont = True
        Me.Button31.Appearance.Options.UseForeColor = True
        Me.Button31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button31.ImageOptions.Image = CType(resources.GetObject("Button31.ImageOptions.Image"), System.Drawing.Image)
        Me.Button31.Location = New System.Drawing.Point(875, 37)
        Me.Button31.LookAndFeel.SkinName = "Lilian"
        Me.Button31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(132, 71)
        Me.Button31.TabIndex = 69
        Me.Button31.Text = "Maliyetlendir"
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(146, 156)
        Me.TbTarih1.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(132, 23)
        Me.TbTarih1.TabIndex = 75
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.Button30)
        Me.TabPage6.Controls.Add(Me.ComboBox11)
        Me.TabPage6.Controls.Add(Me.ListBox1)
        Me.TabPage6.Controls.Add(Me.Button29)
        Me.TabPage6.Controls.Add(Me.Button28)
        Me.TabPage6.Controls.Add(Me.RadioButton2)
        Me.TabPage6.Controls.Add(Me.RadioButton1)
        Me.TabPage6.Controls.Add(Me.TextBox13)
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.Button27)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "SQL Sorgu Güncellemesi"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.Button30.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button30.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button30.Appearance.Options.UseFont = True
        Me.Button30.Appearance.Options.UseForeColor = True
        Me.Button30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button30.Location = New System.Drawing.Point(8, 8)
        Me.Button30.LookAndFeel.SkinName = "Lilian"
        Me.Button30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(248, 24)
        Me.Button30.TabIndex = 139
        Me.Button30.Text = "Tablo ve Alanları Güncelle"
        Me.ComboBox11.Location = New System.Drawing.Point(8, 32)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(248, 21)
        Me.ComboBox11.TabIndex = 138
        Me.ComboBox11.Tag = "1"
        Me.ListBox1.Location = New System.Drawing.Point(8, 56)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(248, 134)
        Me.ListBox1.TabIndex = 137
        Me.Button29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button29.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button29.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button29.Appearance.Options.UseFont = True
        Me.Button29.Appearance.Options.UseForeColor = True
        Me.Button29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button29.Location = New System.Drawing.Point(966, 32)
        Me.Button29.LookAndFeel.SkinName = "Lilian"
        Me.Button29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(44, 25)
        Me.Button29.TabIndex = 135
        Me.Button29.Text = "-"
        Me.Button28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button28.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button28.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button28.Appearance.Options.UseFont = True
        Me.Button28.Appearance.Options.UseForeColor = True
        Me.Button28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button28.Location = New System.Drawing.Point(914, 32)
        Me.Button28.LookAndFeel.SkinName = "Lilian"
        Me.Button28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(44, 25)
        Me.Button28.TabIndex = 134
        Me.Button28.Text = "+"
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(922, 114)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(80, 16)
        Me.RadioButton2.TabIndex = 130
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Koşullu"
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.Location = New System.Drawing.Point(922, 74)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(80, 16)
        Me.RadioButton1.TabIndex = 129
        Me.RadioButton1.Text = "Koşulsuz"
        Me.TextBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox13.Location = New System.Drawing.Point(264, 32)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox13.Size = New System.Drawing.Size(644, 160)
        Me.TextBox13.TabIndex = 128
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label22.Location = New System.Drawing.Point(262, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(755, 19)
        Me.Label22.TabIndex = 127
        Me.Label22.Text = "Güncelleme SQL Sorgusu"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button27.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button27.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button27.Appearance.Options.UseFont = True
        Me.Button27.Appearance.Options.UseForeColor = True
        Me.Button27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button27.ImageOptions.Image = CType(resources.GetObject("Button27.ImageOptions.Image"), System.Drawing.Image)
        Me.Button27.Location = New System.Drawing.Point(914, 138)
        Me.Button27.LookAndFeel.SkinName = "Lilian"
        Me.Button27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(96, 48)
        Me.Button27.TabIndex = 133
        Me.Button27.Text = "Çalıştır"
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.Controls.Add(Me.SimpleButton13)
        Me.TabPage8.Controls.Add(Me.Label42)
        Me.TabPage8.Controls.Add(Me.TextBox30)
        Me.TabPage8.Controls.Add(Me.Button50)
        Me.TabPage8.Controls.Add(Me.TextBox18)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Hareketler"
        Me.SimpleButton13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton13.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton13.Appearance.Options.UseFont = True
        Me.SimpleButton13.Appearance.Options.UseForeColor = True
        Me.SimpleButton13.ImageOptions.Image = CType(resources.GetObject("SimpleButton13.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton13.Location = New System.Drawing.Point(872, 95)
        Me.SimpleButton13.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton13.Name = "SimpleButton13"
        Me.SimpleButton13.Size = New System.Drawing.Size(117, 38)
        Me.SimpleButton13.TabIndex = 180
        Me.SimpleButton13.Text = "&Stok Hareketleri"
        Me.Label42.Location = New System.Drawing.Point(43, 70)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(86, 20)
        Me.Label42.TabIndex = 177
        Me.Label42.Text = "Cari Hesap"
        Me.TextBox30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox30.Enabled = False
        Me.TextBox30.Location = New System.Drawing.Point(261, 69)
        Me.TextBox30.MaxLength = 50
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(728, 20)
        Me.TextBox30.TabIndex = 176
        Me.Button50.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button50.Appearance.Options.UseForeColor = True
        Me.Button50.Location = New System.Drawing.Point(230, 67)
        Me.Button50.LookAndFeel.SkinName = "Lilian"
        Me.Button50.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(30, 24)
        Me.Button50.TabIndex = 175
        Me.Button50.Text = "..."
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Location = New System.Drawing.Point(135, 69)
        Me.TextBox18.MaxLength = 50
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(93, 20)
        Me.TextBox18.TabIndex = 174
        Me.TabPage9.BackColor = System.Drawing.Color.White
        Me.TabPage9.Controls.Add(Me.Label40)
        Me.TabPage9.Controls.Add(Me.SimpleButton24)
        Me.TabPage9.Controls.Add(Me.SimpleButton25)
        Me.TabPage9.Controls.Add(Me.SimpleButton4)
        Me.TabPage9.Controls.Add(Me.Label49)
        Me.TabPage9.Controls.Add(Me.Label48)
        Me.TabPage9.Controls.Add(Me.Tsayi4)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Stok Puan Güncellemesi"
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label40.Location = New System.Drawing.Point(6, 131)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(416, 19)
        Me.Label40.TabIndex = 146
        Me.Label40.Text = "Güncelleme işleminden önce kayıtları satır bazında seçiniz."
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SimpleButton24.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton24.Appearance.Options.UseFont = True
        Me.SimpleButton24.Appearance.Options.UseForeColor = True
        Me.SimpleButton24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton24.Location = New System.Drawing.Point(475, 128)
        Me.SimpleButton24.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton24.Name = "SimpleButton24"
        Me.SimpleButton24.Size = New System.Drawing.Size(44, 25)
        Me.SimpleButton24.TabIndex = 145
        Me.SimpleButton24.Text = "-"
        Me.SimpleButton25.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton25.Appearance.Options.UseFont = True
        Me.SimpleButton25.Appearance.Options.UseForeColor = True
        Me.SimpleButton25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton25.Location = New System.Drawing.Point(423, 128)
        Me.SimpleButton25.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton25.Name = "SimpleButton25"
        Me.SimpleButton25.Size = New System.Drawing.Size(44, 25)
        Me.SimpleButton25.TabIndex = 144
        Me.SimpleButton25.Text = "+"
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton4.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(421, 82)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton4.TabIndex = 143
        Me.SimpleButton4.Text = "Güncelle"
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label49.Location = New System.Drawing.Point(197, 82)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(57, 17)
        Me.Label49.TabIndex = 142
        Me.Label49.Text = "Puan %"
        Me.Label48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label48.Location = New System.Drawing.Point(128, 38)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(647, 19)
        Me.Label48.TabIndex = 140
        Me.Label48.Text = "Stok Kart Puanının Güncelle"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Tsayi4.BackColor = System.Drawing.Color.White
        Me.Tsayi4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi4.Location = New System.Drawing.Point(281, 82)
        Me.Tsayi4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Tsayi4.Name = "Tsayi4"
        Me.Tsayi4.Size = New System.Drawing.Size(134, 25)
        Me.Tsayi4.TabIndex = 141
        Me.TabPage10.Controls.Add(Me.Label45)
        Me.TabPage10.Controls.Add(Me.SimpleButton2)
        Me.TabPage10.Controls.Add(Me.SimpleButton3)
        Me.TabPage10.Controls.Add(Me.BTN_Barkod)
        Me.TabPage10.Controls.Add(Me.CBB_Barkod2)
        Me.TabPage10.Controls.Add(Me.CBB_Barkod1)
        Me.TabPage10.Controls.Add(Me.CBB_Barkod)
        Me.TabPage10.Controls.Add(Me.CHB_Barkod2)
        Me.TabPage10.Controls.Add(Me.CHB_Barkod1)
        Me.TabPage10.Controls.Add(Me.CHB_Barkod)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Barkod Güncelle"
        Me.TabPage10.UseVisualStyleBackColor = True
        Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label45.Location = New System.Drawing.Point(573, 50)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(353, 19)
        Me.Label45.TabIndex = 147
        Me.Label45.Text = "Sadece Barkodları Boş Olan Stok Kartları Güncellenecektir."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton2.Location = New System.Drawing.Point(511, 135)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(44, 25)
        Me.SimpleButton2.TabIndex = 146
        Me.SimpleButton2.Text = "-"
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton3.Location = New System.Drawing.Point(450, 135)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(44, 25)
        Me.SimpleButton3.TabIndex = 145
        Me.SimpleButton3.Text = "+"
        Me.BTN_Barkod.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BTN_Barkod.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BTN_Barkod.Appearance.Options.UseFont = True
        Me.BTN_Barkod.Appearance.Options.UseForeColor = True
        Me.BTN_Barkod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_Barkod.ImageOptions.Image = CType(resources.GetObject("BTN_Barkod.ImageOptions.Image"), System.Drawing.Image)
        Me.BTN_Barkod.Location = New System.Drawing.Point(450, 48)
        Me.BTN_Barkod.LookAndFeel.SkinName = "Lilian"
        Me.BTN_Barkod.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BTN_Barkod.Name = "BTN_Barkod"
        Me.BTN_Barkod.Size = New System.Drawing.Size(105, 81)
        Me.BTN_Barkod.TabIndex = 144
        Me.BTN_Barkod.Text = "Güncelle"
        Me.CBB_Barkod2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBB_Barkod2.FormattingEnabled = True
        Me.CBB_Barkod2.Location = New System.Drawing.Point(276, 108)
        Me.CBB_Barkod2.Name = "CBB_Barkod2"
        Me.CBB_Barkod2.Size = New System.Drawing.Size(153, 21)
        Me.CBB_Barkod2.TabIndex = 5
        Me.CBB_Barkod1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBB_Barkod1.FormattingEnabled = True
        Me.CBB_Barkod1.Location = New System.Drawing.Point(276, 78)
        Me.CBB_Barkod1.Name = "CBB_Barkod1"
        Me.CBB_Barkod1.Size = New System.Drawing.Size(153, 21)
        Me.CBB_Barkod1.TabIndex = 4
        Me.CBB_Barkod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBB_Barkod.FormattingEnabled = True
        Me.CBB_Barkod.Location = New System.Drawing.Point(276, 48)
        Me.CBB_Barkod.Name = "CBB_Barkod"
        Me.CBB_Barkod.Size = New System.Drawing.Size(153, 21)
        Me.CBB_Barkod.TabIndex = 3
        Me.CHB_Barkod2.AutoSize = True
        Me.CHB_Barkod2.Location = New System.Drawing.Point(159, 112)
        Me.CHB_Barkod2.Name = "CHB_Barkod2"
        Me.CHB_Barkod2.Size = New System.Drawing.Size(97, 17)
        Me.CHB_Barkod2.TabIndex = 2
        Me.CHB_Barkod2.Text = "2. Birim Barkod"
        Me.CHB_Barkod2.UseVisualStyleBackColor = True
        Me.CHB_Barkod1.AutoSize = True
        Me.CHB_Barkod1.Location = New System.Drawing.Point(159, 82)
        Me.CHB_Barkod1.Name = "CHB_Barkod1"
        Me.CHB_Barkod1.Size = New System.Drawing.Size(97, 17)
        Me.CHB_Barkod1.TabIndex = 1
        Me.CHB_Barkod1.Text = "1. Birim Barkod"
        Me.CHB_Barkod1.UseVisualStyleBackColor = True
        Me.CHB_Barkod.AutoSize = True
        Me.CHB_Barkod.Location = New System.Drawing.Point(159, 52)
        Me.CHB_Barkod.Name = "CHB_Barkod"
        Me.CHB_Barkod.Size = New System.Drawing.Size(60, 17)
        Me.CHB_Barkod.TabIndex = 0
        Me.CHB_Barkod.Text = "Barkod"
        Me.CHB_Barkod.UseVisualStyleBackColor = True
        Me.Panel1.Controls.Add(Me.SimpleButton9)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1118, 326)
        Me.Panel1.TabIndex = 97
        Me.SimpleButton9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        Me.SimpleButton9.Appearance.Options.UseTextOptions = True
        Me.SimpleButton9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton9.Location = New System.Drawing.Point(1042, 105)
        Me.SimpleButton9.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(68, 47)
        Me.SimpleButton9.TabIndex = 97
        Me.SimpleButton9.Text = "Stok Seviyeleri"
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.ImageOptions.Image = CType(resources.GetObject("Button1.ImageOptions.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(1042, 35)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 57)
        Me.Button1.TabIndex = 40
        Me.Button1.Text = "&Bul"
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(1042, 169)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(68, 78)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "&Kaydet"
        Me.Panel2.Controls.Add(Me.Button49)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 584)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1118, 37)
        Me.Panel2.TabIndex = 99
        Me.Button49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button49.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button49.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button49.Appearance.Options.UseFont = True
        Me.Button49.Appearance.Options.UseForeColor = True
        Me.Button49.ImageOptions.Image = CType(resources.GetObject("Button49.ImageOptions.Image"), System.Drawing.Image)
        Me.Button49.Location = New System.Drawing.Point(632, -1)
        Me.Button49.LookAndFeel.SkinName = "Lilian"
        Me.Button49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(115, 38)
        Me.Button49.TabIndex = 179
        Me.Button49.Text = "&Stok Hareketleri"
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.Location = New System.Drawing.Point(857, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 19)
        Me.Label30.TabIndex = 178
        Me.Label30.Text = "0"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.Location = New System.Drawing.Point(781, 9)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 19)
        Me.Label29.TabIndex = 177
        Me.Label29.Text = "Kayıt Sayısı"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1049, -1)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 38)
        Me.Button2.TabIndex = 38
        Me.Button2.Tag = "0"
        Me.Button2.Text = "Ka&pat"
        Me.Splitter1.BackColor = System.Drawing.Color.Silver
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 326)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1118, 17)
        Me.Splitter1.TabIndex = 100
        Me.Splitter1.TabStop = False
        Me.Panel3.Controls.Add(Me.XGrid1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 343)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1118, 241)
        Me.Panel3.TabIndex = 102
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1118, 241)
        Me.XGrid1.TabIndex = 190
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1118, 621)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "FIYAT_DUZELT"
        Me.Text = " Hızlı Fiyat-Bilgi Değişikliği"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
