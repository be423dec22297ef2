Partial Class MUH_ENT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.SimpleButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton5.Location = New System.Drawing.Point(240, 326)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton5.TabIndex = 85
        Me.SimpleButton5.Text = "..."
        Me.B56.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B56.Appearance.Options.UseForeColor = True
        Me.B56.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B56.Location = New System.Drawing.Point(240, 276)
        Me.B56.LookAndFeel.SkinName = "Lilian"
        Me.B56.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B56.Name = "B56"
        Me.B56.Size = New System.Drawing.Size(28, 19)
        Me.B56.TabIndex = 115
        Me.B56.Text = "..."
        Me.H56.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H56.Location = New System.Drawing.Point(276, 276)
        Me.H56.Name = "H56"
        Me.H56.Size = New System.Drawing.Size(721, 23)
        Me.H56.TabIndex = 104
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label49.Location = New System.Drawing.Point(276, 326)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(721, 23)
        Me.Label49.TabIndex = 84
        Me.TextBox56.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox56.Location = New System.Drawing.Point(140, 276)
        Me.TextBox56.MaxLength = 30
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(100, 21)
        Me.TextBox56.TabIndex = 11
        Me.Label43.Location = New System.Drawing.Point(16, 301)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(120, 23)
        Me.Label43.TabIndex = 79
        Me.Label43.Text = "Alınan Fiyat Farkı"
        Me.TextBox87.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox87.Location = New System.Drawing.Point(140, 326)
        Me.TextBox87.MaxLength = 30
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Size = New System.Drawing.Size(100, 21)
        Me.TextBox87.TabIndex = 13
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton4.Location = New System.Drawing.Point(240, 301)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton4.TabIndex = 81
        Me.SimpleButton4.Text = "..."
        Me.Label80.Location = New System.Drawing.Point(16, 276)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(120, 23)
        Me.Label80.TabIndex = 102
        Me.Label80.Text = "Satış indirimleri"
        Me.Label50.Location = New System.Drawing.Point(16, 326)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(120, 23)
        Me.Label50.TabIndex = 83
        Me.Label50.Text = "Verilen Fiyat Farkı"
        Me.TextBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox86.Location = New System.Drawing.Point(140, 301)
        Me.TextBox86.MaxLength = 30
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(100, 21)
        Me.TextBox86.TabIndex = 12
        Me.B55.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B55.Appearance.Options.UseForeColor = True
        Me.B55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B55.Location = New System.Drawing.Point(240, 252)
        Me.B55.LookAndFeel.SkinName = "Lilian"
        Me.B55.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B55.Name = "B55"
        Me.B55.Size = New System.Drawing.Size(28, 19)
        Me.B55.TabIndex = 114
        Me.B55.Text = "..."
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label42.Location = New System.Drawing.Point(276, 301)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(721, 23)
        Me.Label42.TabIndex = 80
        Me.H55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H55.Location = New System.Drawing.Point(276, 252)
        Me.H55.Name = "H55"
        Me.H55.Size = New System.Drawing.Size(721, 23)
        Me.H55.TabIndex = 100
        Me.TextBox55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox55.Location = New System.Drawing.Point(140, 252)
        Me.TextBox55.MaxLength = 30
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(100, 21)
        Me.TextBox55.TabIndex = 10
        Me.Label78.Location = New System.Drawing.Point(16, 252)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(120, 23)
        Me.Label78.TabIndex = 98
        Me.Label78.Text = "Alış indirimleri"
        Me.B54.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B54.Appearance.Options.UseForeColor = True
        Me.B54.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B54.Location = New System.Drawing.Point(240, 228)
        Me.B54.LookAndFeel.SkinName = "Lilian"
        Me.B54.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B54.Name = "B54"
        Me.B54.Size = New System.Drawing.Size(28, 19)
        Me.B54.TabIndex = 113
        Me.B54.Text = "..."
        Me.H54.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H54.Location = New System.Drawing.Point(276, 228)
        Me.H54.Name = "H54"
        Me.H54.Size = New System.Drawing.Size(721, 23)
        Me.H54.TabIndex = 96
        Me.TextBox54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox54.Location = New System.Drawing.Point(140, 228)
        Me.TextBox54.MaxLength = 30
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(100, 21)
        Me.TextBox54.TabIndex = 9
        Me.Label76.Location = New System.Drawing.Point(16, 228)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(120, 23)
        Me.Label76.TabIndex = 94
        Me.Label76.Text = "Satış iadeleri"
        Me.B53.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B53.Appearance.Options.UseForeColor = True
        Me.B53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B53.Location = New System.Drawing.Point(240, 204)
        Me.B53.LookAndFeel.SkinName = "Lilian"
        Me.B53.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B53.Name = "B53"
        Me.B53.Size = New System.Drawing.Size(28, 19)
        Me.B53.TabIndex = 112
        Me.B53.Text = "..."
        Me.H53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H53.Location = New System.Drawing.Point(276, 204)
        Me.H53.Name = "H53"
        Me.H53.Size = New System.Drawing.Size(721, 23)
        Me.H53.TabIndex = 92
        Me.TextBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox53.Location = New System.Drawing.Point(140, 204)
        Me.TextBox53.MaxLength = 30
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(100, 21)
        Me.TextBox53.TabIndex = 8
        Me.Label74.Location = New System.Drawing.Point(16, 204)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 23)
        Me.Label74.TabIndex = 90
        Me.Label74.Text = "Alış iadeleri"
        Me.B52.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B52.Appearance.Options.UseForeColor = True
        Me.B52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B52.Location = New System.Drawing.Point(240, 180)
        Me.B52.LookAndFeel.SkinName = "Lilian"
        Me.B52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B52.Name = "B52"
        Me.B52.Size = New System.Drawing.Size(28, 19)
        Me.B52.TabIndex = 111
        Me.B52.Text = "..."
        Me.H52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H52.Location = New System.Drawing.Point(276, 180)
        Me.H52.Name = "H52"
        Me.H52.Size = New System.Drawing.Size(721, 23)
        Me.H52.TabIndex = 88
        Me.TextBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox52.Location = New System.Drawing.Point(140, 180)
        Me.TextBox52.MaxLength = 30
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(100, 21)
        Me.TextBox52.TabIndex = 7
        Me.Label72.Location = New System.Drawing.Point(16, 180)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(120, 23)
        Me.Label72.TabIndex = 86
        Me.Label72.Text = "Sair çıkışlar"
        Me.B51.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B51.Appearance.Options.UseForeColor = True
        Me.B51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B51.Location = New System.Drawing.Point(240, 156)
        Me.B51.LookAndFeel.SkinName = "Lilian"
        Me.B51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B51.Name = "B51"
        Me.B51.Size = New System.Drawing.Size(28, 19)
        Me.B51.TabIndex = 110
        Me.B51.Text = "..."
        Me.H51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H51.Location = New System.Drawing.Point(276, 156)
        Me.H51.Name = "H51"
        Me.H51.Size = New System.Drawing.Size(721, 23)
        Me.H51.TabIndex = 84
        Me.TextBox51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox51.Location = New System.Drawing.Point(140, 156)
        Me.TextBox51.MaxLength = 30
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(100, 21)
        Me.TextBox51.TabIndex = 6
        Me.Label70.Location = New System.Drawing.Point(16, 156)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(120, 23)
        Me.Label70.TabIndex = 82
        Me.Label70.Text = "Sair girişler"
        Me.B50.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B50.Appearance.Options.UseForeColor = True
        Me.B50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B50.Location = New System.Drawing.Point(240, 132)
        Me.B50.LookAndFeel.SkinName = "Lilian"
        Me.B50.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B50.Name = "B50"
        Me.B50.Size = New System.Drawing.Size(28, 19)
        Me.B50.TabIndex = 109
        Me.B50.Text = "..."
        Me.H50.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H50.Location = New System.Drawing.Point(276, 132)
        Me.H50.Name = "H50"
        Me.H50.Size = New System.Drawing.Size(721, 23)
        Me.H50.TabIndex = 80
        Me.TextBox50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox50.Location = New System.Drawing.Point(140, 132)
        Me.TextBox50.MaxLength = 30
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(100, 21)
        Me.TextBox50.TabIndex = 5
        Me.Label68.Location = New System.Drawing.Point(16, 132)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 23)
        Me.Label68.TabIndex = 78
        Me.Label68.Text = "Yansıtma kodu"
        Me.B49.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B49.Appearance.Options.UseForeColor = True
        Me.B49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B49.Location = New System.Drawing.Point(240, 108)
        Me.B49.LookAndFeel.SkinName = "Lilian"
        Me.B49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B49.Name = "B49"
        Me.B49.Size = New System.Drawing.Size(28, 19)
        Me.B49.TabIndex = 108
        Me.B49.Text = "..."
        Me.H49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H49.Location = New System.Drawing.Point(276, 108)
        Me.H49.Name = "H49"
        Me.H49.Size = New System.Drawing.Size(721, 23)
        Me.H49.TabIndex = 76
        Me.TextBox49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox49.Location = New System.Drawing.Point(140, 108)
        Me.TextBox49.MaxLength = 30
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(100, 21)
        Me.TextBox49.TabIndex = 4
        Me.Label66.Location = New System.Drawing.Point(16, 108)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(120, 23)
        Me.Label66.TabIndex = 74
        Me.Label66.Text = "Üretim maliyeti"
        Me.B48.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B48.Appearance.Options.UseForeColor = True
        Me.B48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B48.Location = New System.Drawing.Point(240, 84)
        Me.B48.LookAndFeel.SkinName = "Lilian"
        Me.B48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B48.Name = "B48"
        Me.B48.Size = New System.Drawing.Size(28, 19)
        Me.B48.TabIndex = 107
        Me.B48.Text = "..."
        Me.H48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H48.Location = New System.Drawing.Point(276, 84)
        Me.H48.Name = "H48"
        Me.H48.Size = New System.Drawing.Size(721, 23)
        Me.H48.TabIndex = 72
        Me.TextBox48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox48.Location = New System.Drawing.Point(140, 84)
        Me.TextBox48.MaxLength = 30
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(100, 21)
        Me.TextBox48.TabIndex = 3
        Me.Label64.Location = New System.Drawing.Point(16, 84)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 23)
        Me.Label64.TabIndex = 70
        Me.Label64.Text = "Fireler"
        Me.B47.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B47.Appearance.Options.UseForeColor = True
        Me.B47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B47.Location = New System.Drawing.Point(240, 60)
        Me.B47.LookAndFeel.SkinName = "Lilian"
        Me.B47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B47.Name = "B47"
        Me.B47.Size = New System.Drawing.Size(28, 19)
        Me.B47.TabIndex = 106
        Me.B47.Text = "..."
        Me.H47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H47.Location = New System.Drawing.Point(276, 60)
        Me.H47.Name = "H47"
        Me.H47.Size = New System.Drawing.Size(721, 23)
        Me.H47.TabIndex = 68
        Me.TextBox47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox47.Location = New System.Drawing.Point(140, 60)
        Me.TextBox47.MaxLength = 30
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(100, 21)
        Me.TextBox47.TabIndex = 2
        Me.Label62.Location = New System.Drawing.Point(16, 60)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(120, 23)
        Me.Label62.TabIndex = 66
        Me.Label62.Text = "Sarflar"
        Me.B46.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B46.Appearance.Options.UseForeColor = True
        Me.B46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B46.Location = New System.Drawing.Point(240, 36)
        Me.B46.LookAndFeel.SkinName = "Lilian"
        Me.B46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B46.Name = "B46"
        Me.B46.Size = New System.Drawing.Size(28, 19)
        Me.B46.TabIndex = 105
        Me.B46.Text = "..."
        Me.H46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H46.Location = New System.Drawing.Point(276, 36)
        Me.H46.Name = "H46"
        Me.H46.Size = New System.Drawing.Size(721, 23)
        Me.H46.TabIndex = 64
        Me.TextBox46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox46.Location = New System.Drawing.Point(140, 36)
        Me.TextBox46.MaxLength = 30
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(100, 21)
        Me.TextBox46.TabIndex = 1
        Me.Label60.Location = New System.Drawing.Point(16, 36)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(120, 23)
        Me.Label60.TabIndex = 62
        Me.Label60.Text = "Satışlar"
        Me.B45.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B45.Appearance.Options.UseForeColor = True
        Me.B45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B45.Location = New System.Drawing.Point(240, 12)
        Me.B45.LookAndFeel.SkinName = "Lilian"
        Me.B45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B45.Name = "B45"
        Me.B45.Size = New System.Drawing.Size(28, 19)
        Me.B45.TabIndex = 104
        Me.B45.Text = "..."
        Me.H45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H45.Location = New System.Drawing.Point(276, 12)
        Me.H45.Name = "H45"
        Me.H45.Size = New System.Drawing.Size(721, 23)
        Me.H45.TabIndex = 60
        Me.TextBox45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox45.Location = New System.Drawing.Point(140, 12)
        Me.TextBox45.MaxLength = 30
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(100, 21)
        Me.TextBox45.TabIndex = 0
        Me.Label58.Location = New System.Drawing.Point(16, 12)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(120, 23)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = "Alışlar"
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.HL_LISTE4)
        Me.TabPage5.Controls.Add(Me.HL_LISTE3)
        Me.TabPage5.Controls.Add(Me.HL_LISTE2)
        Me.TabPage5.Controls.Add(Me.HL_LISTE1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Ötv - Tevkifat"
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label14.Location = New System.Drawing.Point(28, 235)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(969, 16)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Satış Faturalarındaki Ötv"
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label13.Location = New System.Drawing.Point(28, 179)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(969, 16)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Alış Faturalarındaki Ötv"
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.Location = New System.Drawing.Point(28, 92)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(969, 16)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Satış Faturalarındaki Kdv Tevkifatı"
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.Location = New System.Drawing.Point(28, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(969, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Alış Faturalarındaki Kdv Tevkifatı"
        Me.HL_LISTE4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE4.BackColor = System.Drawing.Color.White
        Me.HL_LISTE4.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE4.Location = New System.Drawing.Point(28, 256)
        Me.HL_LISTE4.Name = "HL_LISTE4"
        Me.HL_LISTE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE4.Size = New System.Drawing.Size(971, 24)
        Me.HL_LISTE4.TabIndex = 3
        Me.HL_LISTE3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE3.BackColor = System.Drawing.Color.White
        Me.HL_LISTE3.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE3.Location = New System.Drawing.Point(28, 200)
        Me.HL_LISTE3.Name = "HL_LISTE3"
        Me.HL_LISTE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE3.Size = New System.Drawing.Size(971, 23)
        Me.HL_LISTE3.TabIndex = 2
        Me.HL_LISTE2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE2.BackColor = System.Drawing.Color.White
        Me.HL_LISTE2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE2.Location = New System.Drawing.Point(28, 112)
        Me.HL_LISTE2.Name = "HL_LISTE2"
        Me.HL_LISTE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE2.Size = New System.Drawing.Size(971, 23)
        Me.HL_LISTE2.TabIndex = 1
        Me.HL_LISTE1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE1.BackColor = System.Drawing.Color.White
        Me.HL_LISTE1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE1.Location = New System.Drawing.Point(28, 56)
        Me.HL_LISTE1.Name = "HL_LISTE1"
        Me.HL_LISTE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE1.Size = New System.Drawing.Size(971, 28)
        Me.HL_LISTE1.TabIndex = 0
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.B84)
        Me.TabPage6.Controls.Add(Me.H84)
        Me.TabPage6.Controls.Add(Me.TextBox84)
        Me.TabPage6.Controls.Add(Me.Label39)
        Me.TabPage6.Controls.Add(Me.B83)
        Me.TabPage6.Controls.Add(Me.H83)
        Me.TabPage6.Controls.Add(Me.TextBox83)
        Me.TabPage6.Controls.Add(Me.Label38)
        Me.TabPage6.Controls.Add(Me.B82)
        Me.TabPage6.Controls.Add(Me.H82)
        Me.TabPage6.Controls.Add(Me.TextBox82)
        Me.TabPage6.Controls.Add(Me.Label36)
        Me.TabPage6.Controls.Add(Me.B70)
        Me.TabPage6.Controls.Add(Me.H70)
        Me.TabPage6.Controls.Add(Me.TextBox70)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.B62)
        Me.TabPage6.Controls.Add(Me.H62)
        Me.TabPage6.Controls.Add(Me.TextBox62)
        Me.TabPage6.Controls.Add(Me.Label92)
        Me.TabPage6.Controls.Add(Me.B61)
        Me.TabPage6.Controls.Add(Me.H61)
        Me.TabPage6.Controls.Add(Me.TextBox61)
        Me.TabPage6.Controls.Add(Me.Label90)
        Me.TabPage6.Controls.Add(Me.B60)
        Me.TabPage6.Controls.Add(Me.H60)
        Me.TabPage6.Controls.Add(Me.TextBox60)
        Me.TabPage6.Controls.Add(Me.Label88)
        Me.TabPage6.Controls.Add(Me.B59)
        Me.TabPage6.Controls.Add(Me.H59)
        Me.TabPage6.Controls.Add(Me.TextBox59)
        Me.TabPage6.Controls.Add(Me.Label86)
        Me.TabPage6.Controls.Add(Me.B58)
        Me.TabPage6.Controls.Add(Me.H58)
        Me.TabPage6.Controls.Add(Me.TextBox58)
        Me.TabPage6.Controls.Add(Me.Label84)
        Me.TabPage6.Controls.Add(Me.B57)
        Me.TabPage6.Controls.Add(Me.H57)
        Me.TabPage6.Controls.Add(Me.TextBox57)
        Me.TabPage6.Controls.Add(Me.Label82)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Çek Senet"
        Me.B84.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B84.Appearance.Options.UseForeColor = True
        Me.B84.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B84.Location = New System.Drawing.Point(244, 280)
        Me.B84.LookAndFeel.SkinName = "Lilian"
        Me.B84.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B84.Name = "B84"
        Me.B84.Size = New System.Drawing.Size(28, 19)
        Me.B84.TabIndex = 142
        Me.B84.Text = "..."
        Me.H84.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H84.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H84.Location = New System.Drawing.Point(280, 280)
        Me.H84.Name = "H84"
        Me.H84.Size = New System.Drawing.Size(721, 23)
        Me.H84.TabIndex = 144
        Me.TextBox84.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox84.Location = New System.Drawing.Point(144, 280)
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Size = New System.Drawing.Size(100, 21)
        Me.TextBox84.TabIndex = 141
        Me.Label39.Location = New System.Drawing.Point(7, 282)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(142, 17)
        Me.Label39.TabIndex = 143
        Me.Label39.Text = "Tahsil Edilemeyen Senetler"
        Me.B83.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B83.Appearance.Options.UseForeColor = True
        Me.B83.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B83.Location = New System.Drawing.Point(244, 253)
        Me.B83.LookAndFeel.SkinName = "Lilian"
        Me.B83.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B83.Name = "B83"
        Me.B83.Size = New System.Drawing.Size(28, 19)
        Me.B83.TabIndex = 138
        Me.B83.Text = "..."
        Me.H83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H83.Location = New System.Drawing.Point(280, 253)
        Me.H83.Name = "H83"
        Me.H83.Size = New System.Drawing.Size(721, 23)
        Me.H83.TabIndex = 140
        Me.TextBox83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox83.Location = New System.Drawing.Point(144, 253)
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Size = New System.Drawing.Size(100, 21)
        Me.TextBox83.TabIndex = 137
        Me.Label38.Location = New System.Drawing.Point(7, 255)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(142, 17)
        Me.Label38.TabIndex = 139
        Me.Label38.Text = "Tahsil Edilemeyen Çekler"
        Me.B82.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B82.Appearance.Options.UseForeColor = True
        Me.B82.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B82.Location = New System.Drawing.Point(244, 64)
        Me.B82.LookAndFeel.SkinName = "Lilian"
        Me.B82.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B82.Name = "B82"
        Me.B82.Size = New System.Drawing.Size(28, 19)
        Me.B82.TabIndex = 136
        Me.B82.Text = "..."
        Me.H82.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H82.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H82.Location = New System.Drawing.Point(280, 64)
        Me.H82.Name = "H82"
        Me.H82.Size = New System.Drawing.Size(721, 23)
        Me.H82.TabIndex = 135
        Me.TextBox82.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox82.Location = New System.Drawing.Point(144, 64)
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Size = New System.Drawing.Size(100, 21)
        Me.TextBox82.TabIndex = 133
        Me.Label36.Location = New System.Drawing.Point(7, 67)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(133, 19)
        Me.Label36.TabIndex = 134
        Me.Label36.Text = "Verilen Çekler"
        Me.B70.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B70.Appearance.Options.UseForeColor = True
        Me.B70.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B70.Location = New System.Drawing.Point(244, 199)
        Me.B70.LookAndFeel.SkinName = "Lilian"
        Me.B70.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B70.Name = "B70"
        Me.B70.Size = New System.Drawing.Size(28, 19)
        Me.B70.TabIndex = 130
        Me.B70.Text = "..."
        Me.H70.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H70.Location = New System.Drawing.Point(280, 199)
        Me.H70.Name = "H70"
        Me.H70.Size = New System.Drawing.Size(721, 23)
        Me.H70.TabIndex = 132
        Me.TextBox70.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox70.Location = New System.Drawing.Point(144, 199)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(100, 21)
        Me.TextBox70.TabIndex = 129
        Me.Label17.Location = New System.Drawing.Point(7, 203)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 19)
        Me.Label17.TabIndex = 131
        Me.Label17.Text = "Protesto  Masrafları"
        Me.B62.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B62.Appearance.Options.UseForeColor = True
        Me.B62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B62.Location = New System.Drawing.Point(244, 145)
        Me.B62.LookAndFeel.SkinName = "Lilian"
        Me.B62.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B62.Name = "B62"
        Me.B62.Size = New System.Drawing.Size(28, 19)
        Me.B62.TabIndex = 121
        Me.B62.Text = "..."
        Me.H62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H62.Location = New System.Drawing.Point(280, 145)
        Me.H62.Name = "H62"
        Me.H62.Size = New System.Drawing.Size(721, 23)
        Me.H62.TabIndex = 128
        Me.TextBox62.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox62.Location = New System.Drawing.Point(144, 145)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(100, 21)
        Me.TextBox62.TabIndex = 62
        Me.Label92.Location = New System.Drawing.Point(7, 147)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(133, 17)
        Me.Label92.TabIndex = 126
        Me.Label92.Text = "Karşılıksız Çekler"
        Me.B61.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B61.Appearance.Options.UseForeColor = True
        Me.B61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B61.Location = New System.Drawing.Point(244, 225)
        Me.B61.LookAndFeel.SkinName = "Lilian"
        Me.B61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B61.Name = "B61"
        Me.B61.Size = New System.Drawing.Size(28, 19)
        Me.B61.TabIndex = 120
        Me.B61.Text = "..."
        Me.H61.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H61.Location = New System.Drawing.Point(280, 226)
        Me.H61.Name = "H61"
        Me.H61.Size = New System.Drawing.Size(721, 23)
        Me.H61.TabIndex = 124
        Me.TextBox61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox61.Location = New System.Drawing.Point(144, 226)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(100, 21)
        Me.TextBox61.TabIndex = 61
        Me.Label90.Location = New System.Drawing.Point(7, 229)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(133, 19)
        Me.Label90.TabIndex = 122
        Me.Label90.Text = "Provizyon vs. masraf."
        Me.B60.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B60.Appearance.Options.UseForeColor = True
        Me.B60.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B60.Location = New System.Drawing.Point(244, 117)
        Me.B60.LookAndFeel.SkinName = "Lilian"
        Me.B60.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B60.Name = "B60"
        Me.B60.Size = New System.Drawing.Size(28, 19)
        Me.B60.TabIndex = 119
        Me.B60.Text = "..."
        Me.H60.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H60.Location = New System.Drawing.Point(280, 118)
        Me.H60.Name = "H60"
        Me.H60.Size = New System.Drawing.Size(721, 23)
        Me.H60.TabIndex = 120
        Me.TextBox60.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox60.Location = New System.Drawing.Point(144, 118)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(100, 21)
        Me.TextBox60.TabIndex = 60
        Me.Label88.Location = New System.Drawing.Point(7, 121)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(133, 19)
        Me.Label88.TabIndex = 118
        Me.Label88.Text = "Borç Senetleri"
        Me.B59.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B59.Appearance.Options.UseForeColor = True
        Me.B59.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B59.Location = New System.Drawing.Point(244, 172)
        Me.B59.LookAndFeel.SkinName = "Lilian"
        Me.B59.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B59.Name = "B59"
        Me.B59.Size = New System.Drawing.Size(28, 19)
        Me.B59.TabIndex = 118
        Me.B59.Text = "..."
        Me.H59.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H59.Location = New System.Drawing.Point(280, 173)
        Me.H59.Name = "H59"
        Me.H59.Size = New System.Drawing.Size(721, 23)
        Me.H59.TabIndex = 116
        Me.TextBox59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox59.Location = New System.Drawing.Point(144, 172)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(100, 21)
        Me.TextBox59.TabIndex = 59
        Me.Label86.Location = New System.Drawing.Point(7, 176)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(133, 19)
        Me.Label86.TabIndex = 114
        Me.Label86.Text = "Protesto Senetler"
        Me.B58.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B58.Appearance.Options.UseForeColor = True
        Me.B58.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B58.Location = New System.Drawing.Point(244, 91)
        Me.B58.LookAndFeel.SkinName = "Lilian"
        Me.B58.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B58.Name = "B58"
        Me.B58.Size = New System.Drawing.Size(28, 19)
        Me.B58.TabIndex = 117
        Me.B58.Text = "..."
        Me.H58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H58.Location = New System.Drawing.Point(280, 91)
        Me.H58.Name = "H58"
        Me.H58.Size = New System.Drawing.Size(721, 23)
        Me.H58.TabIndex = 112
        Me.TextBox58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox58.Location = New System.Drawing.Point(144, 91)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(100, 21)
        Me.TextBox58.TabIndex = 58
        Me.Label84.Location = New System.Drawing.Point(7, 96)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(133, 19)
        Me.Label84.TabIndex = 110
        Me.Label84.Text = "Eldeki Senetler"
        Me.B57.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B57.Appearance.Options.UseForeColor = True
        Me.B57.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B57.Location = New System.Drawing.Point(244, 37)
        Me.B57.LookAndFeel.SkinName = "Lilian"
        Me.B57.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B57.Name = "B57"
        Me.B57.Size = New System.Drawing.Size(28, 19)
        Me.B57.TabIndex = 116
        Me.B57.Text = "..."
        Me.H57.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H57.Location = New System.Drawing.Point(280, 37)
        Me.H57.Name = "H57"
        Me.H57.Size = New System.Drawing.Size(721, 23)
        Me.H57.TabIndex = 108
        Me.TextBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox57.Location = New System.Drawing.Point(144, 37)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(100, 21)
        Me.TextBox57.TabIndex = 57
        Me.Label82.Location = New System.Drawing.Point(7, 40)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(133, 19)
        Me.Label82.TabIndex = 106
        Me.Label82.Text = "Alınan Çekler"
        Me.TabPage7.BackColor = System.Drawing.Color.White
        Me.TabPage7.Controls.Add(Me.B81)
        Me.TabPage7.Controls.Add(Me.H81)
        Me.TabPage7.Controls.Add(Me.TextBox81)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.B80)
        Me.TabPage7.Controls.Add(Me.H80)
        Me.TabPage7.Controls.Add(Me.TextBox80)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.B69)
        Me.TabPage7.Controls.Add(Me.H69)
        Me.TabPage7.Controls.Add(Me.TextBox69)
        Me.TabPage7.Controls.Add(Me.Label106)
        Me.TabPage7.Controls.Add(Me.B68)
        Me.TabPage7.Controls.Add(Me.H68)
        Me.TabPage7.Controls.Add(Me.TextBox68)
        Me.TabPage7.Controls.Add(Me.Label104)
        Me.TabPage7.Controls.Add(Me.B67)
        Me.TabPage7.Controls.Add(Me.H67)
        Me.TabPage7.Controls.Add(Me.TextBox67)
        Me.TabPage7.Controls.Add(Me.Label102)
        Me.TabPage7.Controls.Add(Me.B66)
        Me.TabPage7.Controls.Add(Me.H66)
        Me.TabPage7.Controls.Add(Me.TextBox66)
        Me.TabPage7.Controls.Add(Me.Label100)
        Me.TabPage7.Controls.Add(Me.B65)
        Me.TabPage7.Controls.Add(Me.H65)
        Me.TabPage7.Controls.Add(Me.TextBox65)
        Me.TabPage7.Controls.Add(Me.Label98)
        Me.TabPage7.Controls.Add(Me.B64)
        Me.TabPage7.Controls.Add(Me.H64)
        Me.TabPage7.Controls.Add(Me.TextBox64)
        Me.TabPage7.Controls.Add(Me.Label96)
        Me.TabPage7.Controls.Add(Me.B63)
        Me.TabPage7.Controls.Add(Me.H63)
        Me.TabPage7.Controls.Add(Me.TextBox63)
        Me.TabPage7.Controls.Add(Me.Label94)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Bankalar"
        Me.B81.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B81.Appearance.Options.UseForeColor = True
        Me.B81.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B81.Location = New System.Drawing.Point(240, 89)
        Me.B81.LookAndFeel.SkinName = "Lilian"
        Me.B81.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B81.Name = "B81"
        Me.B81.Size = New System.Drawing.Size(28, 19)
        Me.B81.TabIndex = 162
        Me.B81.Text = "..."
        Me.H81.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H81.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H81.Location = New System.Drawing.Point(276, 89)
        Me.H81.Name = "H81"
        Me.H81.Size = New System.Drawing.Size(721, 23)
        Me.H81.TabIndex = 164
        Me.TextBox81.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
    End Sub

End Class
