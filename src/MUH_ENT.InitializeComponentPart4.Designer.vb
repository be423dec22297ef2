Partial Class MUH_ENT
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'TextBox81
        '
        Me.TextBox81.Location = New System.Drawing.Point(140, 89)
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Size = New System.Drawing.Size(100, 21)
        Me.TextBox81.TabIndex = 161
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(16, 89)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(120, 23)
        Me.Label37.TabIndex = 163
        Me.Label37.Text = "Hazır Değerler Hesabı"
        '
        'B80
        '
        Me.B80.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B80.Appearance.Options.UseForeColor = True
        Me.B80.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B80.Location = New System.Drawing.Point(240, 62)
        Me.B80.LookAndFeel.SkinName = "Lilian"
        Me.B80.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B80.Name = "B80"
        Me.B80.Size = New System.Drawing.Size(28, 19)
        Me.B80.TabIndex = 158
        Me.B80.Text = "..."
        '
        'H80
        '
        Me.H80.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H80.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H80.Location = New System.Drawing.Point(276, 62)
        Me.H80.Name = "H80"
        Me.H80.Size = New System.Drawing.Size(721, 23)
        Me.H80.TabIndex = 160
        '
        'TextBox80
        '
        Me.TextBox80.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox80.Location = New System.Drawing.Point(140, 62)
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Size = New System.Drawing.Size(100, 21)
        Me.TextBox80.TabIndex = 157
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(16, 62)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 23)
        Me.Label35.TabIndex = 159
        Me.Label35.Text = "Komisyon Hesabı"
        '
        'B69
        '
        Me.B69.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B69.Appearance.Options.UseForeColor = True
        Me.B69.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B69.Location = New System.Drawing.Point(240, 215)
        Me.B69.LookAndFeel.SkinName = "Lilian"
        Me.B69.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B69.Name = "B69"
        Me.B69.Size = New System.Drawing.Size(28, 19)
        Me.B69.TabIndex = 128
        Me.B69.Text = "..."
        '
        'H69
        '
        Me.H69.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H69.Location = New System.Drawing.Point(276, 215)
        Me.H69.Name = "H69"
        Me.H69.Size = New System.Drawing.Size(721, 23)
        Me.H69.TabIndex = 156
        '
        'TextBox69
        '
        Me.TextBox69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox69.Location = New System.Drawing.Point(140, 215)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(100, 21)
        Me.TextBox69.TabIndex = 69
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(16, 215)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(120, 23)
        Me.Label106.TabIndex = 154
        Me.Label106.Text = "Teminat Çekleri"
        '
        'B68
        '
        Me.B68.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B68.Appearance.Options.UseForeColor = True
        Me.B68.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B68.Location = New System.Drawing.Point(240, 242)
        Me.B68.LookAndFeel.SkinName = "Lilian"
        Me.B68.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B68.Name = "B68"
        Me.B68.Size = New System.Drawing.Size(28, 19)
        Me.B68.TabIndex = 127
        Me.B68.Text = "..."
        '
        'H68
        '
        Me.H68.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H68.Location = New System.Drawing.Point(276, 242)
        Me.H68.Name = "H68"
        Me.H68.Size = New System.Drawing.Size(721, 23)
        Me.H68.TabIndex = 152
        '
        'TextBox68
        '
        Me.TextBox68.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox68.Location = New System.Drawing.Point(140, 242)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(100, 21)
        Me.TextBox68.TabIndex = 68
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(16, 242)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(120, 23)
        Me.Label104.TabIndex = 150
        Me.Label104.Text = "Teminat Senetleri"
        '
        'B67
        '
        Me.B67.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B67.Appearance.Options.UseForeColor = True
        Me.B67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B67.Location = New System.Drawing.Point(240, 188)
        Me.B67.LookAndFeel.SkinName = "Lilian"
        Me.B67.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B67.Name = "B67"
        Me.B67.Size = New System.Drawing.Size(28, 19)
        Me.B67.TabIndex = 126
        Me.B67.Text = "..."
        '
        'H67
        '
        Me.H67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H67.Location = New System.Drawing.Point(276, 188)
        Me.H67.Name = "H67"
        Me.H67.Size = New System.Drawing.Size(721, 23)
        Me.H67.TabIndex = 148
        '
        'TextBox67
        '
        Me.TextBox67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox67.Location = New System.Drawing.Point(140, 188)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(100, 21)
        Me.TextBox67.TabIndex = 67
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(16, 188)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(120, 23)
        Me.Label102.TabIndex = 146
        Me.Label102.Text = "Kesilen Çekler"
        '
        'B66
        '
        Me.B66.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B66.Appearance.Options.UseForeColor = True
        Me.B66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B66.Location = New System.Drawing.Point(240, 164)
        Me.B66.LookAndFeel.SkinName = "Lilian"
        Me.B66.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B66.Name = "B66"
        Me.B66.Size = New System.Drawing.Size(28, 19)
        Me.B66.TabIndex = 125
        Me.B66.Text = "..."
        '
        'H66
        '
        Me.H66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H66.Location = New System.Drawing.Point(276, 164)
        Me.H66.Name = "H66"
        Me.H66.Size = New System.Drawing.Size(721, 23)
        Me.H66.TabIndex = 144
        '
        'TextBox66
        '
        Me.TextBox66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox66.Location = New System.Drawing.Point(140, 164)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(100, 21)
        Me.TextBox66.TabIndex = 66
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(16, 164)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(120, 23)
        Me.Label100.TabIndex = 142
        Me.Label100.Text = "Tahsil Senetleri"
        '
        'B65
        '
        Me.B65.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B65.Appearance.Options.UseForeColor = True
        Me.B65.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B65.Location = New System.Drawing.Point(240, 140)
        Me.B65.LookAndFeel.SkinName = "Lilian"
        Me.B65.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B65.Name = "B65"
        Me.B65.Size = New System.Drawing.Size(28, 19)
        Me.B65.TabIndex = 124
        Me.B65.Text = "..."
        '
        'H65
        '
        Me.H65.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H65.Location = New System.Drawing.Point(276, 140)
        Me.H65.Name = "H65"
        Me.H65.Size = New System.Drawing.Size(721, 23)
        Me.H65.TabIndex = 140
        '
        'TextBox65
        '
        Me.TextBox65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox65.Location = New System.Drawing.Point(140, 140)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(100, 21)
        Me.TextBox65.TabIndex = 65
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(16, 140)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(120, 23)
        Me.Label98.TabIndex = 138
        Me.Label98.Text = "Tahsil Çekleri"
        '
        'B64
        '
        Me.B64.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B64.Appearance.Options.UseForeColor = True
        Me.B64.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B64.Location = New System.Drawing.Point(240, 116)
        Me.B64.LookAndFeel.SkinName = "Lilian"
        Me.B64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B64.Name = "B64"
        Me.B64.Size = New System.Drawing.Size(28, 19)
        Me.B64.TabIndex = 123
        Me.B64.Text = "..."
        '
        'H64
        '
        Me.H64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H64.Location = New System.Drawing.Point(276, 115)
        Me.H64.Name = "H64"
        Me.H64.Size = New System.Drawing.Size(721, 23)
        Me.H64.TabIndex = 136
        '
        'TextBox64
        '
        Me.TextBox64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox64.Location = New System.Drawing.Point(140, 116)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(100, 21)
        Me.TextBox64.TabIndex = 64
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(16, 116)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(120, 23)
        Me.Label96.TabIndex = 134
        Me.Label96.Text = "Banka Kredisi Hesabı"
        '
        'B63
        '
        Me.B63.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B63.Appearance.Options.UseForeColor = True
        Me.B63.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B63.Location = New System.Drawing.Point(240, 36)
        Me.B63.LookAndFeel.SkinName = "Lilian"
        Me.B63.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B63.Name = "B63"
        Me.B63.Size = New System.Drawing.Size(28, 19)
        Me.B63.TabIndex = 122
        Me.B63.Text = "..."
        '
        'H63
        '
        Me.H63.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H63.Location = New System.Drawing.Point(276, 36)
        Me.H63.Name = "H63"
        Me.H63.Size = New System.Drawing.Size(721, 23)
        Me.H63.TabIndex = 132
        '
        'TextBox63
        '
        Me.TextBox63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox63.Location = New System.Drawing.Point(140, 36)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(100, 21)
        Me.TextBox63.TabIndex = 63
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(16, 36)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(120, 23)
        Me.Label94.TabIndex = 130
        Me.Label94.Text = "Banka Hesabı"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.White
        Me.TabPage8.Controls.Add(Me.B74)
        Me.TabPage8.Controls.Add(Me.H74)
        Me.TabPage8.Controls.Add(Me.TextBox74)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.TextBox73)
        Me.TabPage8.Controls.Add(Me.B73)
        Me.TabPage8.Controls.Add(Me.H73)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.B72)
        Me.TabPage8.Controls.Add(Me.H72)
        Me.TabPage8.Controls.Add(Me.TextBox71)
        Me.TabPage8.Controls.Add(Me.B71)
        Me.TabPage8.Controls.Add(Me.H71)
        Me.TabPage8.Controls.Add(Me.TextBox72)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.MUH_L1)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Cari"
        '
        'B74
        '
        Me.B74.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B74.Appearance.Options.UseForeColor = True
        Me.B74.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B74.Location = New System.Drawing.Point(255, 117)
        Me.B74.LookAndFeel.SkinName = "Lilian"
        Me.B74.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B74.Name = "B74"
        Me.B74.Size = New System.Drawing.Size(28, 19)
        Me.B74.TabIndex = 149
        Me.B74.Text = "..."
        '
        'H74
        '
        Me.H74.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H74.Location = New System.Drawing.Point(285, 115)
        Me.H74.Name = "H74"
        Me.H74.Size = New System.Drawing.Size(705, 23)
        Me.H74.TabIndex = 150
        '
        'TextBox74
        '
        Me.TextBox74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox74.Location = New System.Drawing.Point(154, 115)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(100, 21)
        Me.TextBox74.TabIndex = 148
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(11, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(137, 27)
        Me.Label23.TabIndex = 147
        Me.Label23.Text = "U.V.Borçlar Hs "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox73
        '
        Me.TextBox73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox73.Location = New System.Drawing.Point(154, 63)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(100, 21)
        Me.TextBox73.TabIndex = 144
        '
        'B73
        '
        Me.B73.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B73.Appearance.Options.UseForeColor = True
        Me.B73.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B73.Location = New System.Drawing.Point(255, 65)
        Me.B73.LookAndFeel.SkinName = "Lilian"
        Me.B73.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B73.Name = "B73"
        Me.B73.Size = New System.Drawing.Size(28, 19)
        Me.B73.TabIndex = 145
        Me.B73.Text = "..."
        '
        'H73
        '
        Me.H73.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H73.Location = New System.Drawing.Point(285, 63)
        Me.H73.Name = "H73"
        Me.H73.Size = New System.Drawing.Size(705, 23)
        Me.H73.TabIndex = 146
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(11, 107)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(140, 27)
        Me.Label19.TabIndex = 143
        Me.Label19.Text = "U.V.Alacak Hs"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B72
        '
        Me.B72.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B72.Appearance.Options.UseForeColor = True
        Me.B72.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B72.Location = New System.Drawing.Point(255, 91)
        Me.B72.LookAndFeel.SkinName = "Lilian"
        Me.B72.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B72.Name = "B72"
        Me.B72.Size = New System.Drawing.Size(28, 19)
        Me.B72.TabIndex = 140
        Me.B72.Text = "..."
        '
        'H72
        '
        Me.H72.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H72.Location = New System.Drawing.Point(285, 89)
        Me.H72.Name = "H72"
        Me.H72.Size = New System.Drawing.Size(705, 23)
        Me.H72.TabIndex = 142
        '
        'TextBox71
        '
        Me.TextBox71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox71.Location = New System.Drawing.Point(154, 38)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(100, 21)
        Me.TextBox71.TabIndex = 138
        '
        'B71
        '
        Me.B71.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B71.Appearance.Options.UseForeColor = True
        Me.B71.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B71.Location = New System.Drawing.Point(255, 40)
        Me.B71.LookAndFeel.SkinName = "Lilian"
        Me.B71.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B71.Name = "B71"
        Me.B71.Size = New System.Drawing.Size(28, 19)
        Me.B71.TabIndex = 139
        Me.B71.Text = "..."
        '
        'H71
        '
        Me.H71.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H71.Location = New System.Drawing.Point(285, 38)
        Me.H71.Name = "H71"
        Me.H71.Size = New System.Drawing.Size(705, 23)
        Me.H71.TabIndex = 141
        '
        'TextBox72
        '
        Me.TextBox72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox72.Location = New System.Drawing.Point(154, 89)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(100, 21)
        Me.TextBox72.TabIndex = 137
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(11, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(137, 27)
        Me.Label16.TabIndex = 113
        Me.Label16.Text = "K.V.Borçlar Hs (120)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MUH_L1
        '
        Me.MUH_L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MUH_L1.ForeColor = System.Drawing.Color.DimGray
        Me.MUH_L1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MUH_L1.Location = New System.Drawing.Point(11, 83)
        Me.MUH_L1.Name = "MUH_L1"
        Me.MUH_L1.Size = New System.Drawing.Size(137, 27)
        Me.MUH_L1.TabIndex = 111
        Me.MUH_L1.Text = "K.V.Alacak Hs (320)"
        Me.MUH_L1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TextBox75)
        Me.TabPage9.Controls.Add(Me.B77)
        Me.TabPage9.Controls.Add(Me.H77)
        Me.TabPage9.Controls.Add(Me.Label21)
        Me.TabPage9.Controls.Add(Me.B76)
        Me.TabPage9.Controls.Add(Me.H76)
        Me.TabPage9.Controls.Add(Me.TextBox76)
        Me.TabPage9.Controls.Add(Me.B75)
        Me.TabPage9.Controls.Add(Me.H75)
        Me.TabPage9.Controls.Add(Me.TextBox77)
        Me.TabPage9.Controls.Add(Me.Label29)
        Me.TabPage9.Controls.Add(Me.Label34)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Müstahsil Makbuzu"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TextBox75
        '
        Me.TextBox75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox75.Location = New System.Drawing.Point(95, 31)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(100, 21)
        Me.TextBox75.TabIndex = 156
        '
        'B77
        '
        Me.B77.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B77.Appearance.Options.UseForeColor = True
        Me.B77.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B77.Location = New System.Drawing.Point(196, 85)
        Me.B77.LookAndFeel.SkinName = "Lilian"
        Me.B77.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B77.Name = "B77"
        Me.B77.Size = New System.Drawing.Size(28, 19)
        Me.B77.TabIndex = 157
        Me.B77.Text = "..."
        '
        'H77
        '
        Me.H77.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H77.Location = New System.Drawing.Point(226, 83)
        Me.H77.Name = "H77"
        Me.H77.Size = New System.Drawing.Size(705, 23)
        Me.H77.TabIndex = 158
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(20, 82)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 27)
        Me.Label21.TabIndex = 155
        Me.Label21.Text = "Bağ - Kur"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B76
        '
        Me.B76.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B76.Appearance.Options.UseForeColor = True
        Me.B76.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B76.Location = New System.Drawing.Point(196, 60)
        Me.B76.LookAndFeel.SkinName = "Lilian"
        Me.B76.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B76.Name = "B76"
        Me.B76.Size = New System.Drawing.Size(28, 19)
        Me.B76.TabIndex = 152
        Me.B76.Text = "..."
        '
        'H76
        '
        Me.H76.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H76.Location = New System.Drawing.Point(226, 57)
        Me.H76.Name = "H76"
        Me.H76.Size = New System.Drawing.Size(705, 23)
        Me.H76.TabIndex = 154
        '
        'TextBox76
        '
        Me.TextBox76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox76.Location = New System.Drawing.Point(95, 58)
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Size = New System.Drawing.Size(100, 21)
        Me.TextBox76.TabIndex = 150
        '
        'B75
        '
        Me.B75.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B75.Appearance.Options.UseForeColor = True
        Me.B75.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B75.Location = New System.Drawing.Point(196, 33)
        Me.B75.LookAndFeel.SkinName = "Lilian"
        Me.B75.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B75.Name = "B75"
        Me.B75.Size = New System.Drawing.Size(28, 19)
        Me.B75.TabIndex = 151
        Me.B75.Text = "..."
        '
        'H75
        '
        Me.H75.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H75.Location = New System.Drawing.Point(226, 31)
        Me.H75.Name = "H75"
        Me.H75.Size = New System.Drawing.Size(705, 23)
        Me.H75.TabIndex = 153
        '
        'TextBox77
        '
        Me.TextBox77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox77.Location = New System.Drawing.Point(95, 85)
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Size = New System.Drawing.Size(100, 21)
        Me.TextBox77.TabIndex = 149
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label29.Location = New System.Drawing.Point(20, 58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 27)
        Me.Label29.TabIndex = 148
        Me.Label29.Text = "Fon"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label34.Location = New System.Drawing.Point(20, 31)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(75, 27)
        Me.Label34.TabIndex = 147
        Me.Label34.Text = "Stopaj"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.SimpleButton6)
        Me.TabPage10.Controls.Add(Me.Label47)
        Me.TabPage10.Controls.Add(Me.TextBox88)
        Me.TabPage10.Controls.Add(Me.SimpleButton7)
        Me.TabPage10.Controls.Add(Me.Label48)
        Me.TabPage10.Controls.Add(Me.TextBox89)
        Me.TabPage10.Controls.Add(Me.Label51)
        Me.TabPage10.Controls.Add(Me.Label52)
        Me.TabPage10.Controls.Add(Me.Label53)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Serbest Meslek Makbuzu"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton6.Location = New System.Drawing.Point(278, 74)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton6.TabIndex = 88
        Me.SimpleButton6.Text = "..."
        '
        'Label47
        '
        Me.Label47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label47.Location = New System.Drawing.Point(310, 74)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(695, 23)
        Me.Label47.TabIndex = 84
        '
        'TextBox88
        '
        Me.TextBox88.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox88.Location = New System.Drawing.Point(176, 75)
        Me.TextBox88.MaxLength = 30
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Size = New System.Drawing.Size(100, 21)
        Me.TextBox88.TabIndex = 76
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton7.Location = New System.Drawing.Point(278, 46)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton7.TabIndex = 87
        Me.SimpleButton7.Text = "..."
        '
        'Label48
        '
        Me.Label48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label48.Location = New System.Drawing.Point(310, 48)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(695, 23)
        Me.Label48.TabIndex = 83
        '
        'TextBox89
        '
        Me.TextBox89.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox89.Location = New System.Drawing.Point(176, 48)
        Me.TextBox89.MaxLength = 30
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Size = New System.Drawing.Size(100, 21)
        Me.TextBox89.TabIndex = 75
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(3, 74)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(169, 23)
        Me.Label51.TabIndex = 79
        Me.Label51.Text = "Ödenecek Vergi Ve Fonlar Hesabı"
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(3, 46)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(169, 23)
        Me.Label52.TabIndex = 77
        Me.Label52.Text = "Genel Yönetim Gider Hesabı"
        '
        'Label53
        '
        Me.Label53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label53.Location = New System.Drawing.Point(8, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(997, 16)
        Me.Label53.TabIndex = 74
        Me.Label53.Text = "Alınan"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.SimpleButton26)
        Me.TabPage11.Controls.Add(Me.Label116)
        Me.TabPage11.Controls.Add(Me.TextBox108)
        Me.TabPage11.Controls.Add(Me.Label117)
        Me.TabPage11.Controls.Add(Me.SimpleButton18)
        Me.TabPage11.Controls.Add(Me.Label91)
        Me.TabPage11.Controls.Add(Me.TextBox100)
        Me.TabPage11.Controls.Add(Me.Label93)
        Me.TabPage11.Controls.Add(Me.SimpleButton19)
        Me.TabPage11.Controls.Add(Me.Label95)
        Me.TabPage11.Controls.Add(Me.TextBox101)
        Me.TabPage11.Controls.Add(Me.Label97)
        Me.TabPage11.Controls.Add(Me.SimpleButton16)
        Me.TabPage11.Controls.Add(Me.Label83)
        Me.TabPage11.Controls.Add(Me.TextBox98)
        Me.TabPage11.Controls.Add(Me.SimpleButton17)
        Me.TabPage11.Controls.Add(Me.Label85)
        Me.TabPage11.Controls.Add(Me.TextBox99)
        Me.TabPage11.Controls.Add(Me.Label87)
        Me.TabPage11.Controls.Add(Me.Label89)
        Me.TabPage11.Controls.Add(Me.SimpleButton14)
        Me.TabPage11.Controls.Add(Me.Label75)
        Me.TabPage11.Controls.Add(Me.TextBox96)
        Me.TabPage11.Controls.Add(Me.SimpleButton15)
        Me.TabPage11.Controls.Add(Me.Label77)
        Me.TabPage11.Controls.Add(Me.TextBox97)
        Me.TabPage11.Controls.Add(Me.Label79)
        Me.TabPage11.Controls.Add(Me.Label81)
        Me.TabPage11.Controls.Add(Me.SimpleButton12)
        Me.TabPage11.Controls.Add(Me.Label67)
        Me.TabPage11.Controls.Add(Me.TextBox94)
        Me.TabPage11.Controls.Add(Me.SimpleButton13)
        Me.TabPage11.Controls.Add(Me.Label69)
        Me.TabPage11.Controls.Add(Me.TextBox95)
        Me.TabPage11.Controls.Add(Me.Label71)
        Me.TabPage11.Controls.Add(Me.Label73)
        Me.TabPage11.Controls.Add(Me.SimpleButton10)
        Me.TabPage11.Controls.Add(Me.Label59)
        Me.TabPage11.Controls.Add(Me.TextBox92)
        Me.TabPage11.Controls.Add(Me.SimpleButton11)
        Me.TabPage11.Controls.Add(Me.Label61)
        Me.TabPage11.Controls.Add(Me.TextBox93)
        Me.TabPage11.Controls.Add(Me.Label63)
        Me.TabPage11.Controls.Add(Me.Label65)
        Me.TabPage11.Controls.Add(Me.SimpleButton8)
        Me.TabPage11.Controls.Add(Me.Label54)
        Me.TabPage11.Controls.Add(Me.TextBox90)
        Me.TabPage11.Controls.Add(Me.SimpleButton9)
        Me.TabPage11.Controls.Add(Me.Label55)
        Me.TabPage11.Controls.Add(Me.TextBox91)
        Me.TabPage11.Controls.Add(Me.Label56)
        Me.TabPage11.Controls.Add(Me.Label57)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Bordro"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'SimpleButton18
        '
        Me.SimpleButton18.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton18.Appearance.Options.UseForeColor = True
        Me.SimpleButton18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton18.Location = New System.Drawing.Point(283, 97)
        Me.SimpleButton18.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton18.Name = "SimpleButton18"
        Me.SimpleButton18.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton18.TabIndex = 133
        Me.SimpleButton18.Text = "..."
        '
        'Label91
        '
        Me.Label91.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label91.Location = New System.Drawing.Point(315, 99)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(695, 23)
        Me.Label91.TabIndex = 134
        '
        'TextBox100
        '
        Me.TextBox100.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox100.Location = New System.Drawing.Point(181, 99)
        Me.TextBox100.MaxLength = 30
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Size = New System.Drawing.Size(100, 21)
        Me.TextBox100.TabIndex = 130
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(8, 97)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(173, 23)
        Me.Label93.TabIndex = 136
        Me.Label93.Text = "İşsizlik Sigortası İşveren Payı (Borç)"
        '
        'SimpleButton19
        '
        Me.SimpleButton19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton19.Appearance.Options.UseForeColor = True
        Me.SimpleButton19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton19.Location = New System.Drawing.Point(283, 72)
        Me.SimpleButton19.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton19.Name = "SimpleButton19"
        Me.SimpleButton19.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton19.TabIndex = 131
        Me.SimpleButton19.Text = "..."
        '
        'Label95
        '
        Me.Label95.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label95.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label95.Location = New System.Drawing.Point(315, 72)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(695, 23)
        Me.Label95.TabIndex = 132
        '
        'TextBox101
        '
        Me.TextBox101.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox101.Location = New System.Drawing.Point(181, 73)
        Me.TextBox101.MaxLength = 30
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Size = New System.Drawing.Size(100, 21)
        Me.TextBox101.TabIndex = 129
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(6, 72)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(173, 23)
        Me.Label97.TabIndex = 135
        Me.Label97.Text = "Sigorta Kesintisi İşveren Payı (Borç)"
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton16.Appearance.Options.UseForeColor = True
        Me.SimpleButton16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton16.Location = New System.Drawing.Point(283, 338)
        Me.SimpleButton16.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton16.Name = "SimpleButton16"
        Me.SimpleButton16.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton16.TabIndex = 128
        Me.SimpleButton16.Text = "..."
        '
        'Label83
        '
        Me.Label83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label83.Location = New System.Drawing.Point(315, 338)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(695, 23)
        Me.Label83.TabIndex = 126
        '
        'TextBox98
        '
        Me.TextBox98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox98.Location = New System.Drawing.Point(181, 339)
        Me.TextBox98.MaxLength = 30
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Size = New System.Drawing.Size(100, 21)
        Me.TextBox98.TabIndex = 9
        '
        'SimpleButton17
        '
        Me.SimpleButton17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton17.Appearance.Options.UseForeColor = True
        Me.SimpleButton17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton17.Location = New System.Drawing.Point(283, 310)
        Me.SimpleButton17.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton17.Name = "SimpleButton17"
        Me.SimpleButton17.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton17.TabIndex = 127
        Me.SimpleButton17.Text = "..."
        '
        'Label85
        '
        Me.Label85.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label85.Location = New System.Drawing.Point(315, 312)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(695, 23)
        Me.Label85.TabIndex = 125
        '
        'TextBox99
        '
        Me.TextBox99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox99.Location = New System.Drawing.Point(181, 312)
        Me.TextBox99.MaxLength = 30
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Size = New System.Drawing.Size(100, 21)
        Me.TextBox99.TabIndex = 8
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(8, 338)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(169, 23)
        Me.Label87.TabIndex = 124
        Me.Label87.Text = "Net Ücretler"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(8, 310)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(169, 23)
        Me.Label89.TabIndex = 123
        Me.Label89.Text = "SGK İşveren İndirimi"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton14.Appearance.Options.UseForeColor = True
        Me.SimpleButton14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton14.Location = New System.Drawing.Point(283, 44)
        Me.SimpleButton14.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton14.Name = "SimpleButton14"
        Me.SimpleButton14.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton14.TabIndex = 120
        Me.SimpleButton14.Text = "..."
        '
        'Label75
        '
        Me.Label75.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label75.Location = New System.Drawing.Point(315, 44)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(695, 23)
        Me.Label75.TabIndex = 118
        '
        'TextBox96
        '
        Me.TextBox96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox96.Location = New System.Drawing.Point(181, 45)
        Me.TextBox96.MaxLength = 30
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Size = New System.Drawing.Size(100, 21)
        Me.TextBox96.TabIndex = 7
        '
        'SimpleButton15
        '
        Me.SimpleButton15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton15.Appearance.Options.UseForeColor = True
        Me.SimpleButton15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton15.Location = New System.Drawing.Point(283, 287)
        Me.SimpleButton15.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton15.Name = "SimpleButton15"
        Me.SimpleButton15.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton15.TabIndex = 19
        Me.SimpleButton15.Text = "..."
        '
        'Label77
        '
        Me.Label77.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label77.Location = New System.Drawing.Point(315, 289)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(695, 23)
        Me.Label77.TabIndex = 117
        '
        'TextBox97
        '
        Me.TextBox97.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox97.Location = New System.Drawing.Point(181, 289)
        Me.TextBox97.MaxLength = 30
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Size = New System.Drawing.Size(100, 21)
        Me.TextBox97.TabIndex = 6
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(8, 44)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(169, 27)
        Me.Label79.TabIndex = 116
        Me.Label79.Text = "AGİ"
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(8, 287)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(169, 23)
        Me.Label81.TabIndex = 115
        Me.Label81.Text = "Gelir Vergisi"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton12.Appearance.Options.UseForeColor = True
        Me.SimpleButton12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton12.Location = New System.Drawing.Point(283, 260)
        Me.SimpleButton12.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton12.TabIndex = 16
        Me.SimpleButton12.Text = "..."
        '
        'Label67
        '
        Me.Label67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label67.Location = New System.Drawing.Point(315, 260)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(695, 23)
        Me.Label67.TabIndex = 17
        '
        'TextBox94
        '
        Me.TextBox94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox94.Location = New System.Drawing.Point(181, 261)
        Me.TextBox94.MaxLength = 30
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Size = New System.Drawing.Size(100, 21)
        Me.TextBox94.TabIndex = 5
        '
        'SimpleButton13
        '
        Me.SimpleButton13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton13.Appearance.Options.UseForeColor = True
        Me.SimpleButton13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton13.Location = New System.Drawing.Point(283, 232)
        Me.SimpleButton13.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton13.Name = "SimpleButton13"
    End Sub
End Class
