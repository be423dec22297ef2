Partial Class CARI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI))
        Me.XGrid1.Size = New System.Drawing.Size(1111, 444)
        Me.XGrid1.TabIndex = 1
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        Me.Splitter2.BackColor = System.Drawing.Color.Silver
        Me.Splitter2.Location = New System.Drawing.Point(10, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(8, 444)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.TV1)
        Me.Panel8.Controls.Add(Me.S_LBul)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(10, 444)
        Me.Panel8.TabIndex = 2
        '
        'TV1
        '
        Me.TV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TV1.Location = New System.Drawing.Point(1, 26)
        Me.TV1.Name = "TV1"
        Me.TV1.Size = New System.Drawing.Size(7, 411)
        Me.TV1.TabIndex = 66
        '
        'S_LBul
        '
        Me.S_LBul.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.S_LBul.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_LBul.Appearance.Options.UseFont = True
        Me.S_LBul.Appearance.Options.UseForeColor = True
        Me.S_LBul.Dock = System.Windows.Forms.DockStyle.Top
        Me.S_LBul.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.S_LBul.Location = New System.Drawing.Point(0, 0)
        Me.S_LBul.LookAndFeel.SkinName = "Lilian"
        Me.S_LBul.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_LBul.Name = "S_LBul"
        Me.S_LBul.Size = New System.Drawing.Size(10, 24)
        Me.S_LBul.TabIndex = 64
        Me.S_LBul.Text = "Grup Ağacı Listele"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.ComboBox5)
        Me.Panel6.Controls.Add(Me.Label100)
        Me.Panel6.Controls.Add(Me.SimpleButton2)
        Me.Panel6.Controls.Add(Me.SimpleButton1)
        Me.Panel6.Controls.Add(Me.Label99)
        Me.Panel6.Controls.Add(Me.Tmetin9)
        Me.Panel6.Controls.Add(Me.Label98)
        Me.Panel6.Controls.Add(Me.Tmetin8)
        Me.Panel6.Controls.Add(Me.Label97)
        Me.Panel6.Controls.Add(Me.Tmetin7)
        Me.Panel6.Controls.Add(Me.Label89)
        Me.Panel6.Controls.Add(Me.Tmetin6)
        Me.Panel6.Controls.Add(Me.Label86)
        Me.Panel6.Controls.Add(Me.Tmetin5)
        Me.Panel6.Controls.Add(Me.Label85)
        Me.Panel6.Controls.Add(Me.Tmetin4)
        Me.Panel6.Controls.Add(Me.Label84)
        Me.Panel6.Controls.Add(Me.Tmetin3)
        Me.Panel6.Controls.Add(Me.Label83)
        Me.Panel6.Controls.Add(Me.Tmetin2)
        Me.Panel6.Controls.Add(Me.Tmetin1)
        Me.Panel6.Controls.Add(Me.S_Bul)
        Me.Panel6.Controls.Add(Me.Label72)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1129, 87)
        Me.Panel6.TabIndex = 0
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox5.ItemHeight = 15
        Me.ComboBox5.Location = New System.Drawing.Point(957, 61)
        Me.ComboBox5.MaxLength = 10
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(95, 23)
        Me.ComboBox5.TabIndex = 154
        '
        'Label100
        '
        Me.Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label100.Location = New System.Drawing.Point(957, 37)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(84, 20)
        Me.Label100.TabIndex = 153
        Me.Label100.Text = "Kayıt Durumu"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(495, 60)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(32, 24)
        Me.SimpleButton2.TabIndex = 152
        Me.SimpleButton2.Text = "..."
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(495, 33)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(32, 24)
        Me.SimpleButton1.TabIndex = 151
        Me.SimpleButton1.Text = "..."
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(533, 63)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(84, 20)
        Me.Label99.TabIndex = 82
        Me.Label99.Text = "Vergi Nosu"
        '
        'Tmetin9
        '
        Me.Tmetin9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin9.BackColor = System.Drawing.Color.White
        Me.Tmetin9.Location = New System.Drawing.Point(623, 60)
        Me.Tmetin9.Name = "Tmetin9"
        Me.Tmetin9.Size = New System.Drawing.Size(328, 24)
        Me.Tmetin9.TabIndex = 8
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(533, 37)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(84, 20)
        Me.Label98.TabIndex = 80
        Me.Label98.Text = "Vergi Dairesi"
        '
        'Tmetin8
        '
        Me.Tmetin8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin8.BackColor = System.Drawing.Color.White
        Me.Tmetin8.Location = New System.Drawing.Point(623, 33)
        Me.Tmetin8.Name = "Tmetin8"
        Me.Tmetin8.Size = New System.Drawing.Size(328, 24)
        Me.Tmetin8.TabIndex = 7
        '
        'Label97
        '
        Me.Label97.Location = New System.Drawing.Point(533, 10)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(84, 20)
        Me.Label97.TabIndex = 78
        Me.Label97.Text = "Şehir"
        '
        'Tmetin7
        '
        Me.Tmetin7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin7.BackColor = System.Drawing.Color.White
        Me.Tmetin7.Location = New System.Drawing.Point(623, 6)
        Me.Tmetin7.Name = "Tmetin7"
        Me.Tmetin7.Size = New System.Drawing.Size(429, 24)
        Me.Tmetin7.TabIndex = 6
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(255, 64)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(84, 20)
        Me.Label89.TabIndex = 76
        Me.Label89.Text = "Grubu"
        '
        'Tmetin6
        '
        Me.Tmetin6.BackColor = System.Drawing.Color.White
        Me.Tmetin6.Location = New System.Drawing.Point(345, 60)
        Me.Tmetin6.Name = "Tmetin6"
        Me.Tmetin6.Size = New System.Drawing.Size(149, 24)
        Me.Tmetin6.TabIndex = 5
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(255, 37)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(84, 20)
        Me.Label86.TabIndex = 74
        Me.Label86.Text = "Türü"
        '
        'Tmetin5
        '
        Me.Tmetin5.BackColor = System.Drawing.Color.White
        Me.Tmetin5.Location = New System.Drawing.Point(345, 33)
        Me.Tmetin5.Name = "Tmetin5"
        Me.Tmetin5.Size = New System.Drawing.Size(149, 24)
        Me.Tmetin5.TabIndex = 4
        '
        'Label85
        '
        Me.Label85.Location = New System.Drawing.Point(255, 10)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(84, 20)
        Me.Label85.TabIndex = 72
        Me.Label85.Text = "Bakiye (B/A)"
        '
        'Tmetin4
        '
        Me.Tmetin4.BackColor = System.Drawing.Color.White
        Me.Tmetin4.Location = New System.Drawing.Point(345, 6)
        Me.Tmetin4.Name = "Tmetin4"
        Me.Tmetin4.Size = New System.Drawing.Size(182, 24)
        Me.Tmetin4.TabIndex = 3
        '
        'Label84
        '
        Me.Label84.Location = New System.Drawing.Point(3, 64)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(63, 20)
        Me.Label84.TabIndex = 70
        Me.Label84.Text = "Barkodu"
        '
        'Tmetin3
        '
        Me.Tmetin3.BackColor = System.Drawing.Color.White
        Me.Tmetin3.Location = New System.Drawing.Point(68, 60)
        Me.Tmetin3.Name = "Tmetin3"
        Me.Tmetin3.Size = New System.Drawing.Size(181, 24)
        Me.Tmetin3.TabIndex = 2
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(3, 37)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(63, 20)
        Me.Label83.TabIndex = 68
        Me.Label83.Text = "Adı"
        '
        'Tmetin2
        '
        Me.Tmetin2.BackColor = System.Drawing.Color.White
        Me.Tmetin2.Location = New System.Drawing.Point(68, 33)
        Me.Tmetin2.Name = "Tmetin2"
        Me.Tmetin2.Size = New System.Drawing.Size(181, 24)
        Me.Tmetin2.TabIndex = 0
        '
        'Tmetin1
        '
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Location = New System.Drawing.Point(68, 6)
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.Size = New System.Drawing.Size(181, 24)
        Me.Tmetin1.TabIndex = 1
        '
        'S_Bul
        '
        Me.S_Bul.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.S_Bul.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Bul.Appearance.Options.UseForeColor = True
        Me.S_Bul.ImageOptions.Image = CType(resources.GetObject("S_Bul.ImageOptions.Image"), System.Drawing.Image)
        Me.S_Bul.Location = New System.Drawing.Point(1058, 3)
        Me.S_Bul.LookAndFeel.SkinName = "Lilian"
        Me.S_Bul.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Bul.Name = "S_Bul"
        Me.S_Bul.Size = New System.Drawing.Size(68, 81)
        Me.S_Bul.TabIndex = 9
        Me.S_Bul.Text = "&Bul"
        '
        'Label72
        '
        Me.Label72.Location = New System.Drawing.Point(3, 10)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(63, 20)
        Me.Label72.TabIndex = 64
        Me.Label72.Text = "Kodu"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.S_Cikis)
        Me.Panel5.Controls.Add(Me.S_Ekle)
        Me.Panel5.Controls.Add(Me.S_Duzelt)
        Me.Panel5.Controls.Add(Me.S_Incele)
        Me.Panel5.Controls.Add(Me.S_Rapor)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(3, 534)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1129, 48)
        Me.Panel5.TabIndex = 159
        '
        'S_Cikis
        '
        Me.S_Cikis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.S_Cikis.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Cikis.Appearance.Options.UseForeColor = True
        Me.S_Cikis.ImageOptions.Image = CType(resources.GetObject("S_Cikis.ImageOptions.Image"), System.Drawing.Image)
        Me.S_Cikis.Location = New System.Drawing.Point(1058, 3)
        Me.S_Cikis.LookAndFeel.SkinName = "Lilian"
        Me.S_Cikis.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Cikis.Name = "S_Cikis"
        Me.S_Cikis.Size = New System.Drawing.Size(71, 42)
        Me.S_Cikis.TabIndex = 12
        Me.S_Cikis.Tag = "0"
        Me.S_Cikis.Text = "&Cıkış"
        '
        'S_Ekle
        '
        Me.S_Ekle.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Ekle.Appearance.Options.UseForeColor = True
        Me.S_Ekle.ImageOptions.Image = CType(resources.GetObject("S_Ekle.ImageOptions.Image"), System.Drawing.Image)
        Me.S_Ekle.Location = New System.Drawing.Point(5, 3)
        Me.S_Ekle.LookAndFeel.SkinName = "Lilian"
        Me.S_Ekle.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Ekle.Name = "S_Ekle"
        Me.S_Ekle.Size = New System.Drawing.Size(61, 42)
        Me.S_Ekle.TabIndex = 9
        Me.S_Ekle.Text = "&Ekle"
        '
        'S_Duzelt
        '
        Me.S_Duzelt.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Duzelt.Appearance.Options.UseForeColor = True
        Me.S_Duzelt.ImageOptions.Image = CType(resources.GetObject("S_Duzelt.ImageOptions.Image"), System.Drawing.Image)
        Me.S_Duzelt.Location = New System.Drawing.Point(68, 3)
        Me.S_Duzelt.LookAndFeel.SkinName = "Lilian"
        Me.S_Duzelt.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Duzelt.Name = "S_Duzelt"
        Me.S_Duzelt.Size = New System.Drawing.Size(61, 42)
        Me.S_Duzelt.TabIndex = 10
        Me.S_Duzelt.Text = "&Düzelt"
        '
        'S_Incele
        '
        Me.S_Incele.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Incele.Appearance.Options.UseForeColor = True
        Me.S_Incele.ImageOptions.Image = CType(resources.GetObject("S_Incele.ImageOptions.Image"), System.Drawing.Image)
        Me.S_Incele.Location = New System.Drawing.Point(132, 3)
        Me.S_Incele.LookAndFeel.SkinName = "Lilian"
        Me.S_Incele.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Incele.Name = "S_Incele"
        Me.S_Incele.Size = New System.Drawing.Size(60, 42)
        Me.S_Incele.TabIndex = 70
        Me.S_Incele.Text = "&İncele"
        '
        'S_Rapor
        '
        Me.S_Rapor.Appearance.ForeColor = System.Drawing.Color.Black
        Me.S_Rapor.Appearance.Options.UseForeColor = True
        Me.S_Rapor.ImageOptions.Image = CType(resources.GetObject("S_Rapor.ImageOptions.Image"), System.Drawing.Image)
        Me.S_Rapor.Location = New System.Drawing.Point(195, 3)
        Me.S_Rapor.LookAndFeel.SkinName = "Lilian"
        Me.S_Rapor.LookAndFeel.UseDefaultLookAndFeel = False
        Me.S_Rapor.Name = "S_Rapor"
        Me.S_Rapor.Size = New System.Drawing.Size(60, 42)
        Me.S_Rapor.TabIndex = 148
        Me.S_Rapor.Text = "&Rapor"
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Panel4)
        Me.TabPage15.Controls.Add(Me.Panel1)
        Me.TabPage15.Controls.Add(Me.Panel3)
        Me.TabPage15.Controls.Add(Me.Panel2)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(1135, 585)
        Me.TabPage15.TabIndex = 1
        Me.TabPage15.Text = "İşlenen Kayıt"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.TabControl1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 171)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1129, 375)
        Me.Panel4.TabIndex = 98
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AşagıToolStripMenuItem, Me.YukarıToolStripMenuItem, Me.KaydetToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(111, 70)
        '
        'AşagıToolStripMenuItem
        '
        Me.AşagıToolStripMenuItem.Name = "AşagıToolStripMenuItem"
        Me.AşagıToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.AşagıToolStripMenuItem.Text = "Aşağı"
        '
        'YukarıToolStripMenuItem
        '
        Me.YukarıToolStripMenuItem.Name = "YukarıToolStripMenuItem"
        Me.YukarıToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.YukarıToolStripMenuItem.Text = "Yukarı"
        '
        'KaydetToolStripMenuItem
        '
        Me.KaydetToolStripMenuItem.Name = "KaydetToolStripMenuItem"
        Me.KaydetToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.KaydetToolStripMenuItem.Text = "Kaydet"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel4.BackColor = System.Drawing.Color.White
        Me.LinkLabel4.Image = My.Resources.Resources.help
        Me.LinkLabel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel4.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel4.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel4.Location = New System.Drawing.Point(1072, 3)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(62, 17)
        Me.LinkLabel4.TabIndex = 97
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Yardım"
        Me.LinkLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LinkLabel4.UseCompatibleTextRendering = True
        '
        'CARI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1143, 611)
        Me.Controls.Add(Me.LinkLabel4)
        Me.Controls.Add(Me.TabControl2)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "CARI"
        Me.ShowIcon = False
        Me.Text = " Cari hesap kartları"
        Me.Panel1.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DGV3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
