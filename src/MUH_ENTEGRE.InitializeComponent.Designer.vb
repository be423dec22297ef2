Partial Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MUH_ENTEGRE))
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CB_Entegre = New System.Windows.Forms.ComboBox()
        Me.TN_DovizKur = New eyaz.TNsayi()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.CHB_FisEntegre = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.CB_FatTur = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CB_Gunsay = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.XGrid2 = New eyaz.XGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.XGrid3 = New eyaz.XGrid()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.XGrid4 = New eyaz.XGrid()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.XGrid5 = New eyaz.XGrid()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.XGrid6 = New eyaz.XGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.XGrid7 = New eyaz.XGrid()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.XGrid8 = New eyaz.XGrid()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.XGrid9 = New eyaz.XGrid()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.XGrid10 = New eyaz.XGrid()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.XGrid11 = New eyaz.XGrid()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.XGrid12 = New eyaz.XGrid()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.XGrid13 = New eyaz.XGrid()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.XGrid14 = New eyaz.XGrid()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSM_Kaynak = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Muhasebe = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntegrasyonuİptelEtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DGV_Hata = New eyaz.XGrid()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(1031, 6)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(80, 61)
        Me.B_CIK.TabIndex = 13
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.Image = CType(resources.GetObject("B_KAYIT.Image"), System.Drawing.Image)
        Me.B_KAYIT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_KAYIT.Location = New System.Drawing.Point(9, 6)
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(124, 61)
        Me.B_KAYIT.TabIndex = 12
        Me.B_KAYIT.Text = "&Entegrasyona Başla"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 20)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Bitiş Tarihi"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Başlangıç Tarihi"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.CB_Entegre)
        Me.GroupBox1.Controls.Add(Me.TN_DovizKur)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.CHB_FisEntegre)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.CB_FatTur)
        Me.GroupBox1.Controls.Add(Me.ComboBox6)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Controls.Add(Me.TbTarih2)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Controls.Add(Me.TbTarih1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(480, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(627, 175)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem Kriterleri"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(7, 150)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 19)
        Me.Label32.TabIndex = 155
        Me.Label32.Text = "Entegrasyon"
        '
        'CB_Entegre
        '
        Me.CB_Entegre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Entegre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Entegre.Location = New System.Drawing.Point(119, 147)
        Me.CB_Entegre.Name = "CB_Entegre"
        Me.CB_Entegre.Size = New System.Drawing.Size(425, 24)
        Me.CB_Entegre.TabIndex = 154
        '
        'TN_DovizKur
        '
        Me.TN_DovizKur.BackColor = System.Drawing.Color.White
        Me.TN_DovizKur.Location = New System.Drawing.Point(327, 68)
        Me.TN_DovizKur.Name = "TN_DovizKur"
        Me.TN_DovizKur.Size = New System.Drawing.Size(114, 22)
        Me.TN_DovizKur.TabIndex = 153
        Me.TN_DovizKur.Visible = False
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(234, 68)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 20)
        Me.Label30.TabIndex = 152
        Me.Label30.Text = "Döviz Kuru"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Visible = False
        '
        'CHB_FisEntegre
        '
        Me.CHB_FisEntegre.AutoSize = True
        Me.CHB_FisEntegre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.CHB_FisEntegre.ForeColor = System.Drawing.Color.Black
        Me.CHB_FisEntegre.Location = New System.Drawing.Point(226, 44)
        Me.CHB_FisEntegre.Name = "CHB_FisEntegre"
        Me.CHB_FisEntegre.Size = New System.Drawing.Size(81, 17)
        Me.CHB_FisEntegre.TabIndex = 151
        Me.CHB_FisEntegre.Text = "CheckBox1"
        Me.CHB_FisEntegre.UseVisualStyleBackColor = True
        Me.CHB_FisEntegre.Visible = False
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(7, 123)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(99, 19)
        Me.Label29.TabIndex = 150
        Me.Label29.Text = "Fatura Grubu"
        '
        'CB_FatTur
        '
        Me.CB_FatTur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_FatTur.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_FatTur.Location = New System.Drawing.Point(119, 120)
        Me.CB_FatTur.Name = "CB_FatTur"
        Me.CB_FatTur.Size = New System.Drawing.Size(425, 24)
        Me.CB_FatTur.TabIndex = 149
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox6.Location = New System.Drawing.Point(119, 14)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(425, 23)
        Me.ComboBox6.TabIndex = 148
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 147
        Me.Label10.Text = "İşlem Türleri"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(553, 19)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(68, 149)
        Me.SimpleButton1.TabIndex = 146
        Me.SimpleButton1.Text = "&Bul"
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(119, 68)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(100, 23)
        Me.TbTarih2.TabIndex = 53
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox3.Location = New System.Drawing.Point(119, 94)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(425, 23)
        Me.ComboBox3.TabIndex = 145
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(119, 41)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(100, 23)
        Me.TbTarih1.TabIndex = 52
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 16)
        Me.Label7.TabIndex = 144
        Me.Label7.Text = "Şube"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CB_Gunsay)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.ComboBox8)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.ComboBox7)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.ComboBox5)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(465, 175)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Entegrasyon Parametreleri"
        '
        'CB_Gunsay
        '
        Me.CB_Gunsay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Gunsay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Gunsay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_Gunsay.Location = New System.Drawing.Point(144, 136)
        Me.CB_Gunsay.Name = "CB_Gunsay"
        Me.CB_Gunsay.Size = New System.Drawing.Size(303, 23)
        Me.CB_Gunsay.TabIndex = 60
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(2, 137)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(136, 20)
        Me.Label28.TabIndex = 59
        Me.Label28.Text = "Entegre Periyodu"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox8.Location = New System.Drawing.Point(144, 108)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(303, 23)
        Me.ComboBox8.TabIndex = 58
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(2, 109)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(135, 20)
        Me.Label21.TabIndex = 57
        Me.Label21.Text = "Entegre Türü"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox7.Location = New System.Drawing.Point(144, 78)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(303, 23)
        Me.ComboBox7.TabIndex = 56
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(2, 79)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(135, 20)
        Me.Label20.TabIndex = 55
        Me.Label20.Text = "Entegre Kontrol"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(144, 49)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(303, 23)
        Me.ComboBox5.TabIndex = 53
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(2, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 26)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "Entegrasyon Şablonu"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(2, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 24)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "Fiş Satırlarının Birleştirilmesi"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox2.Location = New System.Drawing.Point(144, 19)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(303, 23)
        Me.ComboBox2.TabIndex = 51
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(13, 185)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(222, 24)
        Me.Label8.TabIndex = 145
        Me.Label8.Text = "Kasa / Banka / Çek-Senet Fiş Açıklamaları"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.ComboBox4.Location = New System.Drawing.Point(223, 185)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(801, 24)
        Me.ComboBox4.TabIndex = 146
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 576)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1114, 75)
        Me.Panel1.TabIndex = 147
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Location = New System.Drawing.Point(136, 39)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(47, 28)
        Me.SimpleButton3.TabIndex = 148
        Me.SimpleButton3.Text = "- Bırak"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(136, 6)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(47, 30)
        Me.SimpleButton2.TabIndex = 147
        Me.SimpleButton2.Text = "+ Seç"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Location = New System.Drawing.Point(187, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(840, 71)
        Me.GroupBox4.TabIndex = 52
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Açıklamalar"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.HotPink
        Me.Label26.ForeColor = System.Drawing.Color.HotPink
        Me.Label26.Location = New System.Drawing.Point(597, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(21, 13)
        Me.Label26.TabIndex = 17
        Me.Label26.Text = "XX"
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(617, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(217, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.SlateBlue
        Me.Label24.ForeColor = System.Drawing.Color.SlateBlue
        Me.Label24.Location = New System.Drawing.Point(597, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(21, 13)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "XX"
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(617, 36)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(217, 13)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Turquoise
        Me.Label22.ForeColor = System.Drawing.Color.Turquoise
        Me.Label22.Location = New System.Drawing.Point(597, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 13
        Me.Label22.Text = "XX"
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(617, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(217, 13)
        Me.Label23.TabIndex = 12
        Me.Label23.Text = "İşlem Hesabı Karşılığı Olmayan Evraklar"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LawnGreen
        Me.Label1.ForeColor = System.Drawing.Color.LawnGreen
        Me.Label1.Location = New System.Drawing.Point(300, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "XX"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(327, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Komisyon Hesabı Karşılığı Olmayan Evraklar"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Olive
        Me.Label6.ForeColor = System.Drawing.Color.Olive
        Me.Label6.Location = New System.Drawing.Point(300, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "XX"
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(327, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(254, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Müstahsil Kesintileri Karşılığı Olmayan Evraklar"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Green
        Me.Label15.ForeColor = System.Drawing.Color.Green
        Me.Label15.Location = New System.Drawing.Point(300, 20)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "XX"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Magenta
        Me.Label16.ForeColor = System.Drawing.Color.Magenta
        Me.Label16.Location = New System.Drawing.Point(6, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "XX"
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(327, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(254, 13)
        Me.Label17.TabIndex = 5
        Me.Label17.Text = "Stok Muhasebe Karşılığı Olmayan Evraklar"
        '
        'Label18
        '
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(29, 53)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(250, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Kdv Oranı Olmayan Evraklar"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Yellow
        Me.Label14.ForeColor = System.Drawing.Color.Yellow
        Me.Label14.Location = New System.Drawing.Point(6, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "XX"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Red
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(6, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "XX"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(29, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(258, 13)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Cari Muhasebe Karşılığı Olmayan Evraklar"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(29, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(250, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Daha Önce Muhasebeleşmiş Evraklar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.ComboBox4)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1114, 220)
        Me.Panel2.TabIndex = 148
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 220)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1114, 356)
        Me.Panel3.TabIndex = 150
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabControl2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1114, 356)
        Me.Panel4.TabIndex = 52
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1114, 356)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.XGrid1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Alış Faturaları"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(3, 3)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1100, 324)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.XGrid2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Satış Faturaları"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(3, 3)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1100, 324)
        Me.XGrid2.TabIndex = 1
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.XGrid3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Kasa İşlemleri"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'XGrid3
        '
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid3.Location = New System.Drawing.Point(0, 0)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid3.TabIndex = 2
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.XGrid4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Banka İşlemleri"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'XGrid4
        '
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid4.Location = New System.Drawing.Point(0, 0)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid4.TabIndex = 1
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.XGrid5)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage7.TabIndex = 4
        Me.TabPage7.Text = "Çek / Senet İşlemleri"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'XGrid5
        '
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid5.Location = New System.Drawing.Point(0, 0)
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid5.TabIndex = 2
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = 0
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGrid6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "Borç / Alacak Dekontları"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'XGrid6
        '
        Me.XGrid6.BackColor = System.Drawing.Color.White
        Me.XGrid6.DataSource = Nothing
        Me.XGrid6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid6.Location = New System.Drawing.Point(0, 0)
        Me.XGrid6.Name = "XGrid6"
        Me.XGrid6.RowCount = 0
        Me.XGrid6.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid6.TabIndex = 1
        Me.XGrid6.X_RowCount = 0
        Me.XGrid6.X_Secili_Satir = 0
        Me.XGrid6.X_Secili_Sutun = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.XGrid7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "Alınan Serbest Meslek Makbuzu"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'XGrid7
        '
        Me.XGrid7.BackColor = System.Drawing.Color.White
        Me.XGrid7.DataSource = Nothing
        Me.XGrid7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid7.Location = New System.Drawing.Point(0, 0)
        Me.XGrid7.Name = "XGrid7"
        Me.XGrid7.RowCount = 0
        Me.XGrid7.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid7.TabIndex = 1
        Me.XGrid7.X_RowCount = 0
        Me.XGrid7.X_Secili_Satir = 0
        Me.XGrid7.X_Secili_Sutun = ""
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.XGrid8)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Cari Virman Fişleri"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'XGrid8
        '
        Me.XGrid8.BackColor = System.Drawing.Color.White
        Me.XGrid8.DataSource = Nothing
        Me.XGrid8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid8.Location = New System.Drawing.Point(0, 0)
        Me.XGrid8.Name = "XGrid8"
        Me.XGrid8.RowCount = 0
        Me.XGrid8.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid8.TabIndex = 2
        Me.XGrid8.X_RowCount = 0
        Me.XGrid8.X_Secili_Satir = 0
        Me.XGrid8.X_Secili_Sutun = ""
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.XGrid9)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Bordro"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'XGrid9
        '
        Me.XGrid9.BackColor = System.Drawing.Color.White
        Me.XGrid9.DataSource = Nothing
        Me.XGrid9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid9.Location = New System.Drawing.Point(3, 3)
        Me.XGrid9.Name = "XGrid9"
        Me.XGrid9.RowCount = 0
        Me.XGrid9.Size = New System.Drawing.Size(1100, 324)
        Me.XGrid9.TabIndex = 3
        Me.XGrid9.X_RowCount = 0
        Me.XGrid9.X_Secili_Satir = 0
        Me.XGrid9.X_Secili_Sutun = ""
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.XGrid10)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Gider Pusulası"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'XGrid10
        '
        Me.XGrid10.BackColor = System.Drawing.Color.White
        Me.XGrid10.DataSource = Nothing
        Me.XGrid10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid10.Location = New System.Drawing.Point(3, 3)
        Me.XGrid10.Name = "XGrid10"
        Me.XGrid10.RowCount = 0
        Me.XGrid10.Size = New System.Drawing.Size(1100, 324)
        Me.XGrid10.TabIndex = 4
        Me.XGrid10.X_RowCount = 0
        Me.XGrid10.X_Secili_Satir = 0
        Me.XGrid10.X_Secili_Sutun = ""
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.XGrid11)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Döviz Değerleme"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'XGrid11
        '
        Me.XGrid11.BackColor = System.Drawing.Color.White
        Me.XGrid11.DataSource = Nothing
        Me.XGrid11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid11.Location = New System.Drawing.Point(3, 3)
        Me.XGrid11.Name = "XGrid11"
        Me.XGrid11.RowCount = 0
        Me.XGrid11.Size = New System.Drawing.Size(1100, 324)
        Me.XGrid11.TabIndex = 1
        Me.XGrid11.X_RowCount = 0
        Me.XGrid11.X_Secili_Satir = 0
        Me.XGrid11.X_Secili_Sutun = ""
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.XGrid12)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage12.TabIndex = 11
        Me.TabPage12.Text = "Personel İşlemleri"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'XGrid12
        '
        Me.XGrid12.BackColor = System.Drawing.Color.White
        Me.XGrid12.DataSource = Nothing
        Me.XGrid12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid12.Location = New System.Drawing.Point(3, 3)
        Me.XGrid12.Name = "XGrid12"
        Me.XGrid12.RowCount = 0
        Me.XGrid12.Size = New System.Drawing.Size(1100, 324)
        Me.XGrid12.TabIndex = 1
        Me.XGrid12.X_RowCount = 0
        Me.XGrid12.X_Secili_Satir = 0
        Me.XGrid12.X_Secili_Sutun = ""
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.XGrid13)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage13.TabIndex = 12
        Me.TabPage13.Text = "Üretimden Giriş"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'XGrid13
        '
        Me.XGrid13.BackColor = System.Drawing.Color.White
        Me.XGrid13.DataSource = Nothing
        Me.XGrid13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid13.Location = New System.Drawing.Point(0, 0)
        Me.XGrid13.Name = "XGrid13"
        Me.XGrid13.RowCount = 0
        Me.XGrid13.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid13.TabIndex = 2
        Me.XGrid13.X_RowCount = 0
        Me.XGrid13.X_Secili_Satir = 0
        Me.XGrid13.X_Secili_Sutun = ""
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.XGrid14)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(1106, 330)
        Me.TabPage14.TabIndex = 13
        Me.TabPage14.Text = "Üretime Çıkış"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'XGrid14
        '
        Me.XGrid14.BackColor = System.Drawing.Color.White
        Me.XGrid14.DataSource = Nothing
        Me.XGrid14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid14.Location = New System.Drawing.Point(0, 0)
        Me.XGrid14.Name = "XGrid14"
        Me.XGrid14.RowCount = 0
        Me.XGrid14.Size = New System.Drawing.Size(1106, 330)
        Me.XGrid14.TabIndex = 3
        Me.XGrid14.X_RowCount = 0
        Me.XGrid14.X_Secili_Satir = 0
        Me.XGrid14.X_Secili_Sutun = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_Kaynak, Me.TSM_Muhasebe, Me.EntegrasyonuİptelEtToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(197, 70)
        '
        'TSM_Kaynak
        '
        Me.TSM_Kaynak.Name = "TSM_Kaynak"
        Me.TSM_Kaynak.Size = New System.Drawing.Size(196, 22)
        Me.TSM_Kaynak.Text = "Kaynak Belgeyi Göster"
        '
        'TSM_Muhasebe
        '
        Me.TSM_Muhasebe.Name = "TSM_Muhasebe"
        Me.TSM_Muhasebe.Size = New System.Drawing.Size(196, 22)
        Me.TSM_Muhasebe.Text = "Muhasebe Fişini Göster"
        '
        'EntegrasyonuİptelEtToolStripMenuItem
        '
        Me.EntegrasyonuİptelEtToolStripMenuItem.Name = "EntegrasyonuİptelEtToolStripMenuItem"
        Me.EntegrasyonuİptelEtToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.EntegrasyonuİptelEtToolStripMenuItem.Text = "Entegrasyonu İptal Et"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.DGV_Hata)
        Me.Panel5.Controls.Add(Me.SimpleButton4)
        Me.Panel5.Location = New System.Drawing.Point(204, 271)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(700, 300)
        Me.Panel5.TabIndex = 152
        Me.Panel5.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(16, 270)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(243, 13)
        Me.Label31.TabIndex = 153
        Me.Label31.Text = "Belge muhasebe entegrasyonu eşleştirme eksikleri"
        '
        'DGV_Hata
        '
        Me.DGV_Hata.BackColor = System.Drawing.Color.White
        Me.DGV_Hata.DataSource = Nothing
        Me.DGV_Hata.Dock = System.Windows.Forms.DockStyle.Top
        Me.DGV_Hata.Location = New System.Drawing.Point(0, 0)
        Me.DGV_Hata.Name = "DGV_Hata"
        Me.DGV_Hata.RowCount = 0
        Me.DGV_Hata.Size = New System.Drawing.Size(700, 259)
        Me.DGV_Hata.TabIndex = 152
        Me.DGV_Hata.X_RowCount = 0
        Me.DGV_Hata.X_Secili_Satir = 0
        Me.DGV_Hata.X_Secili_Sutun = ""
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Image = My.Resources.Resources.sil
        Me.SimpleButton4.Location = New System.Drawing.Point(629, 265)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(68, 32)
        Me.SimpleButton4.TabIndex = 147
        Me.SimpleButton4.Text = "&Gizle"
        '
        'MUH_ENTEGRE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1114, 651)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "MUH_ENTEGRE"
        Me.Text = " Muhasebe Entegrasyonu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
