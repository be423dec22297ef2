Partial Class KASA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KASA))
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.MUH_L2 = New System.Windows.Forms.Label()
        Me.MUH_TEXT = New System.Windows.Forms.TextBox()
        Me.MUH_BUT = New DevExpress.XtraEditors.SimpleButton()
        Me.MUH_L1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Ttextbox3 = New eyaz.TbTarih()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Ttextbox4 = New eyaz.TbTarih()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button29 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.H_BTUR = New System.Windows.Forms.Label()
        Me.H_ALACAK = New System.Windows.Forms.Label()
        Me.H_BORC = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.H_BAKIYE = New System.Windows.Forms.Label()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.H_DBTUR = New System.Windows.Forms.Label()
        Me.H_DALACAK = New System.Windows.Forms.Label()
        Me.H_DBORC = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.H_DBAKIYE = New System.Windows.Forms.Label()
        Me.Button47 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Button46 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_BUL
        '
        resources.ApplyResources(Me.B_BUL, "B_BUL")
        Me.B_BUL.Appearance.ForeColor = CType(resources.GetObject("B_BUL.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_BUL.Appearance.Options.UseForeColor = True
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Name = "TextBox1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Name = "Label1"
        '
        'KKON
        '
        resources.ApplyResources(Me.KKON, "KKON")
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.Name = "KKON"
        '
        'K_ID
        '
        resources.ApplyResources(Me.K_ID, "K_ID")
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.Name = "K_ID"
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Appearance.Font = CType(resources.GetObject("B_KAYIT.Appearance.Font"), System.Drawing.Font)
        Me.B_KAYIT.Appearance.ForeColor = CType(resources.GetObject("B_KAYIT.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_KAYIT.Appearance.Options.UseFont = True
        Me.B_KAYIT.Appearance.Options.UseForeColor = True
        Me.B_KAYIT.ImageOptions.Image = CType(resources.GetObject("B_KAYIT.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.B_KAYIT, "B_KAYIT")
        Me.B_KAYIT.LookAndFeel.SkinName = "Lilian"
        Me.B_KAYIT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_KAYIT.Name = "B_KAYIT"
        '
        'B_YENI
        '
        Me.B_YENI.Appearance.Font = CType(resources.GetObject("B_YENI.Appearance.Font"), System.Drawing.Font)
        Me.B_YENI.Appearance.ForeColor = CType(resources.GetObject("B_YENI.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_YENI.Appearance.Options.UseFont = True
        Me.B_YENI.Appearance.Options.UseForeColor = True
        Me.B_YENI.ImageOptions.Image = CType(resources.GetObject("B_YENI.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.B_YENI, "B_YENI")
        Me.B_YENI.LookAndFeel.SkinName = "Lilian"
        Me.B_YENI.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_YENI.Name = "B_YENI"
        '
        'B_SIL
        '
        Me.B_SIL.Appearance.Font = CType(resources.GetObject("B_SIL.Appearance.Font"), System.Drawing.Font)
        Me.B_SIL.Appearance.ForeColor = CType(resources.GetObject("B_SIL.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_SIL.Appearance.Options.UseFont = True
        Me.B_SIL.Appearance.Options.UseForeColor = True
        Me.B_SIL.ImageOptions.Image = CType(resources.GetObject("B_SIL.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.B_SIL, "B_SIL")
        Me.B_SIL.LookAndFeel.SkinName = "Lilian"
        Me.B_SIL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_SIL.Name = "B_SIL"
        '
        'B_ARA
        '
        Me.B_ARA.Appearance.Font = CType(resources.GetObject("B_ARA.Appearance.Font"), System.Drawing.Font)
        Me.B_ARA.Appearance.ForeColor = CType(resources.GetObject("B_ARA.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_ARA.Appearance.Options.UseFont = True
        Me.B_ARA.Appearance.Options.UseForeColor = True
        Me.B_ARA.ImageOptions.Image = CType(resources.GetObject("B_ARA.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.B_ARA, "B_ARA")
        Me.B_ARA.LookAndFeel.SkinName = "Lilian"
        Me.B_ARA.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_ARA.Name = "B_ARA"
        '
        'B_CIK
        '
        resources.ApplyResources(Me.B_CIK, "B_CIK")
        Me.B_CIK.Appearance.Font = CType(resources.GetObject("B_CIK.Appearance.Font"), System.Drawing.Font)
        Me.B_CIK.Appearance.ForeColor = CType(resources.GetObject("B_CIK.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.ImageOptions.Image = CType(resources.GetObject("B_CIK.ImageOptions.Image"), System.Drawing.Image)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Tag = "0"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.ForeColor = System.Drawing.Color.DimGray
        Me.Label51.Name = "Label51"
        '
        'Label52
        '
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.ForeColor = System.Drawing.Color.DimGray
        Me.Label52.Name = "Label52"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ForeColor = System.Drawing.Color.DimGray
        Me.Label49.Name = "Label49"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Name = "Label25"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Name = "Label19"
        '
        'Button1
        '
        Me.Button1.Appearance.Font = CType(resources.GetObject("Button1.Appearance.Font"), System.Drawing.Font)
        Me.Button1.Appearance.ForeColor = CType(resources.GetObject("Button1.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.ImageOptions.Image = CType(resources.GetObject("Button1.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = CType(resources.GetObject("Button2.Appearance.Font"), System.Drawing.Font)
        Me.Button2.Appearance.ForeColor = CType(resources.GetObject("Button2.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.ImageOptions.Image = CType(resources.GetObject("Button2.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'MUH_L2
        '
        resources.ApplyResources(Me.MUH_L2, "MUH_L2")
        Me.MUH_L2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MUH_L2.ForeColor = System.Drawing.Color.DimGray
        Me.MUH_L2.Name = "MUH_L2"
        '
        'MUH_TEXT
        '
        resources.ApplyResources(Me.MUH_TEXT, "MUH_TEXT")
        Me.MUH_TEXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MUH_TEXT.Name = "MUH_TEXT"
        '
        'MUH_BUT
        '
        resources.ApplyResources(Me.MUH_BUT, "MUH_BUT")
        Me.MUH_BUT.Appearance.Font = CType(resources.GetObject("MUH_BUT.Appearance.Font"), System.Drawing.Font)
        Me.MUH_BUT.Appearance.ForeColor = CType(resources.GetObject("MUH_BUT.Appearance.ForeColor"), System.Drawing.Color)
        Me.MUH_BUT.Appearance.Options.UseFont = True
        Me.MUH_BUT.Appearance.Options.UseForeColor = True
        Me.MUH_BUT.LookAndFeel.SkinName = "Lilian"
        Me.MUH_BUT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MUH_BUT.Name = "MUH_BUT"
        '
        'MUH_L1
        '
        resources.ApplyResources(Me.MUH_L1, "MUH_L1")
        Me.MUH_L1.ForeColor = System.Drawing.Color.DimGray
        Me.MUH_L1.Name = "MUH_L1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Name = "Label4"
        '
        'Button32
        '
        Me.Button32.Appearance.Font = CType(resources.GetObject("Button32.Appearance.Font"), System.Drawing.Font)
        Me.Button32.Appearance.ForeColor = CType(resources.GetObject("Button32.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button32.Appearance.Options.UseFont = True
        Me.Button32.Appearance.Options.UseForeColor = True
        Me.Button32.ImageOptions.Image = CType(resources.GetObject("Button32.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button32, "Button32")
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button32.Name = "Button32"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.Label51)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Controls.Add(Me.Ttextbox3)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Ttextbox4)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.TNsayi2)
        Me.Panel5.Controls.Add(Me.Tsayi2)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Tsayi1)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.ComboBox7)
        Me.Panel5.Controls.Add(Me.ComboBox6)
        Me.Panel5.Controls.Add(Me.TNsayi1)
        Me.Panel5.Name = "Panel5"
        '
        'Ttextbox3
        '
        Me.Ttextbox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        resources.ApplyResources(Me.Ttextbox3, "Ttextbox3")
        Me.Ttextbox3.BackColor = System.Drawing.Color.White
        Me.Ttextbox3.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox3.Name = "Ttextbox3"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Name = "Label39"
        '
        'Ttextbox4
        '
        Me.Ttextbox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        resources.ApplyResources(Me.Ttextbox4, "Ttextbox4")
        Me.Ttextbox4.BackColor = System.Drawing.Color.White
        Me.Ttextbox4.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox4.Name = "Ttextbox4"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Name = "Label38"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Name = "Label40"
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TNsayi2, "TNsayi2")
        Me.TNsayi2.Name = "TNsayi2"
        '
        'Tsayi2
        '
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Tsayi2, "Tsayi2")
        Me.Tsayi2.Name = "Tsayi2"
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Tsayi1, "Tsayi1")
        Me.Tsayi1.Name = "Tsayi1"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.DimGray
        Me.Label37.Name = "Label37"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.Name = "ComboBox7"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.Name = "ComboBox6"
        '
        'TNsayi1
        '
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TNsayi1, "TNsayi1")
        Me.TNsayi1.Name = "TNsayi1"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.ForeColor = System.Drawing.Color.DimGray
        Me.Label33.Name = "Label33"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Name = "ComboBox2"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.SimpleButton1)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.TbTarih2)
        Me.TabPage2.Controls.Add(Me.TbTarih1)
        Me.TabPage2.Controls.Add(Me.CheckBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Button28)
        Me.TabPage2.Controls.Add(Me.V_SQL)
        Me.TabPage2.Controls.Add(Me.H_BTUR)
        Me.TabPage2.Controls.Add(Me.H_ALACAK)
        Me.TabPage2.Controls.Add(Me.H_BORC)
        Me.TabPage2.Controls.Add(Me.Label75)
        Me.TabPage2.Controls.Add(Me.Label74)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.H_BAKIYE)
        Me.TabPage2.Controls.Add(Me.Button17)
        Me.TabPage2.Controls.Add(Me.Button15)
        Me.TabPage2.Controls.Add(Me.Button14)
        Me.TabPage2.Controls.Add(Me.XGrid1)
        Me.TabPage2.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = CType(resources.GetObject("SimpleButton1.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton1, "SimpleButton1")
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TbTarih2, "TbTarih2")
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Name = "TbTarih2"
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TbTarih1, "TbTarih1")
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Name = "TbTarih1"
        '
        'CheckBox11
        '
        resources.ApplyResources(Me.CheckBox11, "CheckBox11")
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Button29)
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox9)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.CheckBox7)
        Me.GroupBox1.Controls.Add(Me.CheckBox6)
        Me.GroupBox1.Controls.Add(Me.CheckBox5)
        Me.GroupBox1.Controls.Add(Me.CheckBox4)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Button29
        '
        resources.ApplyResources(Me.Button29, "Button29")
        Me.Button29.Appearance.Font = CType(resources.GetObject("Button29.Appearance.Font"), System.Drawing.Font)
        Me.Button29.Appearance.ForeColor = CType(resources.GetObject("Button29.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button29.Appearance.Options.UseFont = True
        Me.Button29.Appearance.Options.UseForeColor = True
        Me.Button29.ImageOptions.Image = CType(resources.GetObject("Button29.ImageOptions.Image"), System.Drawing.Image)
        Me.Button29.LookAndFeel.SkinName = "Lilian"
        Me.Button29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button29.Name = "Button29"
        '
        'CheckBox10
        '
        resources.ApplyResources(Me.CheckBox10, "CheckBox10")
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Tag = "SIPARIS"
        '
        'CheckBox9
        '
        resources.ApplyResources(Me.CheckBox9, "CheckBox9")
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Tag = "TAKSIT"
        '
        'CheckBox8
        '
        resources.ApplyResources(Me.CheckBox8, "CheckBox8")
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Tag = "TAKSIT"
        '
        'CheckBox7
        '
        resources.ApplyResources(Me.CheckBox7, "CheckBox7")
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Tag = "TAKSIT"
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, "CheckBox6")
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Tag = "BANKA"
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, "CheckBox5")
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Tag = "KASA"
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, "CheckBox4")
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Tag = "FATURA"
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Tag = "CARI"
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Name = "CheckBox2"
        '
        'Button28
        '
        Me.Button28.Appearance.ForeColor = CType(resources.GetObject("Button28.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button28.Appearance.Options.UseForeColor = True
        Me.Button28.ImageOptions.Image = CType(resources.GetObject("Button28.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button28, "Button28")
        Me.Button28.LookAndFeel.SkinName = "Lilian"
        Me.Button28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button28.Name = "Button28"
        '
        'V_SQL
        '
        resources.ApplyResources(Me.V_SQL, "V_SQL")
        Me.V_SQL.Name = "V_SQL"
        '
        'H_BTUR
        '
        resources.ApplyResources(Me.H_BTUR, "H_BTUR")
        Me.H_BTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_BTUR.ForeColor = System.Drawing.Color.DimGray
        Me.H_BTUR.Name = "H_BTUR"
        '
        'H_ALACAK
        '
        resources.ApplyResources(Me.H_ALACAK, "H_ALACAK")
        Me.H_ALACAK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_ALACAK.ForeColor = System.Drawing.Color.DimGray
        Me.H_ALACAK.Name = "H_ALACAK"
        '
        'H_BORC
        '
        resources.ApplyResources(Me.H_BORC, "H_BORC")
        Me.H_BORC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_BORC.ForeColor = System.Drawing.Color.DimGray
        Me.H_BORC.Name = "H_BORC"
        '
        'Label75
        '
        resources.ApplyResources(Me.Label75, "Label75")
        Me.Label75.Name = "Label75"
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        '
        'Label73
        '
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        '
        'H_BAKIYE
        '
        resources.ApplyResources(Me.H_BAKIYE, "H_BAKIYE")
        Me.H_BAKIYE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_BAKIYE.ForeColor = System.Drawing.Color.DimGray
        Me.H_BAKIYE.Name = "H_BAKIYE"
        '
        'Button17
        '
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.Appearance.ForeColor = CType(resources.GetObject("Button17.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button17.Appearance.Options.UseForeColor = True
        Me.Button17.ImageOptions.Image = CType(resources.GetObject("Button17.ImageOptions.Image"), System.Drawing.Image)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        '
        'Button15
        '
        Me.Button15.Appearance.ForeColor = CType(resources.GetObject("Button15.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.ImageOptions.Image = CType(resources.GetObject("Button15.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button15, "Button15")
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        '
        'Button14
        '
        Me.Button14.Appearance.ForeColor = CType(resources.GetObject("Button14.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.ImageOptions.Image = CType(resources.GetObject("Button14.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button14, "Button14")
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        '
        'XGrid1
        '
        resources.ApplyResources(Me.XGrid1, "XGrid1")
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.XGrid2)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.H_DBTUR)
        Me.TabPage3.Controls.Add(Me.H_DALACAK)
        Me.TabPage3.Controls.Add(Me.H_DBORC)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.H_DBAKIYE)
        Me.TabPage3.Controls.Add(Me.Button47)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.ComboBox10)
        Me.TabPage3.Controls.Add(Me.Button46)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'XGrid2
        '
        resources.ApplyResources(Me.XGrid2, "XGrid2")
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'H_DBTUR
        '
        resources.ApplyResources(Me.H_DBTUR, "H_DBTUR")
        Me.H_DBTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DBTUR.ForeColor = System.Drawing.Color.DimGray
        Me.H_DBTUR.Name = "H_DBTUR"
        '
        'H_DALACAK
        '
        resources.ApplyResources(Me.H_DALACAK, "H_DALACAK")
        Me.H_DALACAK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DALACAK.ForeColor = System.Drawing.Color.DimGray
        Me.H_DALACAK.Name = "H_DALACAK"
        '
        'H_DBORC
        '
        resources.ApplyResources(Me.H_DBORC, "H_DBORC")
        Me.H_DBORC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DBORC.ForeColor = System.Drawing.Color.DimGray
        Me.H_DBORC.Name = "H_DBORC"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        '
        'H_DBAKIYE
        '
        resources.ApplyResources(Me.H_DBAKIYE, "H_DBAKIYE")
        Me.H_DBAKIYE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H_DBAKIYE.ForeColor = System.Drawing.Color.DimGray
        Me.H_DBAKIYE.Name = "H_DBAKIYE"
        '
        'Button47
        '
        Me.Button47.Appearance.Font = CType(resources.GetObject("Button47.Appearance.Font"), System.Drawing.Font)
        Me.Button47.Appearance.ForeColor = CType(resources.GetObject("Button47.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button47.Appearance.Options.UseFont = True
        Me.Button47.Appearance.Options.UseForeColor = True
        Me.Button47.ImageOptions.Image = CType(resources.GetObject("Button47.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button47, "Button47")
        Me.Button47.LookAndFeel.SkinName = "Lilian"
        Me.Button47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button47.Name = "Button47"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Name = "Label24"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.Name = "ComboBox10"
        '
        'Button46
        '
        Me.Button46.Appearance.ForeColor = CType(resources.GetObject("Button46.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button46.Appearance.Options.UseForeColor = True
        Me.Button46.ImageOptions.Image = CType(resources.GetObject("Button46.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button46, "Button46")
        Me.Button46.LookAndFeel.SkinName = "Lilian"
        Me.Button46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button46.Name = "Button46"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.B_YENI)
        Me.Panel1.Controls.Add(Me.B_SIL)
        Me.Panel1.Controls.Add(Me.B_ARA)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.LinkLabel3)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.KKON)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'LinkLabel2
        '
        resources.ApplyResources(Me.LinkLabel2, "LinkLabel2")
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.CbM_Sube)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.MUH_L2)
        Me.Panel3.Controls.Add(Me.B_BUL)
        Me.Panel3.Controls.Add(Me.MUH_TEXT)
        Me.Panel3.Controls.Add(Me.K_ID)
        Me.Panel3.Controls.Add(Me.MUH_BUT)
        Me.Panel3.Controls.Add(Me.MUH_L1)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        resources.ApplyResources(Me.CbM_Sube, "CbM_Sube")
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Name = "CbM_Sube"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Name = "Label7"
        '
        'CB_IS_SUBE
        '
        resources.ApplyResources(Me.CB_IS_SUBE, "CB_IS_SUBE")
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Name = "Label6"
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'LinkLabel3
        '
        resources.ApplyResources(Me.LinkLabel3, "LinkLabel3")
        Me.LinkLabel3.BackColor = System.Drawing.Color.White
        Me.LinkLabel3.Image = My.Resources.Resources.help
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Blue
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.UseCompatibleTextRendering = True
        '
        'KASA
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "KASA"
        Me.ShowIcon = False
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
