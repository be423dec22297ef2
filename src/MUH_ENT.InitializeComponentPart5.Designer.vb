Imports DevExpress.LookAndFeel

Partial Public Class MUH_ENT
    Inherits System.Windows.Forms.Form

    'NOT: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MUH_ENT))
        Me.SimpleButton13.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton13.TabIndex = 13
        Me.SimpleButton13.Text = "..."
        '
        'Label69
        '
        Me.Label69.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label69.Location = New System.Drawing.Point(315, 234)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(695, 23)
        Me.Label69.TabIndex = 14
        '
        'TextBox95
        '
        Me.TextBox95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox95.Location = New System.Drawing.Point(181, 234)
        Me.TextBox95.MaxLength = 30
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Size = New System.Drawing.Size(100, 21)
        Me.TextBox95.TabIndex = 4
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(8, 260)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(169, 23)
        Me.Label71.TabIndex = 108
        Me.Label71.Text = "Damga Vergisi"
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(8, 232)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(169, 23)
        Me.Label73.TabIndex = 107
        Me.Label73.Text = "İşsizlik Sigortası Kesintisi"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton10.Location = New System.Drawing.Point(283, 204)
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton10.TabIndex = 10
        Me.SimpleButton10.Text = "..."
        '
        'Label59
        '
        Me.Label59.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label59.Location = New System.Drawing.Point(315, 204)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(695, 23)
        Me.Label59.TabIndex = 11
        '
        'TextBox92
        '
        Me.TextBox92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox92.Location = New System.Drawing.Point(181, 205)
        Me.TextBox92.MaxLength = 30
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Size = New System.Drawing.Size(100, 21)
        Me.TextBox92.TabIndex = 3
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton11.Appearance.Options.UseForeColor = True
        Me.SimpleButton11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton11.Location = New System.Drawing.Point(283, 176)
        Me.SimpleButton11.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton11.TabIndex = 7
        Me.SimpleButton11.Text = "..."
        '
        'Label61
        '
        Me.Label61.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label61.Location = New System.Drawing.Point(315, 178)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(695, 23)
        Me.Label61.TabIndex = 8
        '
        'TextBox93
        '
        Me.TextBox93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox93.Location = New System.Drawing.Point(181, 178)
        Me.TextBox93.MaxLength = 30
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Size = New System.Drawing.Size(100, 21)
        Me.TextBox93.TabIndex = 2
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(8, 204)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(169, 23)
        Me.Label63.TabIndex = 100
        Me.Label63.Text = "Sigorta Kesintisi İşçi Payı"
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(8, 176)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(169, 23)
        Me.Label65.TabIndex = 99
        Me.Label65.Text = "İşsizlik Sigortası İşveren Payı"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton8.Location = New System.Drawing.Point(283, 151)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton8.TabIndex = 4
        Me.SimpleButton8.Text = "..."
        '
        'Label54
        '
        Me.Label54.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label54.Location = New System.Drawing.Point(315, 151)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(695, 23)
        Me.Label54.TabIndex = 5
        '
        'TextBox90
        '
        Me.TextBox90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox90.Location = New System.Drawing.Point(181, 152)
        Me.TextBox90.MaxLength = 30
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Size = New System.Drawing.Size(100, 21)
        Me.TextBox90.TabIndex = 1
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        Me.SimpleButton9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton9.Location = New System.Drawing.Point(283, 18)
        Me.SimpleButton9.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        Me.SimpleButton9.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton9.TabIndex = 1
        Me.SimpleButton9.Text = "..."
        '
        'Label55
        '
        Me.Label55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label55.Location = New System.Drawing.Point(315, 20)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(695, 23)
        Me.Label55.TabIndex = 2
        '
        'TextBox91
        '
        Me.TextBox91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox91.Location = New System.Drawing.Point(181, 20)
        Me.TextBox91.MaxLength = 30
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Size = New System.Drawing.Size(100, 21)
        Me.TextBox91.TabIndex = 0
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(6, 151)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(169, 23)
        Me.Label56.TabIndex = 92
        Me.Label56.Text = "Sigorta Kesintisi İşveren Payı"
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 18)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(169, 23)
        Me.Label57.TabIndex = 91
        Me.Label57.Text = "Brüt Ücretler"
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.SimpleButton21)
        Me.TabPage12.Controls.Add(Me.Label103)
        Me.TabPage12.Controls.Add(Me.TextBox103)
        Me.TabPage12.Controls.Add(Me.Label105)
        Me.TabPage12.Controls.Add(Me.SimpleButton20)
        Me.TabPage12.Controls.Add(Me.Label99)
        Me.TabPage12.Controls.Add(Me.TextBox102)
        Me.TabPage12.Controls.Add(Me.Label101)
        Me.TabPage12.Controls.Add(Me.SimpleButton22)
        Me.TabPage12.Controls.Add(Me.Label107)
        Me.TabPage12.Controls.Add(Me.TextBox104)
        Me.TabPage12.Controls.Add(Me.Label108)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Gider Pusulası"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'SimpleButton21
        '
        Me.SimpleButton21.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton21.Appearance.Options.UseForeColor = True
        Me.SimpleButton21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton21.Location = New System.Drawing.Point(290, 85)
        Me.SimpleButton21.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton21.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton21.Name = "SimpleButton21"
        Me.SimpleButton21.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton21.TabIndex = 108
        Me.SimpleButton21.Text = "..."
        '
        'Label103
        '
        Me.Label103.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label103.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label103.Location = New System.Drawing.Point(322, 85)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(695, 23)
        Me.Label103.TabIndex = 107
        '
        'TextBox103
        '
        Me.TextBox103.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox103.Location = New System.Drawing.Point(186, 86)
        Me.TextBox103.MaxLength = 30
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Size = New System.Drawing.Size(100, 21)
        Me.TextBox103.TabIndex = 105
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(15, 85)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(169, 23)
        Me.Label105.TabIndex = 106
        Me.Label105.Text = "Stok Alımlar Hesabı"
        '
        'SimpleButton20
        '
        Me.SimpleButton20.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton20.Appearance.Options.UseForeColor = True
        Me.SimpleButton20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton20.Location = New System.Drawing.Point(290, 57)
        Me.SimpleButton20.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton20.Name = "SimpleButton20"
        Me.SimpleButton20.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton20.TabIndex = 104
        Me.SimpleButton20.Text = "..."
        '
        'Label99
        '
        Me.Label99.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label99.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label99.Location = New System.Drawing.Point(322, 57)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(695, 23)
        Me.Label99.TabIndex = 103
        '
        'TextBox102
        '
        Me.TextBox102.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox102.Location = New System.Drawing.Point(186, 58)
        Me.TextBox102.MaxLength = 30
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Size = New System.Drawing.Size(100, 21)
        Me.TextBox102.TabIndex = 101
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(15, 57)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(169, 23)
        Me.Label101.TabIndex = 102
        Me.Label101.Text = "K.V.Borçlar Hesabı (320)"
        '
        'SimpleButton22
        '
        Me.SimpleButton22.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton22.Appearance.Options.UseForeColor = True
        Me.SimpleButton22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton22.Location = New System.Drawing.Point(290, 29)
        Me.SimpleButton22.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton22.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton22.Name = "SimpleButton22"
        Me.SimpleButton22.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton22.TabIndex = 100
        Me.SimpleButton22.Text = "..."
        '
        'Label107
        '
        Me.Label107.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label107.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label107.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label107.Location = New System.Drawing.Point(322, 29)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(695, 23)
        Me.Label107.TabIndex = 99
        '
        'TextBox104
        '
        Me.TextBox104.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox104.Location = New System.Drawing.Point(186, 30)
        Me.TextBox104.MaxLength = 30
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Size = New System.Drawing.Size(100, 21)
        Me.TextBox104.TabIndex = 97
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(15, 29)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(169, 23)
        Me.Label108.TabIndex = 98
        Me.Label108.Text = "Stopaj Hesabı"
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.SimpleButton23)
        Me.TabPage13.Controls.Add(Me.Label109)
        Me.TabPage13.Controls.Add(Me.TextBox105)
        Me.TabPage13.Controls.Add(Me.SimpleButton24)
        Me.TabPage13.Controls.Add(Me.Label110)
        Me.TabPage13.Controls.Add(Me.TextBox106)
        Me.TabPage13.Controls.Add(Me.Label111)
        Me.TabPage13.Controls.Add(Me.Label112)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Kambiyo Hesapları"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'SimpleButton23
        '
        Me.SimpleButton23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton23.Appearance.Options.UseForeColor = True
        Me.SimpleButton23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton23.Location = New System.Drawing.Point(237, 80)
        Me.SimpleButton23.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton23.Name = "SimpleButton23"
        Me.SimpleButton23.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton23.TabIndex = 79
        Me.SimpleButton23.Text = "..."
        '
        'Label109
        '
        Me.Label109.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label109.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label109.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label109.Location = New System.Drawing.Point(270, 80)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(721, 23)
        Me.Label109.TabIndex = 77
        '
        'TextBox105
        '
        Me.TextBox105.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox105.Location = New System.Drawing.Point(134, 80)
        Me.TextBox105.MaxLength = 30
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Size = New System.Drawing.Size(100, 21)
        Me.TextBox105.TabIndex = 74
        '
        'SimpleButton24
        '
        Me.SimpleButton24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton24.Appearance.Options.UseForeColor = True
        Me.SimpleButton24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton24.Location = New System.Drawing.Point(237, 52)
        Me.SimpleButton24.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton24.Name = "SimpleButton24"
        Me.SimpleButton24.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton24.TabIndex = 78
        Me.SimpleButton24.Text = "..."
        '
        'Label110
        '
        Me.Label110.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label110.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label110.Location = New System.Drawing.Point(270, 52)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(721, 23)
        Me.Label110.TabIndex = 76
        '
        'TextBox106
        '
        Me.TextBox106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox106.Location = New System.Drawing.Point(134, 52)
        Me.TextBox106.MaxLength = 30
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Size = New System.Drawing.Size(100, 21)
        Me.TextBox106.TabIndex = 72
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(10, 80)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(120, 23)
        Me.Label111.TabIndex = 75
        Me.Label111.Text = "Kambiyo Zararı"
        '
        'Label112
        '
        Me.Label112.Location = New System.Drawing.Point(10, 52)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(120, 23)
        Me.Label112.TabIndex = 73
        Me.Label112.Text = "Kambiyo Karı"
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.SimpleButton30)
        Me.TabPage14.Controls.Add(Me.Label119)
        Me.TabPage14.Controls.Add(Me.TextBox112)
        Me.TabPage14.Controls.Add(Me.SimpleButton31)
        Me.TabPage14.Controls.Add(Me.Label120)
        Me.TabPage14.Controls.Add(Me.TextBox113)
        Me.TabPage14.Controls.Add(Me.SimpleButton32)
        Me.TabPage14.Controls.Add(Me.Label121)
        Me.TabPage14.Controls.Add(Me.TextBox114)
        Me.TabPage14.Controls.Add(Me.SimpleButton33)
        Me.TabPage14.Controls.Add(Me.Label122)
        Me.TabPage14.Controls.Add(Me.TextBox115)
        Me.TabPage14.Controls.Add(Me.Label127)
        Me.TabPage14.Controls.Add(Me.Label128)
        Me.TabPage14.Controls.Add(Me.Label129)
        Me.TabPage14.Controls.Add(Me.Label130)
        Me.TabPage14.Controls.Add(Me.Label115)
        Me.TabPage14.Controls.Add(Me.Label132)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(1030, 418)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "Üretim Kayıtları"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'SimpleButton30
        '
        Me.SimpleButton30.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton30.Appearance.Options.UseForeColor = True
        Me.SimpleButton30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton30.Location = New System.Drawing.Point(350, 223)
        Me.SimpleButton30.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton30.Name = "SimpleButton30"
        Me.SimpleButton30.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton30.TabIndex = 107
        Me.SimpleButton30.Text = "..."
        '
        'Label119
        '
        Me.Label119.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label119.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label119.Location = New System.Drawing.Point(384, 221)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(630, 23)
        Me.Label119.TabIndex = 99
        '
        'TextBox112
        '
        Me.TextBox112.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox112.Location = New System.Drawing.Point(206, 221)
        Me.TextBox112.MaxLength = 30
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Size = New System.Drawing.Size(138, 21)
        Me.TextBox112.TabIndex = 86
        '
        'SimpleButton31
        '
        Me.SimpleButton31.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton31.Appearance.Options.UseForeColor = True
        Me.SimpleButton31.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton31.Location = New System.Drawing.Point(350, 195)
        Me.SimpleButton31.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton31.Name = "SimpleButton31"
        Me.SimpleButton31.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton31.TabIndex = 106
        Me.SimpleButton31.Text = "..."
        '
        'Label120
        '
        Me.Label120.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label120.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label120.Location = New System.Drawing.Point(384, 193)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(630, 23)
        Me.Label120.TabIndex = 98
        '
        'TextBox113
        '
        Me.TextBox113.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox113.Location = New System.Drawing.Point(206, 193)
        Me.TextBox113.MaxLength = 30
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Size = New System.Drawing.Size(138, 21)
        Me.TextBox113.TabIndex = 83
        '
        'SimpleButton32
        '
        Me.SimpleButton32.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton32.Appearance.Options.UseForeColor = True
        Me.SimpleButton32.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton32.Location = New System.Drawing.Point(350, 116)
        Me.SimpleButton32.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton32.Name = "SimpleButton32"
        Me.SimpleButton32.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton32.TabIndex = 105
        Me.SimpleButton32.Text = "..."
        '
        'Label121
        '
        Me.Label121.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label121.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label121.Location = New System.Drawing.Point(384, 114)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(630, 23)
        Me.Label121.TabIndex = 97
        '
        'TextBox114
        '
        Me.TextBox114.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox114.Location = New System.Drawing.Point(206, 114)
        Me.TextBox114.MaxLength = 30
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Size = New System.Drawing.Size(138, 21)
        Me.TextBox114.TabIndex = 82
        '
        'SimpleButton33
        '
        Me.SimpleButton33.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton33.Appearance.Options.UseForeColor = True
        Me.SimpleButton33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton33.Location = New System.Drawing.Point(350, 88)
        Me.SimpleButton33.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton33.Name = "SimpleButton33"
        Me.SimpleButton33.Size = New System.Drawing.Size(28, 19)
        Me.SimpleButton33.TabIndex = 104
        Me.SimpleButton33.Text = "..."
        '
        'Label122
        '
        Me.Label122.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label122.Location = New System.Drawing.Point(384, 86)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(630, 23)
        Me.Label122.TabIndex = 96
        '
        'TextBox115
        '
        Me.TextBox115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox115.Location = New System.Drawing.Point(206, 86)
        Me.TextBox115.MaxLength = 30
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Size = New System.Drawing.Size(138, 21)
        Me.TextBox115.TabIndex = 80
        '
        'Label127
        '
        Me.Label127.Location = New System.Drawing.Point(30, 221)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(147, 23)
        Me.Label127.TabIndex = 87
        Me.Label127.Text = "Yarı Mamül - Üretim"
        '
        'Label128
        '
        Me.Label128.Location = New System.Drawing.Point(30, 193)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(147, 23)
        Me.Label128.TabIndex = 85
        Me.Label128.Text = "Mamüller"
        '
        'Label129
        '
        Me.Label129.Location = New System.Drawing.Point(30, 114)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(178, 23)
        Me.Label129.TabIndex = 84
        Me.Label129.Text = "Dierkt İlk Madde ve Malzeme Gideri "
        '
        'Label130
        '
        Me.Label130.Location = New System.Drawing.Point(30, 86)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(147, 23)
        Me.Label130.TabIndex = 81
        Me.Label130.Text = "İlk Madde ve Malzeme"
        '
        'Label115
        '
        Me.Label115.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label115.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label115.Location = New System.Drawing.Point(17, 170)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(997, 16)
        Me.Label115.TabIndex = 78
        Me.Label115.Text = "Üretimden Giriş"
        '
        'Label132
        '
        Me.Label132.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label132.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label132.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label132.Location = New System.Drawing.Point(17, 62)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(997, 16)
        Me.Label132.TabIndex = 78
        Me.Label132.Text = "Üretime Çıkış "
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 488)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1038, 45)
        Me.Panel1.TabIndex = 13
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImageOptions.Image = My.Resources.Resources.services
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(152, 4)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(118, 36)
        Me.SimpleButton1.TabIndex = 12
        Me.SimpleButton1.Text = "K&opyala"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1038, 44)
        Me.Panel3.TabIndex = 16
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(117, 7)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(904, 28)
        Me.ComboBox1.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(114, 23)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Muhasebe Şablonu"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 44)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1038, 444)
        Me.Panel2.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.TextBox85)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.SimpleButton3)
        Me.GroupBox1.Controls.Add(Me.SimpleButton2)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 269)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Şablon Kopyala"
        '
        'TextBox85
        '
        Me.TextBox85.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox85.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox85.Location = New System.Drawing.Point(7, 153)
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Size = New System.Drawing.Size(572, 26)
        Me.TextBox85.TabIndex = 17
        '
        'Label41
        '
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label41.Location = New System.Drawing.Point(6, 44)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(573, 36)
        Me.Label41.TabIndex = 16
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(6, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(230, 23)
        Me.Label40.TabIndex = 15
        Me.Label40.Text = "Kopyalanacak Muhasebe Şablonu"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(507, 223)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(72, 36)
        Me.SimpleButton3.TabIndex = 14
        Me.SimpleButton3.Tag = "0"
        Me.SimpleButton3.Text = "&Cıkış"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(9, 227)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 36)
        Me.SimpleButton2.TabIndex = 13
        Me.SimpleButton2.Text = "K&opyala"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(6, 115)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(230, 23)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Muhasebe Şablonu"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(248, 32)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 19)
        Me.Button1.TabIndex = 70
        Me.Button1.Text = "..."
        '
        'SimpleButton26
        '
        Me.SimpleButton26.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton26.Appearance.Options.UseForeColor = True
        Me.SimpleButton26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton26.Location = New System.Drawing.Point(283, 366)
        Me.SimpleButton26.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton26.Name = "SimpleButton26"
        Me.SimpleButton26.Size = New System.Drawing.Size(28, 22)
        Me.SimpleButton26.TabIndex = 140
        Me.SimpleButton26.Text = "..."
        '
        'Label116
        '
        Me.Label116.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label116.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label116.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label116.Location = New System.Drawing.Point(315, 366)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(695, 23)
        Me.Label116.TabIndex = 139
        '
        'TextBox108
        '
        Me.TextBox108.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox108.Location = New System.Drawing.Point(181, 367)
        Me.TextBox108.MaxLength = 30
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Size = New System.Drawing.Size(100, 21)
        Me.TextBox108.TabIndex = 137
        '
        'Label117
        '
        Me.Label117.Location = New System.Drawing.Point(8, 366)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(169, 23)
        Me.Label117.TabIndex = 138
        Me.Label117.Text = "BES"
        '
        'MUH_ENT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1038, 533)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.KeyPreview = True
        Me.Name = "MUH_ENT"
        Me.Text = " Muhasebe Entegrasyon Tanımları"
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
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
