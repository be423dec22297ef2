Partial Class CARI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI))
        Me.Button14.Location = New System.Drawing.Point(10, 3)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(63, 44)
        Me.Button14.TabIndex = 89
        Me.Button14.Text = "Bul"
        '
        'TabPage10
        '
        Me.TabPage10.Appearance.PageClient.BackColor = System.Drawing.Color.White
        Me.TabPage10.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage10.Controls.Add(Me.Button42)
        Me.TabPage10.Controls.Add(Me.GroupBox3)
        Me.TabPage10.Controls.Add(Me.DGV3)
        Me.TabPage10.Controls.Add(Me.Button37)
        Me.TabPage10.Controls.Add(Me.Button35)
        Me.TabPage10.Controls.Add(Me.Button34)
        Me.TabPage10.Controls.Add(Me.Button33)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage10.Text = "Döküman takibi"
        '
        'Button42
        '
        Me.Button42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button42.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button42.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button42.Appearance.Options.UseFont = True
        Me.Button42.Appearance.Options.UseForeColor = True
        Me.Button42.ImageOptions.Image = CType(resources.GetObject("Button42.ImageOptions.Image"), System.Drawing.Image)
        Me.Button42.Location = New System.Drawing.Point(919, 4)
        Me.Button42.LookAndFeel.SkinName = "Lilian"
        Me.Button42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(80, 28)
        Me.Button42.TabIndex = 161
        Me.Button42.Text = "&Tablo"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.Button61)
        Me.GroupBox3.Controls.Add(Me.Button62)
        Me.GroupBox3.Controls.Add(Me.LinkLabel3)
        Me.GroupBox3.Controls.Add(Me.Button49)
        Me.GroupBox3.Controls.Add(Me.Button48)
        Me.GroupBox3.Controls.Add(Me.Button36)
        Me.GroupBox3.Controls.Add(Me.D_ADI)
        Me.GroupBox3.Controls.Add(Me.Label96)
        Me.GroupBox3.Controls.Add(Me.Button41)
        Me.GroupBox3.Controls.Add(Me.D_ARSIV)
        Me.GroupBox3.Controls.Add(Me.Label95)
        Me.GroupBox3.Controls.Add(Me.Button39)
        Me.GroupBox3.Controls.Add(Me.Button40)
        Me.GroupBox3.Controls.Add(Me.D_ACIKLAMA)
        Me.GroupBox3.Controls.Add(Me.D_ORJINAL)
        Me.GroupBox3.Controls.Add(Me.D_TARIH)
        Me.GroupBox3.Controls.Add(Me.D_BELGENO)
        Me.GroupBox3.Controls.Add(Me.Label94)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.Label92)
        Me.GroupBox3.Controls.Add(Me.Label91)
        Me.GroupBox3.Controls.Add(Me.Button38)
        Me.GroupBox3.Controls.Add(Me.D_GRUP)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(974, 304)
        Me.GroupBox3.TabIndex = 151
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Döküman Bilgisi"
        Me.GroupBox3.Visible = False
        '
        'Button61
        '
        Me.Button61.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button61.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button61.Appearance.Options.UseFont = True
        Me.Button61.Appearance.Options.UseForeColor = True
        Me.Button61.Appearance.Options.UseTextOptions = True
        Me.Button61.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button61.Location = New System.Drawing.Point(711, 207)
        Me.Button61.LookAndFeel.SkinName = "Lilian"
        Me.Button61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(133, 37)
        Me.Button61.TabIndex = 112
        Me.Button61.Text = "Dökümanı FTP den Oku"
        Me.Button61.Visible = False
        '
        'Button62
        '
        Me.Button62.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button62.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button62.Appearance.Options.UseFont = True
        Me.Button62.Appearance.Options.UseForeColor = True
        Me.Button62.Appearance.Options.UseTextOptions = True
        Me.Button62.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button62.Location = New System.Drawing.Point(711, 164)
        Me.Button62.LookAndFeel.SkinName = "Lilian"
        Me.Button62.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(133, 37)
        Me.Button62.TabIndex = 111
        Me.Button62.Text = "Dökümanı FTP de Sakla"
        Me.Button62.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel3.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel3.Location = New System.Drawing.Point(823, 21)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(86, 16)
        Me.LinkLabel3.TabIndex = 110
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Kayıt Bilgisi"
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button49
        '
        Me.Button49.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button49.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button49.Appearance.Options.UseFont = True
        Me.Button49.Appearance.Options.UseForeColor = True
        Me.Button49.Appearance.Options.UseTextOptions = True
        Me.Button49.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button49.Location = New System.Drawing.Point(575, 207)
        Me.Button49.LookAndFeel.SkinName = "Lilian"
        Me.Button49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(129, 37)
        Me.Button49.TabIndex = 109
        Me.Button49.Text = "Dökümanı Veri Tabanından Oku"
        '
        'Button48
        '
        Me.Button48.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button48.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button48.Appearance.Options.UseFont = True
        Me.Button48.Appearance.Options.UseForeColor = True
        Me.Button48.Appearance.Options.UseTextOptions = True
        Me.Button48.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button48.Location = New System.Drawing.Point(573, 164)
        Me.Button48.LookAndFeel.SkinName = "Lilian"
        Me.Button48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(131, 37)
        Me.Button48.TabIndex = 108
        Me.Button48.Text = "Dökümanı Veri Tabanında Sakla"
        '
        'Button36
        '
        Me.Button36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button36.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button36.Appearance.Options.UseForeColor = True
        Me.Button36.ImageOptions.Image = CType(resources.GetObject("Button36.ImageOptions.Image"), System.Drawing.Image)
        Me.Button36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button36.Location = New System.Drawing.Point(910, 104)
        Me.Button36.LookAndFeel.SkinName = "Lilian"
        Me.Button36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(33, 28)
        Me.Button36.TabIndex = 107
        '
        'D_ADI
        '
        Me.D_ADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ADI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ADI.Location = New System.Drawing.Point(188, 44)
        Me.D_ADI.MaxLength = 50
        Me.D_ADI.Name = "D_ADI"
        Me.D_ADI.Size = New System.Drawing.Size(721, 22)
        Me.D_ADI.TabIndex = 2
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.DimGray
        Me.Label96.Location = New System.Drawing.Point(39, 50)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(142, 20)
        Me.Label96.TabIndex = 41
        Me.Label96.Text = "Döküman Adı"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button41
        '
        Me.Button41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseForeColor = True
        Me.Button41.Location = New System.Drawing.Point(910, 73)
        Me.Button41.LookAndFeel.SkinName = "Lilian"
        Me.Button41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(33, 28)
        Me.Button41.TabIndex = 4
        Me.Button41.Text = "..."
        '
        'D_ARSIV
        '
        Me.D_ARSIV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ARSIV.BackColor = System.Drawing.Color.White
        Me.D_ARSIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ARSIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ARSIV.Location = New System.Drawing.Point(188, 105)
        Me.D_ARSIV.MaxLength = 500
        Me.D_ARSIV.Name = "D_ARSIV"
        Me.D_ARSIV.ReadOnly = True
        Me.D_ARSIV.Size = New System.Drawing.Size(721, 22)
        Me.D_ARSIV.TabIndex = 5
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.DimGray
        Me.Label95.Location = New System.Drawing.Point(40, 108)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(142, 20)
        Me.Label95.TabIndex = 38
        Me.Label95.Text = "Arşiv Kopyası"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button39
        '
        Me.Button39.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button39.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button39.Appearance.Options.UseFont = True
        Me.Button39.Appearance.Options.UseForeColor = True
        Me.Button39.ImageOptions.Image = CType(resources.GetObject("Button39.ImageOptions.Image"), System.Drawing.Image)
        Me.Button39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button39.Location = New System.Drawing.Point(848, 207)
        Me.Button39.LookAndFeel.SkinName = "Lilian"
        Me.Button39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(85, 37)
        Me.Button39.TabIndex = 10
        Me.Button39.Tag = "0"
        Me.Button39.Text = "&Kapat"
        '
        'Button40
        '
        Me.Button40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button40.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button40.Appearance.Options.UseFont = True
        Me.Button40.Appearance.Options.UseForeColor = True
        Me.Button40.ImageOptions.Image = CType(resources.GetObject("Button40.ImageOptions.Image"), System.Drawing.Image)
        Me.Button40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button40.Location = New System.Drawing.Point(91, 265)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(91, 34)
        Me.Button40.TabIndex = 9
        Me.Button40.Text = "Ekle"
        '
        'D_ACIKLAMA
        '
        Me.D_ACIKLAMA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.D_ACIKLAMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ACIKLAMA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ACIKLAMA.Location = New System.Drawing.Point(188, 167)
        Me.D_ACIKLAMA.MaxLength = 2000
        Me.D_ACIKLAMA.Multiline = True
        Me.D_ACIKLAMA.Name = "D_ACIKLAMA"
        Me.D_ACIKLAMA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.D_ACIKLAMA.Size = New System.Drawing.Size(378, 129)
        Me.D_ACIKLAMA.TabIndex = 8
        '
        'D_ORJINAL
        '
        Me.D_ORJINAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ORJINAL.BackColor = System.Drawing.Color.White
        Me.D_ORJINAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ORJINAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ORJINAL.Location = New System.Drawing.Point(188, 75)
        Me.D_ORJINAL.MaxLength = 500
        Me.D_ORJINAL.Name = "D_ORJINAL"
        Me.D_ORJINAL.ReadOnly = True
        Me.D_ORJINAL.Size = New System.Drawing.Size(721, 22)
        Me.D_ORJINAL.TabIndex = 3
        '
        'D_TARIH
        '
        Me.D_TARIH.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.D_TARIH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_TARIH.BackColor = System.Drawing.Color.White
        Me.D_TARIH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_TARIH.ForeColor = System.Drawing.Color.DimGray
        Me.D_TARIH.Location = New System.Drawing.Point(711, 11)
        Me.D_TARIH.MinimumSize = New System.Drawing.Size(90, 23)
        Me.D_TARIH.Name = "D_TARIH"
        Me.D_TARIH.Size = New System.Drawing.Size(93, 23)
        Me.D_TARIH.TabIndex = 1
        '
        'D_BELGENO
        '
        Me.D_BELGENO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_BELGENO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_BELGENO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_BELGENO.Location = New System.Drawing.Point(188, 15)
        Me.D_BELGENO.MaxLength = 50
        Me.D_BELGENO.Name = "D_BELGENO"
        Me.D_BELGENO.Size = New System.Drawing.Size(343, 22)
        Me.D_BELGENO.TabIndex = 0
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.DimGray
        Me.Label94.Location = New System.Drawing.Point(39, 164)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(142, 20)
        Me.Label94.TabIndex = 32
        Me.Label94.Text = "Döküman Açıklaması"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.DimGray
        Me.Label93.Location = New System.Drawing.Point(40, 136)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(142, 20)
        Me.Label93.TabIndex = 31
        Me.Label93.Text = "Döküman Grubu"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.DimGray
        Me.Label92.Location = New System.Drawing.Point(40, 79)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(142, 20)
        Me.Label92.TabIndex = 30
        Me.Label92.Text = "Orjinal Döküman"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.DimGray
        Me.Label91.Location = New System.Drawing.Point(566, 14)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(142, 20)
        Me.Label91.TabIndex = 29
        Me.Label91.Text = "Döküman Tarihi"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button38
        '
        Me.Button38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button38.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button38.Appearance.Options.UseForeColor = True
        Me.Button38.Location = New System.Drawing.Point(910, 134)
        Me.Button38.LookAndFeel.SkinName = "Lilian"
        Me.Button38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(33, 28)
        Me.Button38.TabIndex = 7
        Me.Button38.Text = "..."
        '
        'D_GRUP
        '
        Me.D_GRUP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_GRUP.BackColor = System.Drawing.Color.White
        Me.D_GRUP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_GRUP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_GRUP.Location = New System.Drawing.Point(188, 135)
        Me.D_GRUP.MaxLength = 100
        Me.D_GRUP.Name = "D_GRUP"
        Me.D_GRUP.ReadOnly = True
        Me.D_GRUP.Size = New System.Drawing.Size(721, 22)
        Me.D_GRUP.TabIndex = 6
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.DimGray
        Me.Label90.Location = New System.Drawing.Point(39, 19)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(142, 20)
        Me.Label90.TabIndex = 24
        Me.Label90.Text = "Döküman Belge Nosu"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGV3
        '
        Me.DGV3.AllowUserToAddRows = False
        Me.DGV3.AllowUserToDeleteRows = False
        Me.DGV3.AllowUserToOrderColumns = True
        Me.DGV3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV3.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.DGV3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV3.Location = New System.Drawing.Point(8, 36)
        Me.DGV3.Name = "DGV3"
        Me.DGV3.ReadOnly = True
        Me.DGV3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV3.Size = New System.Drawing.Size(991, 328)
        Me.DGV3.TabIndex = 150
        '
        'Button37
        '
        Me.Button37.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button37.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button37.Appearance.Options.UseFont = True
        Me.Button37.Appearance.Options.UseForeColor = True
        Me.Button37.ImageOptions.Image = CType(resources.GetObject("Button37.ImageOptions.Image"), System.Drawing.Image)
        Me.Button37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button37.Location = New System.Drawing.Point(155, 3)
        Me.Button37.LookAndFeel.SkinName = "Lilian"
        Me.Button37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(141, 29)
        Me.Button37.TabIndex = 149
        Me.Button37.Text = "Dökümanı Düzelt"
        '
        'Button35
        '
        Me.Button35.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button35.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button35.Appearance.Options.UseFont = True
        Me.Button35.Appearance.Options.UseForeColor = True
        Me.Button35.ImageOptions.Image = CType(resources.GetObject("Button35.ImageOptions.Image"), System.Drawing.Image)
        Me.Button35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button35.Location = New System.Drawing.Point(444, 4)
        Me.Button35.LookAndFeel.SkinName = "Lilian"
        Me.Button35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(289, 28)
        Me.Button35.TabIndex = 106
        Me.Button35.Text = "Dökümanın Arşiv Kopyasını Aç"
        '
        'Button34
        '
        Me.Button34.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button34.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button34.Appearance.Options.UseFont = True
        Me.Button34.Appearance.Options.UseForeColor = True
        Me.Button34.ImageOptions.Image = CType(resources.GetObject("Button34.ImageOptions.Image"), System.Drawing.Image)
        Me.Button34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button34.Location = New System.Drawing.Point(300, 4)
        Me.Button34.LookAndFeel.SkinName = "Lilian"
        Me.Button34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(139, 28)
        Me.Button34.TabIndex = 105
        Me.Button34.Text = "Seçilen Dökümanı Sil"
        '
        'Button33
        '
        Me.Button33.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button33.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button33.Appearance.Options.UseFont = True
        Me.Button33.Appearance.Options.UseForeColor = True
        Me.Button33.ImageOptions.Image = CType(resources.GetObject("Button33.ImageOptions.Image"), System.Drawing.Image)
        Me.Button33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button33.Location = New System.Drawing.Point(8, 3)
        Me.Button33.LookAndFeel.SkinName = "Lilian"
        Me.Button33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(141, 29)
        Me.Button33.TabIndex = 104
        Me.Button33.Text = "Döküman Ekle"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GroupBox5)
        Me.TabPage11.Controls.Add(Me.Splitter1)
        Me.TabPage11.Controls.Add(Me.GroupBox4)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1023, 369)
        Me.TabPage11.Text = "Kefil bilgileri"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.SimpleButton12)
        Me.GroupBox5.Controls.Add(Me.TbTarih4)
        Me.GroupBox5.Controls.Add(Me.TextBox85)
        Me.GroupBox5.Controls.Add(Me.TextBox84)
        Me.GroupBox5.Controls.Add(Me.TextBox83)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.TextBox79)
        Me.GroupBox5.Controls.Add(Me.TextBox78)
        Me.GroupBox5.Controls.Add(Me.TextBox77)
        Me.GroupBox5.Controls.Add(Me.TextBox76)
        Me.GroupBox5.Controls.Add(Me.TextBox75)
        Me.GroupBox5.Controls.Add(Me.TextBox74)
        Me.GroupBox5.Controls.Add(Me.TextBox73)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.GroupBox5.Location = New System.Drawing.Point(449, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(574, 369)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "2. Kefil Bilgileri"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton12.Appearance.Options.UseForeColor = True
        Me.SimpleButton12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton12.Location = New System.Drawing.Point(499, 18)
        Me.SimpleButton12.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(42, 27)
        Me.SimpleButton12.TabIndex = 40
        Me.SimpleButton12.Text = "..."
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(104, 292)
        Me.TbTarih4.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(437, 23)
        Me.TbTarih4.TabIndex = 10
        '
        'TextBox85
        '
        Me.TextBox85.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox85.Location = New System.Drawing.Point(104, 264)
        Me.TextBox85.MaxLength = 30
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(437, 22)
        Me.TextBox85.TabIndex = 9
        '
        'TextBox84
        '
        Me.TextBox84.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox84.Location = New System.Drawing.Point(104, 237)
        Me.TextBox84.MaxLength = 30
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(437, 22)
        Me.TextBox84.TabIndex = 8
        '
        'TextBox83
        '
        Me.TextBox83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox83.Location = New System.Drawing.Point(104, 210)
        Me.TextBox83.MaxLength = 30
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(437, 22)
        Me.TextBox83.TabIndex = 7
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(7, 293)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 20)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "Doğum Tarihi"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(7, 268)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 20)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Doğum Yeri"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(7, 243)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(97, 20)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Ana Adı"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(7, 216)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 20)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "Baba Adı"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox79
        '
        Me.TextBox79.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox79.Location = New System.Drawing.Point(104, 183)
        Me.TextBox79.MaxLength = 50
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(437, 22)
        Me.TextBox79.TabIndex = 6
        '
        'TextBox78
        '
        Me.TextBox78.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox78.Location = New System.Drawing.Point(104, 156)
        Me.TextBox78.MaxLength = 50
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(437, 22)
        Me.TextBox78.TabIndex = 5
        '
        'TextBox77
        '
        Me.TextBox77.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox77.Location = New System.Drawing.Point(104, 129)
        Me.TextBox77.MaxLength = 50
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(437, 22)
        Me.TextBox77.TabIndex = 4
        '
        'TextBox76
        '
        Me.TextBox76.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox76.Location = New System.Drawing.Point(104, 101)
        Me.TextBox76.MaxLength = 20
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(437, 22)
        Me.TextBox76.TabIndex = 3
        '
        'TextBox75
        '
        Me.TextBox75.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox75.Location = New System.Drawing.Point(104, 73)
        Me.TextBox75.MaxLength = 20
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(437, 22)
        Me.TextBox75.TabIndex = 2
        '
        'TextBox74
        '
        Me.TextBox74.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox74.Location = New System.Drawing.Point(104, 46)
        Me.TextBox74.MaxLength = 30
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(437, 22)
        Me.TextBox74.TabIndex = 1
        '
        'TextBox73
        '
        Me.TextBox73.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox73.Location = New System.Drawing.Point(104, 19)
        Me.TextBox73.MaxLength = 11
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(391, 22)
        Me.TextBox73.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(6, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 20)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Adres"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(6, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 20)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Gsm"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(6, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 20)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Tel"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(6, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 20)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Adı Soyadı"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(6, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 20)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "TC. Kimlik No"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(437, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(12, 369)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.SimpleButton11)
        Me.GroupBox4.Controls.Add(Me.TbTarih3)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.TextBox82)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.TextBox81)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.TextBox80)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.TextBox72)
        Me.GroupBox4.Controls.Add(Me.TextBox71)
        Me.GroupBox4.Controls.Add(Me.TextBox70)
        Me.GroupBox4.Controls.Add(Me.TextBox69)
        Me.GroupBox4.Controls.Add(Me.TextBox68)
        Me.GroupBox4.Controls.Add(Me.TextBox67)
        Me.GroupBox4.Controls.Add(Me.TextBox66)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(437, 369)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "1. Kefil Bilgileri"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton11.Appearance.Options.UseForeColor = True
        Me.SimpleButton11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton11.Location = New System.Drawing.Point(385, 18)
        Me.SimpleButton11.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(42, 27)
        Me.SimpleButton11.TabIndex = 36
        Me.SimpleButton11.Text = "..."
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(128, 292)
        Me.TbTarih3.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(299, 23)
        Me.TbTarih3.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(11, 292)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Doğum Tarihi"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox82
        '
        Me.TextBox82.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox82.Location = New System.Drawing.Point(128, 264)
        Me.TextBox82.MaxLength = 30
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(299, 22)
        Me.TextBox82.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(11, 267)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 20)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Doğum Yeri"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox81
        '
        Me.TextBox81.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox81.Location = New System.Drawing.Point(128, 237)
        Me.TextBox81.MaxLength = 30
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(299, 22)
        Me.TextBox81.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(11, 241)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Ana Adı"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox80
        '
        Me.TextBox80.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox80.Location = New System.Drawing.Point(128, 210)
        Me.TextBox80.MaxLength = 30
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(299, 22)
        Me.TextBox80.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(11, 213)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 20)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Baba Adı"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox72
        '
        Me.TextBox72.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox72.Location = New System.Drawing.Point(128, 182)
        Me.TextBox72.MaxLength = 50
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(299, 22)
        Me.TextBox72.TabIndex = 6
        '
        'TextBox71
        '
        Me.TextBox71.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox71.Location = New System.Drawing.Point(128, 155)
        Me.TextBox71.MaxLength = 50
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(299, 22)
        Me.TextBox71.TabIndex = 5
        '
        'TextBox70
        '
        Me.TextBox70.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox70.Location = New System.Drawing.Point(128, 128)
        Me.TextBox70.MaxLength = 50
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(299, 22)
        Me.TextBox70.TabIndex = 4
        '
        'TextBox69
        '
        Me.TextBox69.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox69.Location = New System.Drawing.Point(128, 100)
        Me.TextBox69.MaxLength = 20
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(299, 22)
        Me.TextBox69.TabIndex = 3
        '
        'TextBox68
        '
        Me.TextBox68.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))

    End Sub

End Class
