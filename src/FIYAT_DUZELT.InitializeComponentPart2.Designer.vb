Partial Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FIYAT_DUZELT))
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox10.Location = New System.Drawing.Point(156, 187)
        Me.TextBox10.MaxLength = 30
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(350, 20)
        Me.TextBox10.TabIndex = 188
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(4, 211)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(79, 20)
        Me.CheckBox19.TabIndex = 187
        Me.CheckBox19.Text = "Yayinevi"
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(3, 188)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox18.TabIndex = 185
        Me.CheckBox18.Text = "Eser Sahibi (Yazar)"
        '
        'Button35
        '
        Me.Button35.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button35.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button35.Appearance.Options.UseFont = True
        Me.Button35.Appearance.Options.UseForeColor = True
        Me.Button35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button35.Location = New System.Drawing.Point(456, 78)
        Me.Button35.LookAndFeel.SkinName = "Lilian"
        Me.Button35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(28, 24)
        Me.Button35.TabIndex = 183
        Me.Button35.Text = "..."
        '
        'Button36
        '
        Me.Button36.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button36.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button36.Appearance.Options.UseFont = True
        Me.Button36.Appearance.Options.UseForeColor = True
        Me.Button36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button36.Location = New System.Drawing.Point(456, 103)
        Me.Button36.LookAndFeel.SkinName = "Lilian"
        Me.Button36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(28, 24)
        Me.Button36.TabIndex = 184
        Me.Button36.Text = "..."
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(156, 106)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(296, 23)
        Me.Label28.TabIndex = 182
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(156, 80)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(296, 23)
        Me.Label27.TabIndex = 181
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(4, 108)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox16.TabIndex = 180
        Me.CheckBox16.Text = "Stok Grup 6"
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(4, 82)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox15.TabIndex = 179
        Me.CheckBox15.Text = "Stok Grup 5"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(542, 160)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(131, 19)
        Me.Label24.TabIndex = 108
        Me.Label24.Text = "Kayıt Sıralama Seçeneği"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox13
        '
        Me.ComboBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox13.ItemHeight = 16
        Me.ComboBox13.Location = New System.Drawing.Point(545, 185)
        Me.ComboBox13.MaxLength = 10
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(467, 24)
        Me.ComboBox13.TabIndex = 107
        '
        'SGruplar1
        '
        Me.SGruplar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.Enabled = False
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(542, 31)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(475, 100)
        Me.SGruplar1.TabIndex = 177
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.Location = New System.Drawing.Point(1048, 60)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(72, 19)
        Me.Label23.TabIndex = 106
        Me.Label23.Text = "Dosya Yolu"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Visible = False
        '
        'TextBox14
        '
        Me.TextBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox14.Location = New System.Drawing.Point(1048, 80)
        Me.TextBox14.MaxLength = 100
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(72, 20)
        Me.TextBox14.TabIndex = 105
        Me.TextBox14.Text = "C:\PDL20\"
        Me.TextBox14.Visible = False
        '
        'ComboBox12
        '
        Me.ComboBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox12.ItemHeight = 16
        Me.ComboBox12.Location = New System.Drawing.Point(1048, 4)
        Me.ComboBox12.MaxLength = 10
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(72, 24)
        Me.ComboBox12.TabIndex = 104
        Me.ComboBox12.Visible = False
        '
        'TextBox12
        '
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(456, 161)
        Me.TextBox12.MaxLength = 10
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(80, 22)
        Me.TextBox12.TabIndex = 103
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox10.ItemHeight = 16
        Me.ComboBox10.Location = New System.Drawing.Point(296, 160)
        Me.ComboBox10.MaxLength = 10
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(156, 24)
        Me.ComboBox10.TabIndex = 102
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox9.ItemHeight = 16
        Me.ComboBox9.Location = New System.Drawing.Point(156, 160)
        Me.ComboBox9.MaxLength = 10
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(136, 24)
        Me.ComboBox9.TabIndex = 101
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(4, 164)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox11.TabIndex = 100
        Me.CheckBox11.Text = "Fiyat Bilgi Kriteri"
        '
        'Ttextbox2
        '
        Me.Ttextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Ttextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox2.Location = New System.Drawing.Point(426, 134)
        Me.Ttextbox2.MinimumSize = New System.Drawing.Size(90, 21)
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.Size = New System.Drawing.Size(106, 22)
        Me.Ttextbox2.TabIndex = 99
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(296, 133)
        Me.Ttextbox1.MinimumSize = New System.Drawing.Size(90, 21)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(120, 22)
        Me.Ttextbox1.TabIndex = 98
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(4, 135)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(143, 20)
        Me.CheckBox10.TabIndex = 97
        Me.CheckBox10.Text = "Kayıt tarih bilgisi"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox6.ItemHeight = 16
        Me.ComboBox6.Location = New System.Drawing.Point(156, 132)
        Me.ComboBox6.MaxLength = 10
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(136, 24)
        Me.ComboBox6.TabIndex = 96
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button17.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button17.Appearance.ForeColor = System.Drawing.Color.White
        Me.Button17.Appearance.Options.UseFont = True
        Me.Button17.Appearance.Options.UseForeColor = True
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.Location = New System.Drawing.Point(1048, 32)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(72, 24)
        Me.Button17.TabIndex = 97
        Me.Button17.Text = "PDA Transfer"
        Me.Button17.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.ComboBox23)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.ComboBox22)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.Button39)
        Me.TabPage2.Controls.Add(Me.Button40)
        Me.TabPage2.Controls.Add(Me.CheckBox12)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.CheckBox5)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.CheckBox8)
        Me.TabPage2.Controls.Add(Me.SimpleButton5)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Tsayi6)
        Me.TabPage2.Controls.Add(Me.Tsayi5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Fiyat / Seviye Güncelleme"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBox23
        '
        Me.ComboBox23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox23.Items.AddRange(New Object() {"A", "B", "C"})
        Me.ComboBox23.Location = New System.Drawing.Point(763, 173)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(137, 24)
        Me.ComboBox23.TabIndex = 118
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.Location = New System.Drawing.Point(762, 146)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(133, 19)
        Me.Label53.TabIndex = 119
        Me.Label53.Text = "ABC Kodu"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.Location = New System.Drawing.Point(599, 146)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(154, 19)
        Me.Label52.TabIndex = 115
        Me.Label52.Text = "Maxsimum Stok Seviyesi"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.Location = New System.Drawing.Point(441, 143)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(152, 19)
        Me.Label51.TabIndex = 114
        Me.Label51.Text = "Minimum Stok Seviyesi"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(43, 143)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(381, 19)
        Me.Label50.TabIndex = 112
        Me.Label50.Text = "Güncellenecek Depo"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox22
        '
        Me.ComboBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox22.Location = New System.Drawing.Point(43, 175)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(392, 24)
        Me.ComboBox22.TabIndex = 113
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label32.Location = New System.Drawing.Point(40, 217)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(810, 19)
        Me.Label32.TabIndex = 111
        Me.Label32.Text = "Güncelleme işleminden önce kayıtları satır bazında seçiniz."
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button39
        '
        Me.Button39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button39.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button39.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button39.Appearance.Options.UseFont = True
        Me.Button39.Appearance.Options.UseForeColor = True
        Me.Button39.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button39.Location = New System.Drawing.Point(973, 118)
        Me.Button39.LookAndFeel.SkinName = "Lilian"
        Me.Button39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(44, 25)
        Me.Button39.TabIndex = 110
        Me.Button39.Text = "-"
        '
        'Button40
        '
        Me.Button40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button40.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button40.Appearance.Options.UseFont = True
        Me.Button40.Appearance.Options.UseForeColor = True
        Me.Button40.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button40.Location = New System.Drawing.Point(909, 118)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(44, 25)
        Me.Button40.TabIndex = 109
        Me.Button40.Text = "+"
        '
        'CheckBox12
        '
        Me.CheckBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox12.BackColor = System.Drawing.Color.Gainsboro
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Location = New System.Drawing.Point(43, 120)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(862, 20)
        Me.CheckBox12.TabIndex = 80
        Me.CheckBox12.Text = "Kaynak Fiyat TL değil ise Döviz Kur Çevrimi yap"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Appearance.Options.UseTextOptions = True
        Me.SimpleButton5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton5.ImageOptions.Image = CType(resources.GetObject("SimpleButton5.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton5.Location = New System.Drawing.Point(909, 149)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(108, 52)
        Me.SimpleButton5.TabIndex = 120
        Me.SimpleButton5.Text = "Stok Depo Seviyelerini Güncelle"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.ImageOptions.Image = CType(resources.GetObject("Button6.ImageOptions.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(909, 24)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(108, 88)
        Me.Button6.TabIndex = 66
        Me.Button6.Text = "Fiyatları Güncelle"
        '
        'Tsayi6
        '
        Me.Tsayi6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tsayi6.BackColor = System.Drawing.Color.White
        Me.Tsayi6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi6.Location = New System.Drawing.Point(599, 174)
        Me.Tsayi6.Name = "Tsayi6"
        Me.Tsayi6.Size = New System.Drawing.Size(153, 24)
        Me.Tsayi6.TabIndex = 117
        '
        'Tsayi5
        '
        Me.Tsayi5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tsayi5.BackColor = System.Drawing.Color.White
        Me.Tsayi5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Tsayi5.Location = New System.Drawing.Point(441, 174)
        Me.Tsayi5.Name = "Tsayi5"
        Me.Tsayi5.Size = New System.Drawing.Size(152, 24)
        Me.Tsayi5.TabIndex = 116
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.ComboBox28)
        Me.TabPage3.Controls.Add(Me.SimpleButton6)
        Me.TabPage3.Controls.Add(Me.SimpleButton30)
        Me.TabPage3.Controls.Add(Me.SimpleButton29)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.SimpleButton28)
        Me.TabPage3.Controls.Add(Me.SimpleButton27)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.CB_Uretim)
        Me.TabPage3.Controls.Add(Me.SimpleButton23)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.ComboBox14)
        Me.TabPage3.Controls.Add(Me.SimpleButton22)
        Me.TabPage3.Controls.Add(Me.SimpleButton10)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.ComboBox19)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.ComboBox25)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.ComboBox24)
        Me.TabPage3.Controls.Add(Me.Button48)
        Me.TabPage3.Controls.Add(Me.TextBox17)
        Me.TabPage3.Controls.Add(Me.Button47)
        Me.TabPage3.Controls.Add(Me.TextBox16)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.ComboBox5)
        Me.TabPage3.Controls.Add(Me.ComboBox4)
        Me.TabPage3.Controls.Add(Me.Button16)
        Me.TabPage3.Controls.Add(Me.Button15)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.SimpleButton8)
        Me.TabPage3.Controls.Add(Me.Button43)
        Me.TabPage3.Controls.Add(Me.Button44)
        Me.TabPage3.Controls.Add(Me.Button37)
        Me.TabPage3.Controls.Add(Me.Button14)
        Me.TabPage3.Controls.Add(Me.Button13)
        Me.TabPage3.Controls.Add(Me.Button12)
        Me.TabPage3.Controls.Add(Me.TbTarih4)
        Me.TabPage3.Controls.Add(Me.CBM_OzNitelik2)
        Me.TabPage3.Controls.Add(Me.Tsayi2)
        Me.TabPage3.Controls.Add(Me.Tsayi1)
        Me.TabPage3.Controls.Add(Me.SGruplar2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Grup Bilgi Güncelleme"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label58.Location = New System.Drawing.Point(412, 257)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 19)
        Me.Label58.TabIndex = 231
        Me.Label58.Text = "Web Aktif Pasif"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox28
        '
        Me.ComboBox28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox28.Location = New System.Drawing.Point(508, 257)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(388, 24)
        Me.ComboBox28.TabIndex = 229
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton6.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(902, 255)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton6.TabIndex = 230
        Me.SimpleButton6.Text = "Güncelle"
        '
        'SimpleButton30
        '
        Me.SimpleButton30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton30.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton30.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton30.Appearance.Options.UseFont = True
        Me.SimpleButton30.Appearance.Options.UseForeColor = True
        Me.SimpleButton30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton30.Location = New System.Drawing.Point(952, 225)
        Me.SimpleButton30.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton30.Name = "SimpleButton30"
        Me.SimpleButton30.Size = New System.Drawing.Size(46, 25)
        Me.SimpleButton30.TabIndex = 228
        Me.SimpleButton30.Text = "Sil"
        '
        'SimpleButton29
        '
        Me.SimpleButton29.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton29.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton29.Appearance.Options.UseFont = True
        Me.SimpleButton29.Appearance.Options.UseForeColor = True
        Me.SimpleButton29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton29.ImageOptions.Image = CType(resources.GetObject("SimpleButton29.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton29.Location = New System.Drawing.Point(296, 255)
        Me.SimpleButton29.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton29.Name = "SimpleButton29"
        Me.SimpleButton29.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton29.TabIndex = 227
        Me.SimpleButton29.Text = "Güncelle"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label57.Location = New System.Drawing.Point(3, 260)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(81, 19)
        Me.Label57.TabIndex = 225
        Me.Label57.Text = "Baskı Yılı"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton28
        '
        Me.SimpleButton28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton28.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton28.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton28.Appearance.Options.UseFont = True
        Me.SimpleButton28.Appearance.Options.UseForeColor = True
        Me.SimpleButton28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton28.ImageOptions.Image = CType(resources.GetObject("SimpleButton28.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton28.Location = New System.Drawing.Point(902, 15)
        Me.SimpleButton28.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton28.Name = "SimpleButton28"
        Me.SimpleButton28.Size = New System.Drawing.Size(96, 98)
        Me.SimpleButton28.TabIndex = 224
        Me.SimpleButton28.Text = "Güncelle"
        '
        'SimpleButton27
        '
        Me.SimpleButton27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton27.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton27.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton27.Appearance.Options.UseFont = True
        Me.SimpleButton27.Appearance.Options.UseForeColor = True
        Me.SimpleButton27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton27.Location = New System.Drawing.Point(902, 225)
        Me.SimpleButton27.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton27.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton27.Name = "SimpleButton27"
        Me.SimpleButton27.Size = New System.Drawing.Size(46, 25)
        Me.SimpleButton27.TabIndex = 223
        Me.SimpleButton27.Text = "Ekle"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label46.Location = New System.Drawing.Point(412, 224)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(75, 19)
        Me.Label46.TabIndex = 222
        Me.Label46.Text = "Öz Nitelik"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label39.Location = New System.Drawing.Point(412, 199)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(75, 19)
        Me.Label39.TabIndex = 212
        Me.Label39.Text = "Üretim Durumu"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_Uretim
        '
        Me.CB_Uretim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Uretim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Uretim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_Uretim.Location = New System.Drawing.Point(508, 197)
        Me.CB_Uretim.Name = "CB_Uretim"
        Me.CB_Uretim.Size = New System.Drawing.Size(388, 24)
        Me.CB_Uretim.TabIndex = 210
        '
        'SimpleButton23
        '
        Me.SimpleButton23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton23.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton23.Appearance.Options.UseFont = True
        Me.SimpleButton23.Appearance.Options.UseForeColor = True
        Me.SimpleButton23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton23.ImageOptions.Image = CType(resources.GetObject("SimpleButton23.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton23.Location = New System.Drawing.Point(902, 197)
        Me.SimpleButton23.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton23.Name = "SimpleButton23"
        Me.SimpleButton23.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton23.TabIndex = 211
        Me.SimpleButton23.Text = "Güncelle"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label21.Location = New System.Drawing.Point(412, 172)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 19)
        Me.Label21.TabIndex = 209
        Me.Label21.Text = "Stok Grup 7"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox14
        '
        Me.ComboBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox14.Location = New System.Drawing.Point(508, 170)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(388, 24)
        Me.ComboBox14.TabIndex = 207
        '
        'SimpleButton22
        '
        Me.SimpleButton22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton22.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton22.Appearance.Options.UseFont = True
        Me.SimpleButton22.Appearance.Options.UseForeColor = True
        Me.SimpleButton22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton22.ImageOptions.Image = CType(resources.GetObject("SimpleButton22.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton22.Location = New System.Drawing.Point(902, 170)
        Me.SimpleButton22.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton22.Name = "SimpleButton22"
        Me.SimpleButton22.Size = New System.Drawing.Size(96, 25)
        Me.SimpleButton22.TabIndex = 208
        Me.SimpleButton22.Text = "Güncelle"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton10.ImageOptions.Image = CType(resources.GetObject("SimpleButton10.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton10.Location = New System.Drawing.Point(296, 198)
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(96, 52)
        Me.SimpleButton10.TabIndex = 206
        Me.SimpleButton10.Text = "Güncelle"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 200)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(76, 19)
        Me.Label47.TabIndex = 205
        Me.Label47.Text = "Marka"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox19
        '
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox19.Location = New System.Drawing.Point(85, 196)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(209, 24)
        Me.ComboBox19.TabIndex = 204
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label56.Location = New System.Drawing.Point(3, 231)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(76, 19)
        Me.Label56.TabIndex = 203
        Me.Label56.Text = "Model"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox25
        '
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox25.Location = New System.Drawing.Point(85, 226)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(209, 24)
        Me.ComboBox25.TabIndex = 202
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label54.Location = New System.Drawing.Point(3, 170)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(76, 19)
        Me.Label54.TabIndex = 201
        Me.Label54.Text = "Aktif Pasif"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox24
        '
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox24.Location = New System.Drawing.Point(85, 166)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(209, 24)
        Me.ComboBox24.TabIndex = 199
        '
        'Button48
        '
        Me.Button48.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button48.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button48.Appearance.Options.UseFont = True
        Me.Button48.Appearance.Options.UseForeColor = True
        Me.Button48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button48.Location = New System.Drawing.Point(266, 131)
        Me.Button48.LookAndFeel.SkinName = "Lilian"
        Me.Button48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(28, 24)
        Me.Button48.TabIndex = 198
        Me.Button48.Text = "..."
        '
        'TextBox17
        '
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox17.Location = New System.Drawing.Point(85, 132)
        Me.TextBox17.MaxLength = 30
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(179, 20)
        Me.TextBox17.TabIndex = 197
        '
        'Button47
        '
        Me.Button47.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button47.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button47.Appearance.Options.UseFont = True
        Me.Button47.Appearance.Options.UseForeColor = True
        Me.Button47.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button47.Location = New System.Drawing.Point(266, 105)
        Me.Button47.LookAndFeel.SkinName = "Lilian"
        Me.Button47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(28, 24)
        Me.Button47.TabIndex = 196
        Me.Button47.Text = "..."
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox16.Location = New System.Drawing.Point(85, 106)
        Me.TextBox16.MaxLength = 30
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(179, 20)
        Me.TextBox16.TabIndex = 195
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 130)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(81, 19)
        Me.Label37.TabIndex = 192
        Me.Label37.Text = "Yayinevi"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label31.Location = New System.Drawing.Point(412, 144)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(75, 19)
        Me.Label31.TabIndex = 188
        Me.Label31.Text = "Stok Grup 6"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.Location = New System.Drawing.Point(412, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 19)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "Stok Grup 5"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(508, 142)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(388, 24)
        Me.ComboBox5.TabIndex = 184
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox4.Location = New System.Drawing.Point(508, 117)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(388, 24)
        Me.ComboBox4.TabIndex = 183
        '
        'Button16
        '
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Location = New System.Drawing.Point(348, 15)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(44, 25)
        Me.Button16.TabIndex = 108
        Me.Button16.Text = "-"
        '
        'Button15
        '
        Me.Button15.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button15.Appearance.Options.UseFont = True
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.Location = New System.Drawing.Point(296, 15)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(44, 25)
        Me.Button15.TabIndex = 107
        Me.Button15.Text = "+"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label12.Location = New System.Drawing.Point(6, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(287, 19)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "Güncelleme işleminden önce kayıtları satır bazında seçiniz."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 19)
        Me.Label3.TabIndex = 98
        Me.Label3.Text = "Satış Kdv Oranlarını Güncelle"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 19)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Alış Kdv Oranlarını Güncelle"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 108)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(81, 19)
        Me.Label38.TabIndex = 191
        Me.Label38.Text = "Yazar"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseFont = True
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton8.ImageOptions.Image = CType(resources.GetObject("SimpleButton8.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton8.Location = New System.Drawing.Point(296, 166)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
    End Sub

End Class
