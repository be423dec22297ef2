Partial Class MUH_ENT
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        'NOT: aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.
        'Windows Form Tasarımcısı kullanılarak değiştirilebilir.
        'Kod düzenleyiciyi kullanarak değiştirmeyin.
        Me.B10.Text = "..."
        Me.B10.Visible = False
        Me.H10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H10.Location = New System.Drawing.Point(276, 88)
        Me.H10.Name = "H10"
        Me.H10.Size = New System.Drawing.Size(718, 23)
        Me.H10.TabIndex = 40
        Me.H10.Visible = False
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(140, 88)
        Me.TextBox10.MaxLength = 30
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 21)
        Me.TextBox10.TabIndex = 10
        Me.TextBox10.Visible = False
        Me.Label22.Location = New System.Drawing.Point(16, 88)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 23)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "GV. Hesabı (Hizmet)"
        Me.Label22.Visible = False
        Me.B9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B9.Appearance.Options.UseForeColor = True
        Me.B9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B9.Location = New System.Drawing.Point(240, 56)
        Me.B9.LookAndFeel.SkinName = "Lilian"
        Me.B9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B9.Name = "B9"
        Me.B9.Size = New System.Drawing.Size(28, 19)
        Me.B9.TabIndex = 78
        Me.B9.Text = "..."
        Me.H9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H9.Location = New System.Drawing.Point(276, 56)
        Me.H9.Name = "H9"
        Me.H9.Size = New System.Drawing.Size(718, 23)
        Me.H9.TabIndex = 36
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(140, 56)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 21)
        Me.TextBox9.TabIndex = 9
        Me.Label20.Location = New System.Drawing.Point(16, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(120, 23)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "Kasa Hesabı"
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.B79)
        Me.TabPage3.Controls.Add(Me.H79)
        Me.TabPage3.Controls.Add(Me.TextBox79)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.B78)
        Me.TabPage3.Controls.Add(Me.H78)
        Me.TabPage3.Controls.Add(Me.TextBox78)
        Me.TabPage3.Controls.Add(Me.TextBox42)
        Me.TabPage3.Controls.Add(Me.B43)
        Me.TabPage3.Controls.Add(Me.H43)
        Me.TabPage3.Controls.Add(Me.TextBox43)
        Me.TabPage3.Controls.Add(Me.B44)
        Me.TabPage3.Controls.Add(Me.H44)
        Me.TabPage3.Controls.Add(Me.TextBox44)
        Me.TabPage3.Controls.Add(Me.TextBox39)
        Me.TabPage3.Controls.Add(Me.B40)
        Me.TabPage3.Controls.Add(Me.H40)
        Me.TabPage3.Controls.Add(Me.TextBox40)
        Me.TabPage3.Controls.Add(Me.B41)
        Me.TabPage3.Controls.Add(Me.H41)
        Me.TabPage3.Controls.Add(Me.TextBox41)
        Me.TabPage3.Controls.Add(Me.TextBox36)
        Me.TabPage3.Controls.Add(Me.B37)
        Me.TabPage3.Controls.Add(Me.H37)
        Me.TabPage3.Controls.Add(Me.TextBox37)
        Me.TabPage3.Controls.Add(Me.B38)
        Me.TabPage3.Controls.Add(Me.H38)
        Me.TabPage3.Controls.Add(Me.TextBox38)
        Me.TabPage3.Controls.Add(Me.TextBox33)
        Me.TabPage3.Controls.Add(Me.B34)
        Me.TabPage3.Controls.Add(Me.H34)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.B35)
        Me.TabPage3.Controls.Add(Me.H35)
        Me.TabPage3.Controls.Add(Me.TextBox35)
        Me.TabPage3.Controls.Add(Me.TextBox30)
        Me.TabPage3.Controls.Add(Me.B31)
        Me.TabPage3.Controls.Add(Me.H31)
        Me.TabPage3.Controls.Add(Me.TextBox31)
        Me.TabPage3.Controls.Add(Me.B32)
        Me.TabPage3.Controls.Add(Me.H32)
        Me.TabPage3.Controls.Add(Me.TextBox32)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.B28)
        Me.TabPage3.Controls.Add(Me.H28)
        Me.TabPage3.Controls.Add(Me.TextBox28)
        Me.TabPage3.Controls.Add(Me.B29)
        Me.TabPage3.Controls.Add(Me.H29)
        Me.TabPage3.Controls.Add(Me.TextBox29)
        Me.TabPage3.Controls.Add(Me.TextBox24)
        Me.TabPage3.Controls.Add(Me.B25)
        Me.TabPage3.Controls.Add(Me.H25)
        Me.TabPage3.Controls.Add(Me.TextBox25)
        Me.TabPage3.Controls.Add(Me.B26)
        Me.TabPage3.Controls.Add(Me.H26)
        Me.TabPage3.Controls.Add(Me.TextBox26)
        Me.TabPage3.Controls.Add(Me.TextBox21)
        Me.TabPage3.Controls.Add(Me.B22)
        Me.TabPage3.Controls.Add(Me.H22)
        Me.TabPage3.Controls.Add(Me.TextBox22)
        Me.TabPage3.Controls.Add(Me.B23)
        Me.TabPage3.Controls.Add(Me.H23)
        Me.TabPage3.Controls.Add(Me.TextBox23)
        Me.TabPage3.Controls.Add(Me.TextBox18)
        Me.TabPage3.Controls.Add(Me.B19)
        Me.TabPage3.Controls.Add(Me.H19)
        Me.TabPage3.Controls.Add(Me.TextBox19)
        Me.TabPage3.Controls.Add(Me.B20)
        Me.TabPage3.Controls.Add(Me.H20)
        Me.TabPage3.Controls.Add(Me.TextBox20)
        Me.TabPage3.Controls.Add(Me.TextBox17)
        Me.TabPage3.Controls.Add(Me.B17)
        Me.TabPage3.Controls.Add(Me.H17)
        Me.TabPage3.Controls.Add(Me.TextBox16)
        Me.TabPage3.Controls.Add(Me.B16)
        Me.TabPage3.Controls.Add(Me.H16)
        Me.TabPage3.Controls.Add(Me.TextBox15)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Fatura Kdv"
        Me.Label27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 353)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(170, 16)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = "Alış Yuvarlama Farkı"
        Me.Label27.Visible = False
        Me.B79.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B79.Appearance.Options.UseForeColor = True
        Me.B79.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B79.Location = New System.Drawing.Point(302, 354)
        Me.B79.LookAndFeel.SkinName = "Lilian"
        Me.B79.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B79.Name = "B79"
        Me.B79.Size = New System.Drawing.Size(26, 19)
        Me.B79.TabIndex = 115
        Me.B79.Text = "..."
        Me.B79.Visible = False
        Me.H79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H79.Location = New System.Drawing.Point(332, 352)
        Me.H79.Name = "H79"
        Me.H79.Size = New System.Drawing.Size(464, 23)
        Me.H79.TabIndex = 114
        Me.H79.Visible = False
        Me.TextBox79.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox79.Location = New System.Drawing.Point(184, 353)
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Size = New System.Drawing.Size(112, 21)
        Me.TextBox79.TabIndex = 113
        Me.TextBox79.Visible = False
        Me.Label25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 167)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(170, 16)
        Me.Label25.TabIndex = 112
        Me.Label25.Text = "Satış Yuvarlama Farkı"
        Me.Label25.Visible = False
        Me.B78.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B78.Appearance.Options.UseForeColor = True
        Me.B78.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B78.Location = New System.Drawing.Point(302, 169)
        Me.B78.LookAndFeel.SkinName = "Lilian"
        Me.B78.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B78.Name = "B78"
        Me.B78.Size = New System.Drawing.Size(26, 19)
        Me.B78.TabIndex = 111
        Me.B78.Text = "..."
        Me.B78.Visible = False
        Me.H78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H78.Location = New System.Drawing.Point(332, 166)
        Me.H78.Name = "H78"
        Me.H78.Size = New System.Drawing.Size(464, 23)
        Me.H78.TabIndex = 110
        Me.H78.Visible = False
        Me.TextBox78.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox78.Location = New System.Drawing.Point(184, 167)
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Size = New System.Drawing.Size(112, 21)
        Me.TextBox78.TabIndex = 109
        Me.TextBox78.Visible = False
        Me.TextBox42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox42.Location = New System.Drawing.Point(8, 328)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(60, 21)
        Me.TextBox42.TabIndex = 42
        Me.B43.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B43.Appearance.Options.UseForeColor = True
        Me.B43.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B43.Location = New System.Drawing.Point(412, 328)
        Me.B43.LookAndFeel.SkinName = "Lilian"
        Me.B43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B43.Name = "B43"
        Me.B43.Size = New System.Drawing.Size(26, 19)
        Me.B43.TabIndex = 103
        Me.B43.Text = "..."
        Me.H43.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H43.Location = New System.Drawing.Point(440, 328)
        Me.H43.Name = "H43"
        Me.H43.Size = New System.Drawing.Size(577, 23)
        Me.H43.TabIndex = 108
        Me.TextBox43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox43.Location = New System.Drawing.Point(332, 328)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(74, 21)
        Me.TextBox43.TabIndex = 44
        Me.B44.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B44.Appearance.Options.UseForeColor = True
        Me.B44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B44.Location = New System.Drawing.Point(156, 328)
        Me.B44.LookAndFeel.SkinName = "Lilian"
        Me.B44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B44.Name = "B44"
        Me.B44.Size = New System.Drawing.Size(26, 19)
        Me.B44.TabIndex = 102
        Me.B44.Text = "..."
        Me.H44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H44.Location = New System.Drawing.Point(184, 328)
        Me.H44.Name = "H44"
        Me.H44.Size = New System.Drawing.Size(144, 23)
        Me.H44.TabIndex = 105
        Me.TextBox44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox44.Location = New System.Drawing.Point(79, 328)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(74, 21)
        Me.TextBox44.TabIndex = 43
        Me.TextBox39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox39.Location = New System.Drawing.Point(8, 300)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(60, 21)
        Me.TextBox39.TabIndex = 39
        Me.B40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B40.Appearance.Options.UseForeColor = True
        Me.B40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B40.Location = New System.Drawing.Point(412, 300)
        Me.B40.LookAndFeel.SkinName = "Lilian"
        Me.B40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B40.Name = "B40"
        Me.B40.Size = New System.Drawing.Size(26, 19)
        Me.B40.TabIndex = 101
        Me.B40.Text = "..."
        Me.H40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H40.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H40.Location = New System.Drawing.Point(440, 300)
        Me.H40.Name = "H40"
        Me.H40.Size = New System.Drawing.Size(577, 23)
        Me.H40.TabIndex = 101
        Me.TextBox40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox40.Location = New System.Drawing.Point(332, 300)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(74, 21)
        Me.TextBox40.TabIndex = 41
        Me.B41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B41.Appearance.Options.UseForeColor = True
        Me.B41.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B41.Location = New System.Drawing.Point(156, 300)
        Me.B41.LookAndFeel.SkinName = "Lilian"
        Me.B41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B41.Name = "B41"
        Me.B41.Size = New System.Drawing.Size(26, 19)
        Me.B41.TabIndex = 100
        Me.B41.Text = "..."
        Me.H41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H41.Location = New System.Drawing.Point(184, 300)
        Me.H41.Name = "H41"
        Me.H41.Size = New System.Drawing.Size(144, 23)
        Me.H41.TabIndex = 98
        Me.TextBox41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox41.Location = New System.Drawing.Point(79, 300)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(74, 21)
        Me.TextBox41.TabIndex = 40
        Me.TextBox36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox36.Location = New System.Drawing.Point(7, 272)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(60, 21)
        Me.TextBox36.TabIndex = 36
        Me.B37.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B37.Appearance.Options.UseForeColor = True
        Me.B37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B37.Location = New System.Drawing.Point(411, 272)
        Me.B37.LookAndFeel.SkinName = "Lilian"
        Me.B37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B37.Name = "B37"
        Me.B37.Size = New System.Drawing.Size(26, 19)
        Me.B37.TabIndex = 99
        Me.B37.Text = "..."
        Me.H37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H37.Location = New System.Drawing.Point(439, 272)
        Me.H37.Name = "H37"
        Me.H37.Size = New System.Drawing.Size(577, 23)
        Me.H37.TabIndex = 94
        Me.TextBox37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox37.Location = New System.Drawing.Point(332, 272)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(74, 21)
        Me.TextBox37.TabIndex = 38
        Me.B38.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B38.Appearance.Options.UseForeColor = True
        Me.B38.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B38.Location = New System.Drawing.Point(155, 272)
        Me.B38.LookAndFeel.SkinName = "Lilian"
        Me.B38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B38.Name = "B38"
        Me.B38.Size = New System.Drawing.Size(26, 19)
        Me.B38.TabIndex = 98
        Me.B38.Text = "..."
        Me.H38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H38.Location = New System.Drawing.Point(183, 272)
        Me.H38.Name = "H38"
        Me.H38.Size = New System.Drawing.Size(144, 23)
        Me.H38.TabIndex = 91
        Me.TextBox38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox38.Location = New System.Drawing.Point(79, 272)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(74, 21)
        Me.TextBox38.TabIndex = 37
        Me.TextBox33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox33.Location = New System.Drawing.Point(7, 244)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(60, 21)
        Me.TextBox33.TabIndex = 33
        Me.B34.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B34.Appearance.Options.UseForeColor = True
        Me.B34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B34.Location = New System.Drawing.Point(412, 244)
        Me.B34.LookAndFeel.SkinName = "Lilian"
        Me.B34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B34.Name = "B34"
        Me.B34.Size = New System.Drawing.Size(26, 19)
        Me.B34.TabIndex = 97
        Me.B34.Text = "..."
        Me.H34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H34.Location = New System.Drawing.Point(440, 244)
        Me.H34.Name = "H34"
        Me.H34.Size = New System.Drawing.Size(577, 23)
        Me.H34.TabIndex = 87
        Me.TextBox34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox34.Location = New System.Drawing.Point(332, 244)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(74, 21)
        Me.TextBox34.TabIndex = 35
        Me.B35.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B35.Appearance.Options.UseForeColor = True
        Me.B35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B35.Location = New System.Drawing.Point(156, 244)
        Me.B35.LookAndFeel.SkinName = "Lilian"
        Me.B35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B35.Name = "B35"
        Me.B35.Size = New System.Drawing.Size(26, 19)
        Me.B35.TabIndex = 96
        Me.B35.Text = "..."
        Me.H35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H35.Location = New System.Drawing.Point(184, 244)
        Me.H35.Name = "H35"
        Me.H35.Size = New System.Drawing.Size(144, 23)
        Me.H35.TabIndex = 84
        Me.TextBox35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox35.Location = New System.Drawing.Point(79, 244)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(74, 21)
        Me.TextBox35.TabIndex = 34
        Me.TextBox30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox30.Location = New System.Drawing.Point(8, 217)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(60, 21)
        Me.TextBox30.TabIndex = 30
        Me.B31.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B31.Appearance.Options.UseForeColor = True
        Me.B31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B31.Location = New System.Drawing.Point(412, 217)
        Me.B31.LookAndFeel.SkinName = "Lilian"
        Me.B31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B31.Name = "B31"
        Me.B31.Size = New System.Drawing.Size(26, 19)
        Me.B31.TabIndex = 95
        Me.B31.Text = "..."
        Me.H31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H31.Location = New System.Drawing.Point(440, 217)
        Me.H31.Name = "H31"
        Me.H31.Size = New System.Drawing.Size(577, 23)
        Me.H31.TabIndex = 80
        Me.TextBox31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox31.Location = New System.Drawing.Point(332, 217)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(74, 21)
        Me.TextBox31.TabIndex = 32
        Me.B32.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B32.Appearance.Options.UseForeColor = True
        Me.B32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B32.Location = New System.Drawing.Point(156, 217)
        Me.B32.LookAndFeel.SkinName = "Lilian"
        Me.B32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B32.Name = "B32"
        Me.B32.Size = New System.Drawing.Size(26, 19)
        Me.B32.TabIndex = 94
        Me.B32.Text = "..."
        Me.H32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H32.Location = New System.Drawing.Point(184, 217)
        Me.H32.Name = "H32"
        Me.H32.Size = New System.Drawing.Size(144, 23)
        Me.H32.TabIndex = 77
        Me.TextBox32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox32.Location = New System.Drawing.Point(79, 217)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(74, 21)
        Me.TextBox32.TabIndex = 31
        Me.Label44.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 201)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(60, 16)
        Me.Label44.TabIndex = 75
        Me.Label44.Text = "KDV (%)"
        Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label45.Location = New System.Drawing.Point(336, 201)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(681, 16)
        Me.Label45.TabIndex = 74
        Me.Label45.Text = "İndirilecek Kdv İadesi (Alış iade fat.)"
        Me.Label46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label46.Location = New System.Drawing.Point(80, 201)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(248, 16)
        Me.Label46.TabIndex = 73
        Me.Label46.Text = "İndirilecek Kdv (Alış fat.)"
        Me.TextBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox27.Location = New System.Drawing.Point(8, 140)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(60, 21)
        Me.TextBox27.TabIndex = 27
        Me.B28.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B28.Appearance.Options.UseForeColor = True
        Me.B28.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B28.Location = New System.Drawing.Point(412, 140)
        Me.B28.LookAndFeel.SkinName = "Lilian"
        Me.B28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B28.Name = "B28"
        Me.B28.Size = New System.Drawing.Size(26, 19)
        Me.B28.TabIndex = 93
        Me.B28.Text = "..."
        Me.H28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H28.Location = New System.Drawing.Point(440, 140)
        Me.H28.Name = "H28"
        Me.H28.Size = New System.Drawing.Size(577, 23)
        Me.H28.TabIndex = 70
        Me.TextBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox28.Location = New System.Drawing.Point(332, 140)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(74, 21)
        Me.TextBox28.TabIndex = 29
        Me.B29.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B29.Appearance.Options.UseForeColor = True
        Me.B29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B29.Location = New System.Drawing.Point(156, 140)
        Me.B29.LookAndFeel.SkinName = "Lilian"
        Me.B29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B29.Name = "B29"
        Me.B29.Size = New System.Drawing.Size(26, 19)
        Me.B29.TabIndex = 92
        Me.B29.Text = "..."
        Me.H29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H29.Location = New System.Drawing.Point(184, 140)
        Me.H29.Name = "H29"
        Me.H29.Size = New System.Drawing.Size(144, 23)
        Me.H29.TabIndex = 67
        Me.TextBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox29.Location = New System.Drawing.Point(78, 140)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(74, 21)
        Me.TextBox29.TabIndex = 28
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(8, 112)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(60, 21)
        Me.TextBox24.TabIndex = 24
        Me.B25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B25.Appearance.Options.UseForeColor = True
        Me.B25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B25.Location = New System.Drawing.Point(412, 112)
        Me.B25.LookAndFeel.SkinName = "Lilian"
        Me.B25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B25.Name = "B25"
        Me.B25.Size = New System.Drawing.Size(26, 19)
        Me.B25.TabIndex = 91
        Me.B25.Text = "..."
        Me.H25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H25.Location = New System.Drawing.Point(440, 112)
        Me.H25.Name = "H25"
        Me.H25.Size = New System.Drawing.Size(577, 23)
        Me.H25.TabIndex = 63
        Me.TextBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(332, 112)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(74, 21)
        Me.TextBox25.TabIndex = 26
        Me.B26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B26.Appearance.Options.UseForeColor = True
        Me.B26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B26.Location = New System.Drawing.Point(156, 112)
        Me.B26.LookAndFeel.SkinName = "Lilian"
        Me.B26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B26.Name = "B26"
        Me.B26.Size = New System.Drawing.Size(26, 19)
        Me.B26.TabIndex = 90
        Me.B26.Text = "..."
        Me.H26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H26.Location = New System.Drawing.Point(184, 112)
        Me.H26.Name = "H26"
        Me.H26.Size = New System.Drawing.Size(144, 23)
        Me.H26.TabIndex = 60
        Me.TextBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox26.Location = New System.Drawing.Point(78, 112)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(74, 21)
        Me.TextBox26.TabIndex = 25
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(8, 84)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(60, 21)
        Me.TextBox21.TabIndex = 21
        Me.B22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B22.Appearance.Options.UseForeColor = True
        Me.B22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B22.Location = New System.Drawing.Point(412, 84)
        Me.B22.LookAndFeel.SkinName = "Lilian"
        Me.B22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B22.Name = "B22"
        Me.B22.Size = New System.Drawing.Size(26, 19)
        Me.B22.TabIndex = 89
        Me.B22.Text = "..."
        Me.H22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H22.Location = New System.Drawing.Point(440, 84)
        Me.H22.Name = "H22"
        Me.H22.Size = New System.Drawing.Size(577, 23)
        Me.H22.TabIndex = 56
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(332, 84)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(74, 21)
        Me.TextBox22.TabIndex = 23
        Me.B23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B23.Appearance.Options.UseForeColor = True
        Me.B23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B23.Location = New System.Drawing.Point(156, 84)
        Me.B23.LookAndFeel.SkinName = "Lilian"
        Me.B23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B23.Name = "B23"
        Me.B23.Size = New System.Drawing.Size(26, 19)
        Me.B23.TabIndex = 88
        Me.B23.Text = "..."
        Me.H23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H23.Location = New System.Drawing.Point(184, 84)
        Me.H23.Name = "H23"
        Me.H23.Size = New System.Drawing.Size(144, 23)
        Me.H23.TabIndex = 53
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(78, 84)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(74, 21)
        Me.TextBox23.TabIndex = 22
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(8, 57)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(60, 21)
        Me.TextBox18.TabIndex = 18
        Me.B19.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B19.Appearance.Options.UseForeColor = True
        Me.B19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B19.Location = New System.Drawing.Point(412, 57)
        Me.B19.LookAndFeel.SkinName = "Lilian"
        Me.B19.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B19.Name = "B19"
        Me.B19.Size = New System.Drawing.Size(26, 19)
        Me.B19.TabIndex = 87
        Me.B19.Text = "..."
        Me.H19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H19.Location = New System.Drawing.Point(440, 56)
        Me.H19.Name = "H19"
        Me.H19.Size = New System.Drawing.Size(577, 24)
        Me.H19.TabIndex = 49
        Me.TextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(332, 57)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(74, 21)
        Me.TextBox19.TabIndex = 20
        Me.B20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B20.Appearance.Options.UseForeColor = True
        Me.B20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B20.Location = New System.Drawing.Point(156, 57)
        Me.B20.LookAndFeel.SkinName = "Lilian"
        Me.B20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B20.Name = "B20"
        Me.B20.Size = New System.Drawing.Size(26, 19)
        Me.B20.TabIndex = 86
        Me.B20.Text = "..."
        Me.H20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H20.Location = New System.Drawing.Point(184, 57)
        Me.H20.Name = "H20"
        Me.H20.Size = New System.Drawing.Size(144, 23)
        Me.H20.TabIndex = 46
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(78, 56)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(74, 21)
        Me.TextBox20.TabIndex = 19
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(332, 32)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(72, 21)
        Me.TextBox17.TabIndex = 17
        Me.B17.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B17.Appearance.Options.UseForeColor = True
        Me.B17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B17.Location = New System.Drawing.Point(412, 32)
        Me.B17.LookAndFeel.SkinName = "Lilian"
        Me.B17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B17.Name = "B17"
        Me.B17.Size = New System.Drawing.Size(26, 19)
        Me.B17.TabIndex = 85
        Me.B17.Text = "..."
        Me.H17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.H17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H17.Location = New System.Drawing.Point(440, 32)
        Me.H17.Name = "H17"
        Me.H17.Size = New System.Drawing.Size(577, 23)
        Me.H17.TabIndex = 42
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(78, 32)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(74, 21)
        Me.TextBox16.TabIndex = 16
        Me.B16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B16.Appearance.Options.UseForeColor = True
        Me.B16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B16.Location = New System.Drawing.Point(156, 32)
        Me.B16.LookAndFeel.SkinName = "Lilian"
        Me.B16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B16.Name = "B16"
        Me.B16.Size = New System.Drawing.Size(26, 19)
        Me.B16.TabIndex = 84
        Me.B16.Text = "..."
        Me.H16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.H16.Location = New System.Drawing.Point(184, 32)
        Me.H16.Name = "H16"
        Me.H16.Size = New System.Drawing.Size(144, 23)
        Me.H16.TabIndex = 39
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(8, 32)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(60, 21)
        Me.TextBox15.TabIndex = 15
        Me.Label33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label33.Location = New System.Drawing.Point(8, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(60, 16)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "KDV (%)"
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label32.Location = New System.Drawing.Point(336, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(681, 16)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Hesaplanan Kdv İadesi  (Satış iade fat.)"
        Me.Label31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label31.Location = New System.Drawing.Point(80, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(248, 16)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Hesaplanan Kdv  (Satış fat.)"
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.SimpleButton25)
        Me.TabPage4.Controls.Add(Me.Label113)
        Me.TabPage4.Controls.Add(Me.TextBox107)
        Me.TabPage4.Controls.Add(Me.Label114)
        Me.TabPage4.Controls.Add(Me.SimpleButton5)
        Me.TabPage4.Controls.Add(Me.B56)
        Me.TabPage4.Controls.Add(Me.H56)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.TextBox56)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.TextBox87)
        Me.TabPage4.Controls.Add(Me.SimpleButton4)
        Me.TabPage4.Controls.Add(Me.Label80)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.TextBox86)
        Me.TabPage4.Controls.Add(Me.B55)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.H55)
        Me.TabPage4.Controls.Add(Me.TextBox55)
        Me.TabPage4.Controls.Add(Me.Label78)
        Me.TabPage4.Controls.Add(Me.B54)
        Me.TabPage4.Controls.Add(Me.H54)
        Me.TabPage4.Controls.Add(Me.TextBox54)
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.TabPage4.Controls.Add(Me.B53)
        Me.TabPage4.Controls.Add(Me.H53)
        Me.TabPage4.Controls.Add(Me.TextBox53)
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.TabPage4.Controls.Add(Me.B52)
        Me.TabPage4.Controls.Add(Me.H52)
        Me.TabPage4.Controls.Add(Me.TextBox52)
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.TabPage4.Controls.Add(Me.B51)
        Me.TabPage4.Controls.Add(Me.H51)
        Me.TabPage4.Controls.Add(Me.TextBox51)
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.B50)
        Me.TabPage4.Controls.Add(Me.H50)
        Me.TabPage4.Controls.Add(Me.TextBox50)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Controls.Add(Me.B49)
        Me.TabPage4.Controls.Add(Me.H49)
        Me.TabPage4.Controls.Add(Me.TextBox49)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.B48)
        Me.TabPage4.Controls.Add(Me.H48)
        Me.TabPage4.Controls.Add(Me.TextBox48)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.B47)
        Me.TabPage4.Controls.Add(Me.H47)
        Me.TabPage4.Controls.Add(Me.TextBox47)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.B46)
        Me.TabPage4.Controls.Add(Me.H46)
        Me.TabPage4.Controls.Add(Me.TextBox46)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.B45)
        Me.TabPage4.Controls.Add(Me.H45)
        Me.TabPage4.Controls.Add(Me.TextBox45)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Stok"
        Me.SimpleButton25.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton25.Appearance.Options.UseForeColor = True
        Me.SimpleButton25.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton25.Location = New System.Drawing.Point(240, 351)
        Me.SimpleButton25.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton25.Name = "SimpleButton25"
        Me.SimpleButton25.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton25.TabIndex = 119
        Me.SimpleButton25.Text = "..."
        Me.Label113.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label113.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label113.Location = New System.Drawing.Point(276, 351)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(721, 23)
        Me.Label113.TabIndex = 118
        Me.TextBox107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox107.Location = New System.Drawing.Point(140, 351)
        Me.TextBox107.MaxLength = 30
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Size = New System.Drawing.Size(100, 21)
        Me.TextBox107.TabIndex = 116
        Me.Label114.Location = New System.Drawing.Point(16, 351)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(120, 23)
        Me.Label114.TabIndex = 117
        Me.Label114.Text = "Yurt Dışı Satışlar"
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
    End Sub

End Class
