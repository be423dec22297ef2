Partial Class rapor_fatura
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_fatura))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.PNL_YazarYayin = New System.Windows.Forms.Panel()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.G4 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.G3 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.G2 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.G1 = New System.Windows.Forms.TextBox()
        Me.Button50 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button53 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button51 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button52 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.L_5 = New System.Windows.Forms.Label()
        Me.L_4 = New System.Windows.Forms.Label()
        Me.L_3 = New System.Windows.Forms.Label()
        Me.L_2 = New System.Windows.Forms.Label()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.O_Combo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.K_Combo = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.CheckedListBox()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.P_Combo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.T_Combo = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.SU_MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.CbMs1 = New eyaz.CbMs()
        Me.CbM_Depo = New eyaz.CbMs()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.TbSaat2 = New eyaz.TBSaat()
        Me.TbSaat1 = New eyaz.TBSaat()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Tmetin4 = New eyaz.Tmetin()
        Me.Tmetin3 = New eyaz.Tmetin()
        Me.Tmetin1 = New eyaz.Tmetin()
        Me.Tmetin2 = New eyaz.Tmetin()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.DGV1 = New eyaz.XGrid()
        Me.YAYINCI = New GALBEREX.HL_LISTE()
        Me.YAZAR = New GALBEREX.HL_LISTE()
        Me.SGruplar1 = New GALBEREX.SGruplar()
        Me.CGrp = New GALBEREX.CGruplar()
        Me.HL_LISTE1 = New GALBEREX.HL_LISTE()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.PNL_YazarYayin.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(244, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 21)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Bitiş Tarihi"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(12, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 20)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Başlangıç Tarihi"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(961, 537)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(96, 40)
        Me.B_CIK.TabIndex = 56
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "Ka&pat"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(799, 537)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 40)
        Me.Button1.TabIndex = 55
        Me.Button1.Text = "&Yazdır"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox9)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.CbMs1)
        Me.GroupBox1.Controls.Add(Me.CbM_Depo)
        Me.GroupBox1.Controls.Add(Me.ComboBox7)
        Me.GroupBox1.Controls.Add(Me.B_CIK)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.CB_IS_SUBE)
        Me.GroupBox1.Controls.Add(Me.Label98)
        Me.GroupBox1.Controls.Add(Me.CbM_Sube)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TbSaat2)
        Me.GroupBox1.Controls.Add(Me.TbSaat1)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.ComboBox6)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.O_Combo)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.K_Combo)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.P_Combo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TbTarih2)
        Me.GroupBox1.Controls.Add(Me.TbTarih1)
        Me.GroupBox1.Controls.Add(Me.T_Combo)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1063, 579)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Filtre"
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox9.ForeColor = System.Drawing.Color.Red
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Location = New System.Drawing.Point(120, 240)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(310, 24)
        Me.ComboBox9.TabIndex = 230
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(12, 243)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(109, 15)
        Me.Label21.TabIndex = 231
        Me.Label21.Text = "Fatura Grubu"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(628, 383)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 21)
        Me.Label18.TabIndex = 229
        Me.Label18.Text = "Stok Tipi"
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox7.ForeColor = System.Drawing.Color.Red
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(518, 541)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(276, 24)
        Me.ComboBox7.TabIndex = 186
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label17.Location = New System.Drawing.Point(436, 544)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 16)
        Me.Label17.TabIndex = 187
        Me.Label17.Text = "Rapor Türü"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(298, 213)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(84, 21)
        Me.CB_IS_SUBE.TabIndex = 215
        Me.CB_IS_SUBE.Visible = False
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(13, 208)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(101, 20)
        Me.Label98.TabIndex = 214
        Me.Label98.Text = "İşlem Şubesi"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(244, 52)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 21)
        Me.Label14.TabIndex = 185
        Me.Label14.Text = "Bitiş Saati"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(12, 52)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 20)
        Me.Label13.TabIndex = 184
        Me.Label13.Text = "Başlangıç Saati"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.CbMs2)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.PNL_YazarYayin)
        Me.GroupBox6.Controls.Add(Me.SimpleButton6)
        Me.GroupBox6.Controls.Add(Me.SimpleButton5)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.SimpleButton1)
        Me.GroupBox6.Controls.Add(Me.TextBox9)
        Me.GroupBox6.Controls.Add(Me.SimpleButton2)
        Me.GroupBox6.Controls.Add(Me.TextBox8)
        Me.GroupBox6.Controls.Add(Me.Tmetin4)
        Me.GroupBox6.Controls.Add(Me.CheckBox5)
        Me.GroupBox6.Controls.Add(Me.SGruplar1)
        Me.GroupBox6.Controls.Add(Me.CheckBox2)
        Me.GroupBox6.Controls.Add(Me.Tmetin3)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox6.Location = New System.Drawing.Point(437, 167)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(615, 209)
        Me.GroupBox6.TabIndex = 166
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Stok Filitreleri"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(13, 179)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 20)
        Me.Label20.TabIndex = 196
        Me.Label20.Text = "Öznitelik"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PNL_YazarYayin
        '
        Me.PNL_YazarYayin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PNL_YazarYayin.Controls.Add(Me.YAYINCI)
        Me.PNL_YazarYayin.Controls.Add(Me.YAZAR)
        Me.PNL_YazarYayin.Location = New System.Drawing.Point(18, 208)
        Me.PNL_YazarYayin.Name = "PNL_YazarYayin"
        Me.PNL_YazarYayin.Size = New System.Drawing.Size(590, 55)
        Me.PNL_YazarYayin.TabIndex = 195
        Me.PNL_YazarYayin.Visible = False
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton6.Location = New System.Drawing.Point(288, 13)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(22, 23)
        Me.SimpleButton6.TabIndex = 190
        Me.SimpleButton6.Text = "..."
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton5.Location = New System.Drawing.Point(578, 13)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(23, 23)
        Me.SimpleButton5.TabIndex = 189
        Me.SimpleButton5.Text = "..."
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(319, 157)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(78, 20)
        Me.Label11.TabIndex = 188
        Me.Label11.Text = "Stok Grubu 6"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(12, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 21)
        Me.Label12.TabIndex = 187
        Me.Label12.Text = "Stok Grubu 5"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(573, 152)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(26, 24)
        Me.SimpleButton1.TabIndex = 186
        Me.SimpleButton1.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox9.Location = New System.Drawing.Point(402, 154)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(169, 22)
        Me.TextBox9.TabIndex = 185
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(288, 154)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(26, 23)
        Me.SimpleButton2.TabIndex = 184
        Me.SimpleButton2.Text = "..."
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox8.Location = New System.Drawing.Point(113, 155)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(172, 22)
        Me.TextBox8.TabIndex = 183
        '
        'CheckBox5
        '
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(114, 40)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(169, 16)
        Me.CheckBox5.TabIndex = 178
        Me.CheckBox5.Text = "Grupları Bağımsız Çalıştır"
        '
        'CheckBox2
        '
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(18, 42)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(57, 16)
        Me.CheckBox2.TabIndex = 176
        Me.CheckBox2.Text = "Gruplu"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(15, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 16)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Stok Kod Aralığı"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.CGrp)
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Controls.Add(Me.SimpleButton4)
        Me.GroupBox5.Controls.Add(Me.SimpleButton3)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.G4)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.G3)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.G2)
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.G1)
        Me.GroupBox5.Controls.Add(Me.Button50)
        Me.GroupBox5.Controls.Add(Me.Button53)
        Me.GroupBox5.Controls.Add(Me.Button51)
        Me.GroupBox5.Controls.Add(Me.Button52)
        Me.GroupBox5.Controls.Add(Me.Tmetin1)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Tmetin2)
        Me.GroupBox5.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox5.Location = New System.Drawing.Point(437, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(615, 158)
        Me.GroupBox5.TabIndex = 165
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Cari Filitreleri"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(319, 39)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(232, 17)
        Me.CheckBox3.TabIndex = 154
        Me.CheckBox3.Text = "Cari Hesap Hiyerarşi Üyelik Gruplarını Kullan"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton4.Location = New System.Drawing.Point(577, 11)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(22, 23)
        Me.SimpleButton4.TabIndex = 153
        Me.SimpleButton4.Text = "..."
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(288, 14)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(22, 23)
        Me.SimpleButton3.TabIndex = 152
        Me.SimpleButton3.Text = "..."
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label47.ForeColor = System.Drawing.Color.DimGray
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(12, 54)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(62, 18)
        Me.Label47.TabIndex = 140
        Me.Label47.Text = "Grup (1)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'G4
        '
        Me.G4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.G4.Location = New System.Drawing.Point(126, 126)
        Me.G4.MaxLength = 50
        Me.G4.Name = "G4"
        Me.G4.Size = New System.Drawing.Size(159, 23)
        Me.G4.TabIndex = 151
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label49.ForeColor = System.Drawing.Color.DimGray
        Me.Label49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label49.Location = New System.Drawing.Point(12, 78)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(62, 18)
        Me.Label49.TabIndex = 141
        Me.Label49.Text = "Grup (2)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'G3
        '
        Me.G3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.G3.Location = New System.Drawing.Point(126, 102)
        Me.G3.MaxLength = 50
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(159, 23)
        Me.G3.TabIndex = 150
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label50.ForeColor = System.Drawing.Color.DimGray
        Me.Label50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label50.Location = New System.Drawing.Point(12, 102)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 18)
        Me.Label50.TabIndex = 142
        Me.Label50.Text = "Grup (3)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'G2
        '
        Me.G2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.G2.Location = New System.Drawing.Point(126, 78)
        Me.G2.MaxLength = 50
        Me.G2.Name = "G2"
        Me.G2.Size = New System.Drawing.Size(159, 23)
        Me.G2.TabIndex = 149
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label55.ForeColor = System.Drawing.Color.DimGray
        Me.Label55.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label55.Location = New System.Drawing.Point(12, 127)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(62, 18)
        Me.Label55.TabIndex = 143
        Me.Label55.Text = "Grup (4)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'G1
        '
        Me.G1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.G1.Location = New System.Drawing.Point(126, 54)
        Me.G1.MaxLength = 50
        Me.G1.Name = "G1"
        Me.G1.Size = New System.Drawing.Size(159, 23)
        Me.G1.TabIndex = 148
        '
        'Button50
        '
        Me.Button50.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button50.Appearance.Options.UseForeColor = True
        Me.Button50.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button50.Location = New System.Drawing.Point(288, 54)
        Me.Button50.LookAndFeel.SkinName = "Lilian"
        Me.Button50.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(22, 23)
        Me.Button50.TabIndex = 144
        Me.Button50.Text = "..."
        '
        'Button53
        '
        Me.Button53.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button53.Appearance.Options.UseForeColor = True
        Me.Button53.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button53.Location = New System.Drawing.Point(288, 125)
        Me.Button53.LookAndFeel.SkinName = "Lilian"
        Me.Button53.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(22, 23)
        Me.Button53.TabIndex = 147
        Me.Button53.Text = "..."
        '
        'Button51
        '
        Me.Button51.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button51.Appearance.Options.UseForeColor = True
        Me.Button51.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button51.Location = New System.Drawing.Point(288, 78)
        Me.Button51.LookAndFeel.SkinName = "Lilian"
        Me.Button51.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(22, 23)
        Me.Button51.TabIndex = 145
        Me.Button51.Text = "..."
        '
        'Button52
        '
        Me.Button52.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button52.Appearance.Options.UseForeColor = True
        Me.Button52.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button52.Location = New System.Drawing.Point(288, 102)
        Me.Button52.LookAndFeel.SkinName = "Lilian"
        Me.Button52.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(22, 23)
        Me.Button52.TabIndex = 146
        Me.Button52.Text = "..."
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(9, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 16)
        Me.Label4.TabIndex = 77
        Me.Label4.Text = "Cari Kod Aralığı"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox6.ForeColor = System.Drawing.Color.Red
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(350, 182)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(80, 24)
        Me.ComboBox6.TabIndex = 164
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(280, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 16)
        Me.Label8.TabIndex = 163
        Me.Label8.Text = "Fat.Biçimi"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(442, 384)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(163, 17)
        Me.CheckBox1.TabIndex = 162
        Me.CheckBox1.Text = "Hareket Özel Kodlarını Kullan"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.L_5)
        Me.GroupBox4.Controls.Add(Me.L_4)
        Me.GroupBox4.Controls.Add(Me.L_3)
        Me.GroupBox4.Controls.Add(Me.L_2)
        Me.GroupBox4.Controls.Add(Me.L_1)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.ComboBox4)
        Me.GroupBox4.Controls.Add(Me.ComboBox3)
        Me.GroupBox4.Controls.Add(Me.ComboBox2)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox4.Location = New System.Drawing.Point(436, 403)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(615, 131)
        Me.GroupBox4.TabIndex = 161
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Hareket Özel Kodları"
        Me.GroupBox4.Visible = False
        '
        'L_5
        '
        Me.L_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_5.Location = New System.Drawing.Point(9, 100)
        Me.L_5.Name = "L_5"
        Me.L_5.Size = New System.Drawing.Size(178, 18)
        Me.L_5.TabIndex = 119
        Me.L_5.Text = "5. Hareket Özel Kod Adı"
        Me.L_5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_4
        '
        Me.L_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_4.Location = New System.Drawing.Point(9, 79)
        Me.L_4.Name = "L_4"
        Me.L_4.Size = New System.Drawing.Size(178, 18)
        Me.L_4.TabIndex = 118
        Me.L_4.Text = "4. Hareket Özel Kod Adı"
        Me.L_4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_3
        '
        Me.L_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_3.Location = New System.Drawing.Point(9, 58)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(178, 18)
        Me.L_3.TabIndex = 117
        Me.L_3.Text = "3. Hareket Özel Kod Adı"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_2
        '
        Me.L_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_2.Location = New System.Drawing.Point(9, 37)
        Me.L_2.Name = "L_2"
        Me.L_2.Size = New System.Drawing.Size(178, 18)
        Me.L_2.TabIndex = 116
        Me.L_2.Text = "2. Hareket Özel Kod Adı"
        Me.L_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_1
        '
        Me.L_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_1.Location = New System.Drawing.Point(9, 16)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(178, 18)
        Me.L_1.TabIndex = 115
        Me.L_1.Text = "1. Hareket Özel Kod Adı"
        Me.L_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(193, 103)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(415, 21)
        Me.ComboBox5.TabIndex = 102
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(193, 82)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(415, 21)
        Me.ComboBox4.TabIndex = 101
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(193, 58)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(415, 24)
        Me.ComboBox3.TabIndex = 100
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(193, 37)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(415, 21)
        Me.ComboBox2.TabIndex = 99
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(193, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(415, 21)
        Me.ComboBox1.TabIndex = 98
        '
        'O_Combo
        '
        Me.O_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.O_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.O_Combo.ForeColor = System.Drawing.Color.Red
        Me.O_Combo.FormattingEnabled = True
        Me.O_Combo.Location = New System.Drawing.Point(120, 181)
        Me.O_Combo.Name = "O_Combo"
        Me.O_Combo.Size = New System.Drawing.Size(146, 24)
        Me.O_Combo.TabIndex = 160
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(12, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(109, 16)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Ödeme Planı"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'K_Combo
        '
        Me.K_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.K_Combo.Location = New System.Drawing.Point(120, 127)
        Me.K_Combo.Name = "K_Combo"
        Me.K_Combo.Size = New System.Drawing.Size(310, 24)
        Me.K_Combo.TabIndex = 158
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.ListBox2)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(16, 440)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(414, 125)
        Me.GroupBox3.TabIndex = 81
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Alış Türleri"
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(15, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(324, 18)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Alış Türleri"
        '
        'ListBox2
        '
        Me.ListBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox2.CheckOnClick = True
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(15, 41)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(393, 72)
        Me.ListBox2.TabIndex = 62
        '
        'Button6
        '
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Location = New System.Drawing.Point(345, 13)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(31, 27)
        Me.Button6.TabIndex = 67
        Me.Button6.Text = "+"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Location = New System.Drawing.Point(376, 13)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(31, 27)
        Me.Button4.TabIndex = 68
        Me.Button4.Text = "-"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(16, 267)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 171)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Satış Türleri"
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(15, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(324, 18)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "Satış Türleri"
        '
        'ListBox1
        '
        Me.ListBox1.CheckOnClick = True
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(15, 38)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(393, 123)
        Me.ListBox1.TabIndex = 61
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Location = New System.Drawing.Point(345, 10)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(31, 27)
        Me.Button3.TabIndex = 63
        Me.Button3.Text = "+"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Location = New System.Drawing.Point(376, 10)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(31, 27)
        Me.Button5.TabIndex = 64
        Me.Button5.Text = "-"
        '
        'P_Combo
        '
        Me.P_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.P_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.P_Combo.ForeColor = System.Drawing.Color.Red
        Me.P_Combo.FormattingEnabled = True
        Me.P_Combo.Location = New System.Drawing.Point(120, 154)
        Me.P_Combo.Name = "P_Combo"
        Me.P_Combo.Size = New System.Drawing.Size(310, 24)
        Me.P_Combo.TabIndex = 76
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(12, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 16)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Personel"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(12, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 16)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Kullanıcı"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(12, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 16)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "Hareket Deposu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'T_Combo
        '
        Me.T_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.T_Combo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.T_Combo.ForeColor = System.Drawing.Color.Red
        Me.T_Combo.FormattingEnabled = True
        Me.T_Combo.Location = New System.Drawing.Point(120, 73)
        Me.T_Combo.Name = "T_Combo"
        Me.T_Combo.Size = New System.Drawing.Size(310, 24)
        Me.T_Combo.TabIndex = 65
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(12, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 13)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "Hareket Türü"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1077, 611)
        Me.TabControl1.TabIndex = 59
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1069, 585)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Rapor Ön İzleme"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1069, 585)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Rapor Tablo"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DGV1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1063, 531)
        Me.Panel2.TabIndex = 4
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBox8)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.SimpleButton8)
        Me.Panel1.Controls.Add(Me.HL_LISTE1)
        Me.Panel1.Controls.Add(Me.SimpleButton7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 534)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1063, 48)
        Me.Panel1.TabIndex = 2
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Location = New System.Drawing.Point(535, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(106, 21)
        Me.ComboBox8.TabIndex = 252
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(535, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(106, 15)
        Me.Label19.TabIndex = 251
        Me.Label19.Text = "Sipariş Türü"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseFont = True
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Image = My.Resources.Resources.devam
        Me.SimpleButton8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton8.Location = New System.Drawing.Point(647, 5)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(108, 40)
        Me.SimpleButton8.TabIndex = 250
        Me.SimpleButton8.Text = "Sipariş Oluştur"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseFont = True
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.Image = CType(resources.GetObject("SimpleButton7.Image"), System.Drawing.Image)
        Me.SimpleButton7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton7.Location = New System.Drawing.Point(962, 5)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(95, 40)
        Me.SimpleButton7.TabIndex = 57
        Me.SimpleButton7.Tag = "0"
        Me.SimpleButton7.Text = "Ka&pat"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SU_MenuItem7, Me.SU_MenuItem8, Me.SU_MenuItem9})
        '
        'SU_MenuItem7
        '
        Me.SU_MenuItem7.Index = 0
        Me.SU_MenuItem7.Text = "Stok Hareket Listesi"
        '
        'SU_MenuItem8
        '
        Me.SU_MenuItem8.Index = 1
        Me.SU_MenuItem8.Text = "Sipariş Hareket Listesi"
        '
        'SU_MenuItem9
        '
        Me.SU_MenuItem9.Index = 2
        Me.SU_MenuItem9.Text = "Sorulan Ürünler"
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(708, 379)
        Me.CbMs1.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(336, 25)
        Me.CbMs1.TabIndex = 228
        '
        'CbM_Depo
        '
        Me.CbM_Depo.AllowDrop = True
        Me.CbM_Depo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo.BackColor = System.Drawing.Color.White
        Me.CbM_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo.Location = New System.Drawing.Point(120, 99)
        Me.CbM_Depo.Margin = New System.Windows.Forms.Padding(4)
        Me.CbM_Depo.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo.Name = "CbM_Depo"
        Me.CbM_Depo.Size = New System.Drawing.Size(310, 25)
        Me.CbM_Depo.TabIndex = 216
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(120, 211)
        Me.CbM_Sube.Margin = New System.Windows.Forms.Padding(4)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(310, 25)
        Me.CbM_Sube.TabIndex = 213
        '
        'TbSaat2
        '
        Me.TbSaat2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat2.BackColor = System.Drawing.Color.White
        Me.TbSaat2.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat2.Location = New System.Drawing.Point(337, 49)
        Me.TbSaat2.Name = "TbSaat2"
        Me.TbSaat2.Size = New System.Drawing.Size(74, 24)
        Me.TbSaat2.TabIndex = 183
        '
        'TbSaat1
        '
        Me.TbSaat1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat1.BackColor = System.Drawing.Color.White
        Me.TbSaat1.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat1.Location = New System.Drawing.Point(120, 52)
        Me.TbSaat1.Name = "TbSaat1"
        Me.TbSaat1.Size = New System.Drawing.Size(74, 21)
        Me.TbSaat1.TabIndex = 182
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(113, 179)
        Me.CbMs2.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(486, 25)
        Me.CbMs2.TabIndex = 197
        '
        'Tmetin4
        '
        Me.Tmetin4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin4.BackColor = System.Drawing.Color.White
        Me.Tmetin4.Location = New System.Drawing.Point(319, 13)
        Me.Tmetin4.Name = "Tmetin4"
        Me.Tmetin4.Size = New System.Drawing.Size(253, 24)
        Me.Tmetin4.TabIndex = 179
        '
        'Tmetin3
        '
        Me.Tmetin3.BackColor = System.Drawing.Color.White
        Me.Tmetin3.Location = New System.Drawing.Point(126, 13)
        Me.Tmetin3.Name = "Tmetin3"
        Me.Tmetin3.Size = New System.Drawing.Size(159, 24)
        Me.Tmetin3.TabIndex = 78
        '
        'Tmetin1
        '
        Me.Tmetin1.BackColor = System.Drawing.Color.White
        Me.Tmetin1.Location = New System.Drawing.Point(126, 13)
        Me.Tmetin1.Name = "Tmetin1"
        Me.Tmetin1.Size = New System.Drawing.Size(159, 24)
        Me.Tmetin1.TabIndex = 78
        '
        'Tmetin2
        '
        Me.Tmetin2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tmetin2.BackColor = System.Drawing.Color.White
        Me.Tmetin2.Location = New System.Drawing.Point(319, 11)
        Me.Tmetin2.Name = "Tmetin2"
        Me.Tmetin2.Size = New System.Drawing.Size(253, 24)
        Me.Tmetin2.TabIndex = 79
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(337, 24)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih2.TabIndex = 70
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(120, 24)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(93, 23)
        Me.TbTarih1.TabIndex = 69
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Margin = New System.Windows.Forms.Padding(4)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(1063, 531)
        Me.DGV1.TabIndex = 1
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'YAYINCI
        '
        Me.YAYINCI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YAYINCI.BackColor = System.Drawing.Color.White
        Me.YAYINCI.ForeColor = System.Drawing.Color.DimGray
        Me.YAYINCI.Location = New System.Drawing.Point(0, 4)
        Me.YAYINCI.Name = "YAYINCI"
        Me.YAYINCI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YAYINCI.Size = New System.Drawing.Size(587, 23)
        Me.YAYINCI.TabIndex = 193
        '
        'YAZAR
        '
        Me.YAZAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YAZAR.BackColor = System.Drawing.Color.White
        Me.YAZAR.ForeColor = System.Drawing.Color.DimGray
        Me.YAZAR.Location = New System.Drawing.Point(0, 28)
        Me.YAZAR.Name = "YAZAR"
        Me.YAZAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YAZAR.Size = New System.Drawing.Size(587, 23)
        Me.YAZAR.TabIndex = 194
        '
        'SGruplar1
        '
        Me.SGruplar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.Enabled = False
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(6, 57)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(602, 95)
        Me.SGruplar1.TabIndex = 177
        '
        'CGrp
        '
        Me.CGrp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CGrp.BackColor = System.Drawing.Color.White
        Me.CGrp.G1_Id = CType(0, Long)
        Me.CGrp.G1_Text = ""
        Me.CGrp.G2_Id = CType(0, Long)
        Me.CGrp.G2_Text = ""
        Me.CGrp.G3_Id = CType(0, Long)
        Me.CGrp.G3_Text = ""
        Me.CGrp.G4_Id = CType(0, Long)
        Me.CGrp.G4_Text = ""
        Me.CGrp.Location = New System.Drawing.Point(316, 54)
        Me.CGrp.Margin = New System.Windows.Forms.Padding(4)
        Me.CGrp.Name = "CGrp"
        Me.CGrp.Size = New System.Drawing.Size(292, 98)
        Me.CGrp.SQL_IN = ""
        Me.CGrp.TabIndex = 155
        '
        'HL_LISTE1
        '
        Me.HL_LISTE1.BackColor = System.Drawing.Color.White
        Me.HL_LISTE1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.HL_LISTE1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE1.Location = New System.Drawing.Point(5, 15)
        Me.HL_LISTE1.Name = "HL_LISTE1"
        Me.HL_LISTE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE1.Size = New System.Drawing.Size(524, 24)
        Me.HL_LISTE1.TabIndex = 63
        '
        'rapor_fatura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1077, 611)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "rapor_fatura"
        Me.Text = "Fatura Listesi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.PNL_YazarYayin.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
