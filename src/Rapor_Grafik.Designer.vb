Partial Class Rapor_Grafik
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rapor_Grafik))
        Dim SideBySideBarSeriesLabel1 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel2 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel3 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Dim SideBySideBarSeriesLabel4 As DevExpress.XtraCharts.SideBySideBarSeriesLabel = New DevExpress.XtraCharts.SideBySideBarSeriesLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CB_Doviz = New System.Windows.Forms.ComboBox()
        Me.TbSaat2 = New eyaz.TBSaat()
        Me.TbSaat1 = New eyaz.TBSaat()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CBM_StkTur = New eyaz.CbMs()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CbMs1 = New eyaz.CbMs()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.XGrid1 = New eyaz.XGrid()
        Me.ChartControl1 = New DevExpress.XtraCharts.ChartControl()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XGrid2 = New eyaz.XGrid()
        Me.ChartControl2 = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.XGrid3 = New eyaz.XGrid()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.XGrid4 = New eyaz.XGrid()
        Me.XGrid5 = New eyaz.XGrid()
        Me.ChartControl3 = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.XGrid14 = New eyaz.XGrid()
        Me.SplitContainer10 = New System.Windows.Forms.SplitContainer()
        Me.XGrid15 = New eyaz.XGrid()
        Me.XGrid16 = New eyaz.XGrid()
        Me.ChartControl4 = New DevExpress.XtraCharts.ChartControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.XGrid6 = New eyaz.XGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.XGrid7 = New eyaz.XGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.XGrid9 = New eyaz.XGrid()
        Me.XGrid11 = New eyaz.XGrid()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.SplitContainer7 = New System.Windows.Forms.SplitContainer()
        Me.XGrid10 = New eyaz.XGrid()
        Me.XGrid12 = New eyaz.XGrid()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.XGrid13 = New eyaz.XGrid()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.XGrid8 = New eyaz.XGrid()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.ChartControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage10.SuspendLayout()
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer9.Panel1.SuspendLayout()
        Me.SplitContainer9.Panel2.SuspendLayout()
        Me.SplitContainer9.SuspendLayout()
        CType(Me.SplitContainer10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer10.Panel1.SuspendLayout()
        Me.SplitContainer10.Panel2.SuspendLayout()
        Me.SplitContainer10.SuspendLayout()
        CType(Me.ChartControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7.Panel1.SuspendLayout()
        Me.SplitContainer7.Panel2.SuspendLayout()
        Me.SplitContainer7.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.CB_Doviz)
        Me.Panel2.Controls.Add(Me.TbSaat2)
        Me.Panel2.Controls.Add(Me.TbSaat1)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.CBM_StkTur)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.B_CIK)
        Me.Panel2.Controls.Add(Me.CbMs2)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.CbMs1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.SimpleButton2)
        Me.Panel2.Controls.Add(Me.SimpleButton1)
        Me.Panel2.Controls.Add(Me.TNsayi1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Ttextbox2)
        Me.Panel2.Controls.Add(Me.Ttextbox1)
        Me.Panel2.Controls.Add(Me.Label48)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button7)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1039, 100)
        Me.Panel2.TabIndex = 170
        '
        'CB_Doviz
        '
        Me.CB_Doviz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Doviz.FormattingEnabled = True
        Me.CB_Doviz.Location = New System.Drawing.Point(270, 38)
        Me.CB_Doviz.Name = "CB_Doviz"
        Me.CB_Doviz.Size = New System.Drawing.Size(149, 21)
        Me.CB_Doviz.TabIndex = 184
        '
        'TbSaat2
        '
        Me.TbSaat2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat2.BackColor = System.Drawing.Color.White
        Me.TbSaat2.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat2.Location = New System.Drawing.Point(190, 36)
        Me.TbSaat2.Name = "TbSaat2"
        Me.TbSaat2.Size = New System.Drawing.Size(74, 24)
        Me.TbSaat2.TabIndex = 183
        '
        'TbSaat1
        '
        Me.TbSaat1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbSaat1.BackColor = System.Drawing.Color.White
        Me.TbSaat1.ForeColor = System.Drawing.Color.DimGray
        Me.TbSaat1.Location = New System.Drawing.Point(87, 36)
        Me.TbSaat1.Name = "TbSaat1"
        Me.TbSaat1.Size = New System.Drawing.Size(74, 24)
        Me.TbSaat1.TabIndex = 182
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox2.Location = New System.Drawing.Point(6, 37)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox2.TabIndex = 180
        Me.CheckBox2.Text = "Saat Aralığı"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CBM_StkTur
        '
        Me.CBM_StkTur.AllowDrop = True
        Me.CBM_StkTur.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CBM_StkTur.BackColor = System.Drawing.Color.White
        Me.CBM_StkTur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CBM_StkTur.Location = New System.Drawing.Point(515, 68)
        Me.CBM_StkTur.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CBM_StkTur.Name = "CBM_StkTur"
        Me.CBM_StkTur.Size = New System.Drawing.Size(516, 25)
        Me.CBM_StkTur.TabIndex = 178
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(426, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 17)
        Me.Label11.TabIndex = 179
        Me.Label11.Text = "Stok Türleri"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.ImageOptions.Image = CType(resources.GetObject("B_CIK.ImageOptions.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(931, 6)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(102, 28)
        Me.B_CIK.TabIndex = 12
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "Ka&pat"
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(515, 37)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(515, 25)
        Me.CbMs2.TabIndex = 176
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(426, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 18)
        Me.Label1.TabIndex = 177
        Me.Label1.Text = "İşlem Türleri"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(87, 63)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(334, 25)
        Me.CbMs1.TabIndex = 161
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(3, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 18)
        Me.Label3.TabIndex = 175
        Me.Label3.Text = "Şubeler"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(856, 11)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(45, 17)
        Me.CheckBox1.TabIndex = 174
        Me.CheckBox1.Text = "Gez"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(805, 6)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(44, 25)
        Me.SimpleButton2.TabIndex = 173
        Me.SimpleButton2.Text = "&Durdur"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(755, 6)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(44, 25)
        Me.SimpleButton1.TabIndex = 172
        Me.SimpleButton1.Text = "&Başlat"
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi1.Location = New System.Drawing.Point(708, 7)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(41, 24)
        Me.TNsayi1.TabIndex = 171
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(627, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 18)
        Me.Label2.TabIndex = 170
        Me.Label2.Text = "Zamanlayıcı sn"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ttextbox2
        '
        Me.Ttextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox2.Location = New System.Drawing.Point(173, 9)
        Me.Ttextbox2.MinimumSize = New System.Drawing.Size(90, 23)
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.Size = New System.Drawing.Size(90, 23)
        Me.Ttextbox2.TabIndex = 169
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(85, 9)
        Me.Ttextbox1.MinimumSize = New System.Drawing.Size(90, 23)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(90, 23)
        Me.Ttextbox1.TabIndex = 168
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label48.Location = New System.Drawing.Point(3, 9)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(69, 18)
        Me.Label48.TabIndex = 159
        Me.Label48.Text = "Tarih Aralığı"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button2
        '
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(270, 4)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 28)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "&Bul"
        '
        'Button7
        '
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.ImageOptions.Image = CType(resources.GetObject("Button7.ImageOptions.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(546, 4)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(68, 28)
        Me.Button7.TabIndex = 167
        Me.Button7.Text = "&Yıllık"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImageOptions.Image = CType(resources.GetObject("Button3.ImageOptions.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(346, 4)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(92, 28)
        Me.Button3.TabIndex = 162
        Me.Button3.Text = "&Günlük"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.ImageOptions.Image = CType(resources.GetObject("Button5.ImageOptions.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(446, 4)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(92, 28)
        Me.Button5.TabIndex = 164
        Me.Button5.Text = "&Aylık"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 100)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1039, 526)
        Me.TabControl1.TabIndex = 171
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Şube Satışları (Döv)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.XGrid1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.ChartControl1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CB_IS_SUBE)
        Me.SplitContainer1.Size = New System.Drawing.Size(1025, 494)
        Me.SplitContainer1.SplitterDistance = 378
        Me.SplitContainer1.SplitterWidth = 8
        Me.SplitContainer1.TabIndex = 0
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(378, 494)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'ChartControl1
        '
        Me.ChartControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl1.Legend.Name = "Default Legend"
        Me.ChartControl1.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        SideBySideBarSeriesLabel1.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChartControl1.SeriesTemplate.Label = SideBySideBarSeriesLabel1
        Me.ChartControl1.Size = New System.Drawing.Size(639, 494)
        Me.ChartControl1.TabIndex = 214
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(-19, -17)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(84, 21)
        Me.CB_IS_SUBE.TabIndex = 213
        Me.CB_IS_SUBE.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SplitContainer2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ürün Gruplu Satışlar"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Panel2.Controls.Add(Me.ChartControl2)
        Me.SplitContainer2.Size = New System.Drawing.Size(1025, 494)
        Me.SplitContainer2.SplitterDistance = 470
        Me.SplitContainer2.SplitterWidth = 8
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.XGrid2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(470, 494)
        Me.Panel3.TabIndex = 1
        '
        'XGrid2
        '
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 0)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(470, 494)
        Me.XGrid2.TabIndex = 1
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'ChartControl2
        '
        Me.ChartControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl2.Legend.Name = "Default Legend"
        Me.ChartControl2.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl2.Name = "ChartControl2"
        Me.ChartControl2.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        SideBySideBarSeriesLabel2.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChartControl2.SeriesTemplate.Label = SideBySideBarSeriesLabel2
        Me.ChartControl2.Size = New System.Drawing.Size(547, 494)
        Me.ChartControl2.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.SplitContainer3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Şube Tahsilat Dağılımı  (Döv)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer4)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer3.Panel2.Controls.Add(Me.ChartControl3)
        Me.SplitContainer3.Size = New System.Drawing.Size(1031, 500)
        Me.SplitContainer3.SplitterDistance = 341
        Me.SplitContainer3.SplitterWidth = 8
        Me.SplitContainer3.TabIndex = 0
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.XGrid3)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.SplitContainer5)
        Me.SplitContainer4.Size = New System.Drawing.Size(341, 500)
        Me.SplitContainer4.SplitterDistance = 327
        Me.SplitContainer4.TabIndex = 0
        '
        'XGrid3
        '
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid3.Location = New System.Drawing.Point(0, 0)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(341, 327)
        Me.XGrid3.TabIndex = 1
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.XGrid4)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.XGrid5)
        Me.SplitContainer5.Size = New System.Drawing.Size(341, 169)
        Me.SplitContainer5.SplitterDistance = 194
        Me.SplitContainer5.TabIndex = 0
        '
        'XGrid4
        '
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid4.Location = New System.Drawing.Point(0, 0)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(194, 169)
        Me.XGrid4.TabIndex = 2
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'XGrid5
        '
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid5.Location = New System.Drawing.Point(0, 0)
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.Size = New System.Drawing.Size(143, 169)
        Me.XGrid5.TabIndex = 3
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = 0
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'ChartControl3
        '
        Me.ChartControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl3.Legend.Name = "Default Legend"
        Me.ChartControl3.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl3.Name = "ChartControl3"
        Me.ChartControl3.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        SideBySideBarSeriesLabel3.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChartControl3.SeriesTemplate.Label = SideBySideBarSeriesLabel3
        Me.ChartControl3.Size = New System.Drawing.Size(682, 500)
        Me.ChartControl3.TabIndex = 1
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.SplitContainer8)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Şube Ödeme Dağılımı  (Döv)"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'SplitContainer8
        '
        Me.SplitContainer8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.Controls.Add(Me.SplitContainer9)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.Controls.Add(Me.ChartControl4)
        Me.SplitContainer8.Size = New System.Drawing.Size(1031, 500)
        Me.SplitContainer8.SplitterDistance = 343
        Me.SplitContainer8.TabIndex = 0
        '
        'SplitContainer9
        '
        Me.SplitContainer9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer9.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer9.Name = "SplitContainer9"
        Me.SplitContainer9.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer9.Panel1
        '
        Me.SplitContainer9.Panel1.Controls.Add(Me.XGrid14)
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.Controls.Add(Me.SplitContainer10)
        Me.SplitContainer9.Size = New System.Drawing.Size(343, 500)
        Me.SplitContainer9.SplitterDistance = 295
        Me.SplitContainer9.TabIndex = 0
        '
        'XGrid14
        '
        Me.XGrid14.BackColor = System.Drawing.Color.White
        Me.XGrid14.DataSource = Nothing
        Me.XGrid14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid14.Location = New System.Drawing.Point(0, 0)
        Me.XGrid14.Name = "XGrid14"
        Me.XGrid14.RowCount = 0
        Me.XGrid14.Size = New System.Drawing.Size(343, 295)
        Me.XGrid14.TabIndex = 2
        Me.XGrid14.X_RowCount = 0
        Me.XGrid14.X_Secili_Satir = 0
        Me.XGrid14.X_Secili_Sutun = ""
        '
        'SplitContainer10
        '
        Me.SplitContainer10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer10.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer10.Name = "SplitContainer10"
        '
        'SplitContainer10.Panel1
        '
        Me.SplitContainer10.Panel1.Controls.Add(Me.XGrid15)
        '
        'SplitContainer10.Panel2
        '
        Me.SplitContainer10.Panel2.Controls.Add(Me.XGrid16)
        Me.SplitContainer10.Size = New System.Drawing.Size(343, 201)
        Me.SplitContainer10.SplitterDistance = 200
        Me.SplitContainer10.TabIndex = 0
        '
        'XGrid15
        '
        Me.XGrid15.BackColor = System.Drawing.Color.White
        Me.XGrid15.DataSource = Nothing
        Me.XGrid15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid15.Location = New System.Drawing.Point(0, 0)
        Me.XGrid15.Name = "XGrid15"
        Me.XGrid15.RowCount = 0
        Me.XGrid15.Size = New System.Drawing.Size(200, 201)
        Me.XGrid15.TabIndex = 3
        Me.XGrid15.X_RowCount = 0
        Me.XGrid15.X_Secili_Satir = 0
        Me.XGrid15.X_Secili_Sutun = ""
        '
        'XGrid16
        '
        Me.XGrid16.BackColor = System.Drawing.Color.White
        Me.XGrid16.DataSource = Nothing
        Me.XGrid16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid16.Location = New System.Drawing.Point(0, 0)
        Me.XGrid16.Name = "XGrid16"
        Me.XGrid16.RowCount = 0
        Me.XGrid16.Size = New System.Drawing.Size(139, 201)
        Me.XGrid16.TabIndex = 4
        Me.XGrid16.X_RowCount = 0
        Me.XGrid16.X_Secili_Satir = 0
        Me.XGrid16.X_Secili_Sutun = ""
        '
        'ChartControl4
        '
        Me.ChartControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartControl4.Legend.Name = "Default Legend"
        Me.ChartControl4.Location = New System.Drawing.Point(0, 0)
        Me.ChartControl4.Name = "ChartControl4"
        Me.ChartControl4.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        SideBySideBarSeriesLabel4.LineVisibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.ChartControl4.SeriesTemplate.Label = SideBySideBarSeriesLabel4
        Me.ChartControl4.Size = New System.Drawing.Size(684, 500)
        Me.ChartControl4.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.XGrid6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Satış Ortalamaları"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'XGrid6
        '
        Me.XGrid6.BackColor = System.Drawing.Color.White
        Me.XGrid6.DataSource = Nothing
        Me.XGrid6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid6.Location = New System.Drawing.Point(0, 0)
        Me.XGrid6.Name = "XGrid6"
        Me.XGrid6.RowCount = 0
        Me.XGrid6.Size = New System.Drawing.Size(1031, 500)
        Me.XGrid6.TabIndex = 2
        Me.XGrid6.X_RowCount = 0
        Me.XGrid6.X_Secili_Satir = 0
        Me.XGrid6.X_Secili_Sutun = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.XGrid7)
        Me.TabPage5.Controls.Add(Me.Panel1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Kar"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'XGrid7
        '
        Me.XGrid7.BackColor = System.Drawing.Color.White
        Me.XGrid7.DataSource = Nothing
        Me.XGrid7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid7.Location = New System.Drawing.Point(0, 44)
        Me.XGrid7.Name = "XGrid7"
        Me.XGrid7.RowCount = 0
        Me.XGrid7.Size = New System.Drawing.Size(1031, 456)
        Me.XGrid7.TabIndex = 3
        Me.XGrid7.X_RowCount = 0
        Me.XGrid7.X_Secili_Satir = 0
        Me.XGrid7.X_Secili_Sutun = ""
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.ComboBox10)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.SimpleButton5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1031, 44)
        Me.Panel1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(901, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 17)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "0"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(901, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 18)
        Me.Label9.TabIndex = 192
        Me.Label9.Text = "Ortalama (%) Kar"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox10
        '
        Me.ComboBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox10.ItemHeight = 15
        Me.ComboBox10.Items.AddRange(New Object() {"İlk Giren İlk Çıkar", "Son Giren İlk Çıkar"})
        Me.ComboBox10.Location = New System.Drawing.Point(142, 9)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(636, 23)
        Me.ComboBox10.TabIndex = 191
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(4, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(132, 18)
        Me.Label8.TabIndex = 176
        Me.Label8.Text = "Maliyet Değerini Seçiniz"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.ImageOptions.Image = CType(resources.GetObject("SimpleButton5.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton5.Location = New System.Drawing.Point(784, 3)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(99, 35)
        Me.SimpleButton5.TabIndex = 16
        Me.SimpleButton5.Text = "&Bul"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.SplitContainer6)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Açık Hesap Satışlar"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer6.Name = "SplitContainer6"
        Me.SplitContainer6.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.Controls.Add(Me.XGrid9)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.Controls.Add(Me.XGrid11)
        Me.SplitContainer6.Size = New System.Drawing.Size(1031, 500)
        Me.SplitContainer6.SplitterDistance = 235
        Me.SplitContainer6.TabIndex = 0
        '
        'XGrid9
        '
        Me.XGrid9.BackColor = System.Drawing.Color.White
        Me.XGrid9.DataSource = Nothing
        Me.XGrid9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid9.Location = New System.Drawing.Point(0, 0)
        Me.XGrid9.Name = "XGrid9"
        Me.XGrid9.RowCount = 0
        Me.XGrid9.Size = New System.Drawing.Size(1031, 235)
        Me.XGrid9.TabIndex = 3
        Me.XGrid9.X_RowCount = 0
        Me.XGrid9.X_Secili_Satir = 0
        Me.XGrid9.X_Secili_Sutun = ""
        '
        'XGrid11
        '
        Me.XGrid11.BackColor = System.Drawing.Color.White
        Me.XGrid11.DataSource = Nothing
        Me.XGrid11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid11.Location = New System.Drawing.Point(0, 0)
        Me.XGrid11.Name = "XGrid11"
        Me.XGrid11.RowCount = 0
        Me.XGrid11.Size = New System.Drawing.Size(1031, 261)
        Me.XGrid11.TabIndex = 4
        Me.XGrid11.X_RowCount = 0
        Me.XGrid11.X_Secili_Satir = 0
        Me.XGrid11.X_Secili_Sutun = ""
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.SplitContainer7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Açık Hesap Tahsilatlar"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'SplitContainer7
        '
        Me.SplitContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer7.Name = "SplitContainer7"
        Me.SplitContainer7.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer7.Panel1
        '
        Me.SplitContainer7.Panel1.Controls.Add(Me.XGrid10)
        '
        'SplitContainer7.Panel2
        '
        Me.SplitContainer7.Panel2.Controls.Add(Me.XGrid12)
        Me.SplitContainer7.Size = New System.Drawing.Size(1031, 500)
        Me.SplitContainer7.SplitterDistance = 234
        Me.SplitContainer7.TabIndex = 1
        '
        'XGrid10
        '
        Me.XGrid10.BackColor = System.Drawing.Color.White
        Me.XGrid10.DataSource = Nothing
        Me.XGrid10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid10.Location = New System.Drawing.Point(0, 0)
        Me.XGrid10.Name = "XGrid10"
        Me.XGrid10.RowCount = 0
        Me.XGrid10.Size = New System.Drawing.Size(1031, 234)
        Me.XGrid10.TabIndex = 3
        Me.XGrid10.X_RowCount = 0
        Me.XGrid10.X_Secili_Satir = 0
        Me.XGrid10.X_Secili_Sutun = ""
        '
        'XGrid12
        '
        Me.XGrid12.BackColor = System.Drawing.Color.White
        Me.XGrid12.DataSource = Nothing
        Me.XGrid12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid12.Location = New System.Drawing.Point(0, 0)
        Me.XGrid12.Name = "XGrid12"
        Me.XGrid12.RowCount = 0
        Me.XGrid12.Size = New System.Drawing.Size(1031, 262)
        Me.XGrid12.TabIndex = 4
        Me.XGrid12.X_RowCount = 0
        Me.XGrid12.X_Secili_Satir = 0
        Me.XGrid12.X_Secili_Sutun = ""
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.XGrid13)
        Me.TabPage9.Controls.Add(Me.Panel5)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "Çok Satanlar"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'XGrid13
        '
        Me.XGrid13.BackColor = System.Drawing.Color.White
        Me.XGrid13.DataSource = Nothing
        Me.XGrid13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid13.Location = New System.Drawing.Point(0, 44)
        Me.XGrid13.Name = "XGrid13"
        Me.XGrid13.RowCount = 0
        Me.XGrid13.Size = New System.Drawing.Size(1031, 456)
        Me.XGrid13.TabIndex = 5
        Me.XGrid13.X_RowCount = 0
        Me.XGrid13.X_Secili_Satir = 0
        Me.XGrid13.X_Secili_Sutun = ""
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.TbTarih2)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.SimpleButton4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1031, 44)
        Me.Panel5.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(153, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(185, 18)
        Me.Label6.TabIndex = 171
        Me.Label6.Text = "Den bu güne en çok satılan 100 ürün"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(64, 13)
        Me.TbTarih2.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih2.TabIndex = 170
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(7, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 18)
        Me.Label7.TabIndex = 169
        Me.Label7.Text = "Baş.Tar."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(927, 4)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(99, 35)
        Me.SimpleButton4.TabIndex = 15
        Me.SimpleButton4.Text = "&Bul"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.XGrid8)
        Me.TabPage6.Controls.Add(Me.Panel4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Satılmayanlar"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'XGrid8
        '
        Me.XGrid8.BackColor = System.Drawing.Color.White
        Me.XGrid8.DataSource = Nothing
        Me.XGrid8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid8.Location = New System.Drawing.Point(0, 44)
        Me.XGrid8.Name = "XGrid8"
        Me.XGrid8.RowCount = 0
        Me.XGrid8.Size = New System.Drawing.Size(1031, 456)
        Me.XGrid8.TabIndex = 4
        Me.XGrid8.X_RowCount = 0
        Me.XGrid8.X_Secili_Satir = 0
        Me.XGrid8.X_Secili_Sutun = ""
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.TbTarih1)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.SimpleButton3)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1031, 44)
        Me.Panel4.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(153, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 18)
        Me.Label5.TabIndex = 171
        Me.Label5.Text = "Den bu güne satılmayan mallar"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(64, 13)
        Me.TbTarih1.MinimumSize = New System.Drawing.Size(90, 23)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih1.TabIndex = 170
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(7, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 18)
        Me.Label4.TabIndex = 169
        Me.Label4.Text = "Baş.Tar."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(927, 4)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(99, 35)
        Me.SimpleButton3.TabIndex = 15
        Me.SimpleButton3.Text = "&Bul"
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.DGV1)
        Me.TabPage11.Controls.Add(Me.Panel6)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(1031, 500)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "Stok Envanter Listesi"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(3, 47)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(1025, 450)
        Me.DGV1.TabIndex = 193
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.SimpleButton6)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1025, 44)
        Me.Panel6.TabIndex = 192
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.ImageOptions.Image = CType(resources.GetObject("SimpleButton6.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton6.Location = New System.Drawing.Point(921, 4)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(99, 35)
        Me.SimpleButton6.TabIndex = 15
        Me.SimpleButton6.Text = "&Bul"
        '
        'Rapor_Grafik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1039, 626)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "Rapor_Grafik"
        Me.Text = "Grafiksel Satış Raporları"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(SideBySideBarSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(SideBySideBarSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer5.ResumeLayout(False)
        CType(SideBySideBarSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage10.ResumeLayout(False)
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer8.ResumeLayout(False)
        Me.SplitContainer9.Panel1.ResumeLayout(False)
        Me.SplitContainer9.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer9.ResumeLayout(False)
        Me.SplitContainer10.Panel1.ResumeLayout(False)
        Me.SplitContainer10.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer10.ResumeLayout(False)
        CType(SideBySideBarSeriesLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.SplitContainer7.Panel1.ResumeLayout(False)
        Me.SplitContainer7.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label48 As Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents Panel3 As Panel
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents ChartControl2 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents Label2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents SplitContainer3 As SplitContainer
    Friend WithEvents Label3 As Label
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label1 As Label
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents ChartControl3 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents SplitContainer4 As SplitContainer
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents SplitContainer5 As SplitContainer
    Friend WithEvents XGrid5 As eyaz.XGrid
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents XGrid6 As eyaz.XGrid
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents XGrid7 As eyaz.XGrid
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents XGrid8 As eyaz.XGrid
    Friend WithEvents Panel4 As Panel
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents XGrid9 As eyaz.XGrid
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Label5 As Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label4 As Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainer6 As SplitContainer
    Friend WithEvents XGrid11 As eyaz.XGrid
    Friend WithEvents SplitContainer7 As SplitContainer
    Friend WithEvents XGrid10 As eyaz.XGrid
    Friend WithEvents XGrid12 As eyaz.XGrid
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents XGrid13 As eyaz.XGrid
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label7 As Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As Label
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents SplitContainer8 As SplitContainer
    Friend WithEvents SplitContainer9 As SplitContainer
End Class
