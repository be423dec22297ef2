<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BANKA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BANKA))
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Ttextbox3 = New eyaz.TbTarih()
        Me.Ttextbox4 = New eyaz.TbTarih()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DG3 = New eyaz.XGrid()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DG2 = New eyaz.XGrid()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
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
        Me.H_BTUR = New System.Windows.Forms.Label()
        Me.H_ALACAK = New System.Windows.Forms.Label()
        Me.H_BORC = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.H_BAKIYE = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.H_DBTUR = New System.Windows.Forms.Label()
        Me.H_DALACAK = New System.Windows.Forms.Label()
        Me.H_DBORC = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.H_DBAKIYE = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Button47 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button46 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid2 = New eyaz.XGrid()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.H21 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.H20 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.H19 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.H18 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.H17 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid3 = New eyaz.XGrid()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid4 = New eyaz.XGrid()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid5 = New eyaz.XGrid()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Button65 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button64 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_a_sid = New System.Windows.Forms.ComboBox()
        Me.CB_a_bid = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_BUL
        '
        Me.B_BUL.Appearance.ForeColor = CType(resources.GetObject("B_BUL.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_BUL.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.B_BUL, "B_BUL")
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
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox1, "TextBox1")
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
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.K_ID, "K_ID")
        Me.K_ID.Name = "K_ID"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Name = "TextBox4"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Name = "Label5"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label51
        '
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.ForeColor = System.Drawing.Color.DimGray
        Me.Label51.Name = "Label51"
        '
        'Label52
        '
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.DimGray
        Me.Label52.Name = "Label52"
        '
        'Label48
        '
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Name = "Label48"
        '
        'Label49
        '
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.ForeColor = System.Drawing.Color.DimGray
        Me.Label49.Name = "Label49"
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Name = "Label25"
        '
        'Label20
        '
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Name = "Label19"
        '
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Name = "TextBox9"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Name = "Label10"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Name = "TextBox8"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Name = "Label9"
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Name = "TextBox7"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Name = "Label8"
        '
        'TextBox6
        '
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Name = "TextBox6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Name = "Label7"
        '
        'TextBox5
        '
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Name = "TextBox5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Name = "Label6"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Name = "Label12"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Name = "Label18"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Name = "Label17"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Name = "Label13"
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Name = "Label16"
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Name = "Label14"
        '
        'TextBox10
        '
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Name = "TextBox10"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Name = "Label21"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Name = "Label22"
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Name = "TextBox11"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Name = "Label23"
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Name = "TextBox12"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Name = "Label24"
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Name = "TextBox13"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Name = "Label26"
        '
        'TextBox14
        '
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Name = "TextBox14"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Ttextbox3)
        Me.Panel5.Controls.Add(Me.Ttextbox4)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.Tsayi2)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.Tsayi1)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.TNsayi2)
        Me.Panel5.Controls.Add(Me.ComboBox6)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Controls.Add(Me.ComboBox7)
        Me.Panel5.Controls.Add(Me.TNsayi1)
        resources.ApplyResources(Me.Panel5, "Panel5")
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
        'Ttextbox4
        '
        Me.Ttextbox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        resources.ApplyResources(Me.Ttextbox4, "Ttextbox4")
        Me.Ttextbox4.BackColor = System.Drawing.Color.White
        Me.Ttextbox4.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox4.Name = "Ttextbox4"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Name = "Label39"
        '
        'Tsayi2
        '
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Tsayi2, "Tsayi2")
        Me.Tsayi2.Name = "Tsayi2"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Name = "Label40"
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Tsayi1, "Tsayi1")
        Me.Tsayi1.Name = "Tsayi1"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Name = "Label38"
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.TNsayi2, "TNsayi2")
        Me.TNsayi2.Name = "TNsayi2"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.Name = "ComboBox6"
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
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TextBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        resources.ApplyResources(Me.TabControl2, "TabControl2")
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.DG3)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DG3
        '
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.DataSource = Nothing
        resources.ApplyResources(Me.DG3, "DG3")
        Me.DG3.Name = "DG3"
        Me.DG3.RowCount = 0
        Me.DG3.X_RowCount = 0
        Me.DG3.X_Secili_Satir = 0
        Me.DG3.X_Secili_Sutun = ""
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.DG2)
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DG2
        '
        Me.DG2.BackColor = System.Drawing.Color.White
        Me.DG2.DataSource = Nothing
        resources.ApplyResources(Me.DG2, "DG2")
        Me.DG2.Name = "DG2"
        Me.DG2.RowCount = 0
        Me.DG2.X_RowCount = 0
        Me.DG2.X_Secili_Satir = 0
        Me.DG2.X_Secili_Sutun = ""
        '
        'TextBox16
        '
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Name = "TextBox16"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.ForeColor = System.Drawing.Color.DimGray
        Me.Label45.Name = "Label45"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.SimpleButton3)
        Me.TabPage3.Controls.Add(Me.Button17)
        Me.TabPage3.Controls.Add(Me.ComboBox3)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.TbTarih2)
        Me.TabPage3.Controls.Add(Me.TbTarih1)
        Me.TabPage3.Controls.Add(Me.CheckBox11)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Controls.Add(Me.H_BTUR)
        Me.TabPage3.Controls.Add(Me.H_ALACAK)
        Me.TabPage3.Controls.Add(Me.H_BORC)
        Me.TabPage3.Controls.Add(Me.Label75)
        Me.TabPage3.Controls.Add(Me.Label74)
        Me.TabPage3.Controls.Add(Me.Label73)
        Me.TabPage3.Controls.Add(Me.H_BAKIYE)
        Me.TabPage3.Controls.Add(Me.V_SQL)
        Me.TabPage3.Controls.Add(Me.Button28)
        Me.TabPage3.Controls.Add(Me.Button15)
        Me.TabPage3.Controls.Add(Me.Button14)
        Me.TabPage3.Controls.Add(Me.XGrid1)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = CType(resources.GetObject("SimpleButton3.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton3.Appearance.ForeColor = CType(resources.GetObject("SimpleButton3.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton3, "SimpleButton3")
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        '
        'Button17
        '
        resources.ApplyResources(Me.Button17, "Button17")
        Me.Button17.Appearance.Font = CType(resources.GetObject("Button17.Appearance.Font"), System.Drawing.Font)
        Me.Button17.Appearance.ForeColor = CType(resources.GetObject("Button17.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button17.Appearance.Options.UseFont = True
        Me.Button17.Appearance.Options.UseForeColor = True
        Me.Button17.ImageOptions.Image = CType(resources.GetObject("Button17.ImageOptions.Image"), System.Drawing.Image)
        Me.Button17.LookAndFeel.SkinName = "Lilian"
        Me.Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button17.Name = "Button17"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.Name = "ComboBox3"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Name = "Label34"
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
        'V_SQL
        '
        resources.ApplyResources(Me.V_SQL, "V_SQL")
        Me.V_SQL.Name = "V_SQL"
        '
        'Button28
        '
        Me.Button28.Appearance.Font = CType(resources.GetObject("Button28.Appearance.Font"), System.Drawing.Font)
        Me.Button28.Appearance.ForeColor = CType(resources.GetObject("Button28.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button28.Appearance.Options.UseFont = True
        Me.Button28.Appearance.Options.UseForeColor = True
        Me.Button28.ImageOptions.Image = CType(resources.GetObject("Button28.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Button28, "Button28")
        Me.Button28.LookAndFeel.SkinName = "Lilian"
        Me.Button28.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button28.Name = "Button28"
        '
        'Button15
        '
        Me.Button15.Appearance.Font = CType(resources.GetObject("Button15.Appearance.Font"), System.Drawing.Font)
        Me.Button15.Appearance.ForeColor = CType(resources.GetObject("Button15.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button15.Appearance.Options.UseFont = True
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
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.ComboBox4)
        Me.TabPage4.Controls.Add(Me.Label35)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.H_DBTUR)
        Me.TabPage4.Controls.Add(Me.H_DALACAK)
        Me.TabPage4.Controls.Add(Me.H_DBORC)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.H_DBAKIYE)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.ComboBox10)
        Me.TabPage4.Controls.Add(Me.Button47)
        Me.TabPage4.Controls.Add(Me.Button46)
        Me.TabPage4.Controls.Add(Me.XGrid2)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Name = "Label35"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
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
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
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
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Name = "Label32"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.Name = "ComboBox10"
        '
        'Button47
        '
        resources.ApplyResources(Me.Button47, "Button47")
        Me.Button47.Appearance.Font = CType(resources.GetObject("Button47.Appearance.Font"), System.Drawing.Font)
        Me.Button47.Appearance.ForeColor = CType(resources.GetObject("Button47.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button47.Appearance.Options.UseFont = True
        Me.Button47.Appearance.Options.UseForeColor = True
        Me.Button47.ImageOptions.Image = CType(resources.GetObject("Button47.ImageOptions.Image"), System.Drawing.Image)
        Me.Button47.LookAndFeel.SkinName = "Lilian"
        Me.Button47.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button47.Name = "Button47"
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
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.SimpleButton11)
        Me.TabPage7.Controls.Add(Me.Label69)
        Me.TabPage7.Controls.Add(Me.TextBox24)
        Me.TabPage7.Controls.Add(Me.Label70)
        Me.TabPage7.Controls.Add(Me.SimpleButton10)
        Me.TabPage7.Controls.Add(Me.Label58)
        Me.TabPage7.Controls.Add(Me.TextBox23)
        Me.TabPage7.Controls.Add(Me.Label60)
        Me.TabPage7.Controls.Add(Me.SimpleButton9)
        Me.TabPage7.Controls.Add(Me.Label46)
        Me.TabPage7.Controls.Add(Me.TextBox22)
        Me.TabPage7.Controls.Add(Me.Label56)
        Me.TabPage7.Controls.Add(Me.SimpleButton8)
        Me.TabPage7.Controls.Add(Me.H21)
        Me.TabPage7.Controls.Add(Me.TextBox21)
        Me.TabPage7.Controls.Add(Me.Label50)
        Me.TabPage7.Controls.Add(Me.SimpleButton7)
        Me.TabPage7.Controls.Add(Me.H20)
        Me.TabPage7.Controls.Add(Me.TextBox20)
        Me.TabPage7.Controls.Add(Me.Label59)
        Me.TabPage7.Controls.Add(Me.SimpleButton6)
        Me.TabPage7.Controls.Add(Me.H19)
        Me.TabPage7.Controls.Add(Me.TextBox19)
        Me.TabPage7.Controls.Add(Me.Label57)
        Me.TabPage7.Controls.Add(Me.SimpleButton5)
        Me.TabPage7.Controls.Add(Me.H18)
        Me.TabPage7.Controls.Add(Me.TextBox18)
        Me.TabPage7.Controls.Add(Me.Label55)
        Me.TabPage7.Controls.Add(Me.SimpleButton4)
        Me.TabPage7.Controls.Add(Me.H17)
        Me.TabPage7.Controls.Add(Me.TextBox17)
        Me.TabPage7.Controls.Add(Me.Label47)
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Appearance.ForeColor = CType(resources.GetObject("SimpleButton11.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton11.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton11, "SimpleButton11")
        Me.SimpleButton11.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        '
        'Label69
        '
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Name = "Label69"
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.Name = "TextBox24"
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.ForeColor = CType(resources.GetObject("SimpleButton10.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton10, "SimpleButton10")
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Name = "Label58"
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.Name = "TextBox23"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        '
        'SimpleButton9
        '
        Me.SimpleButton9.Appearance.ForeColor = CType(resources.GetObject("SimpleButton9.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton9.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton9, "SimpleButton9")
        Me.SimpleButton9.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton9.Name = "SimpleButton9"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.Name = "Label46"
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.Name = "TextBox22"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.ForeColor = CType(resources.GetObject("SimpleButton8.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton8, "SimpleButton8")
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        '
        'H21
        '
        resources.ApplyResources(Me.H21, "H21")
        Me.H21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H21.Name = "H21"
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.Name = "TextBox21"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Appearance.ForeColor = CType(resources.GetObject("SimpleButton7.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton7, "SimpleButton7")
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        '
        'H20
        '
        resources.ApplyResources(Me.H20, "H20")
        Me.H20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H20.Name = "H20"
        '
        'TextBox20
        '
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.ForeColor = CType(resources.GetObject("SimpleButton6.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton6, "SimpleButton6")
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        '
        'H19
        '
        resources.ApplyResources(Me.H19, "H19")
        Me.H19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H19.Name = "H19"
        '
        'TextBox19
        '
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.ForeColor = CType(resources.GetObject("SimpleButton5.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton5, "SimpleButton5")
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        '
        'H18
        '
        resources.ApplyResources(Me.H18, "H18")
        Me.H18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H18.Name = "H18"
        '
        'TextBox18
        '
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.ForeColor = CType(resources.GetObject("SimpleButton4.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton4, "SimpleButton4")
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        '
        'H17
        '
        resources.ApplyResources(Me.H17, "H17")
        Me.H17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.H17.Name = "H17"
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.Name = "TextBox17"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.ComboBox8)
        Me.TabPage8.Controls.Add(Me.Label64)
        Me.TabPage8.Controls.Add(Me.SimpleButton12)
        Me.TabPage8.Controls.Add(Me.XGrid3)
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.TabPage8.Controls.Add(Me.Label63)
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.Name = "ComboBox8"
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.ForeColor = System.Drawing.Color.DimGray
        Me.Label64.Name = "Label64"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Appearance.ForeColor = CType(resources.GetObject("SimpleButton12.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton12.Appearance.Options.UseForeColor = True
        Me.SimpleButton12.ImageOptions.Image = CType(resources.GetObject("SimpleButton12.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton12, "SimpleButton12")
        Me.SimpleButton12.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton12.Name = "SimpleButton12"
        '
        'XGrid3
        '
        resources.ApplyResources(Me.XGrid3, "XGrid3")
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'Label62
        '
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        '
        'Label63
        '
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Label65)
        Me.TabPage9.Controls.Add(Me.Label66)
        Me.TabPage9.Controls.Add(Me.SimpleButton14)
        Me.TabPage9.Controls.Add(Me.XGrid4)
        resources.ApplyResources(Me.TabPage9, "TabPage9")
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        '
        'Label66
        '
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        '
        'SimpleButton14
        '
        Me.SimpleButton14.Appearance.ForeColor = CType(resources.GetObject("SimpleButton14.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton14.Appearance.Options.UseForeColor = True
        Me.SimpleButton14.ImageOptions.Image = CType(resources.GetObject("SimpleButton14.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton14, "SimpleButton14")
        Me.SimpleButton14.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton14.Name = "SimpleButton14"
        '
        'XGrid4
        '
        resources.ApplyResources(Me.XGrid4, "XGrid4")
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.Label67)
        Me.TabPage10.Controls.Add(Me.Label68)
        Me.TabPage10.Controls.Add(Me.SimpleButton16)
        Me.TabPage10.Controls.Add(Me.XGrid5)
        resources.ApplyResources(Me.TabPage10, "TabPage10")
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'Label67
        '
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        '
        'Label68
        '
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        '
        'SimpleButton16
        '
        Me.SimpleButton16.Appearance.ForeColor = CType(resources.GetObject("SimpleButton16.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton16.Appearance.Options.UseForeColor = True
        Me.SimpleButton16.ImageOptions.Image = CType(resources.GetObject("SimpleButton16.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton16, "SimpleButton16")
        Me.SimpleButton16.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton16.Name = "SimpleButton16"
        '
        'XGrid5
        '
        resources.ApplyResources(Me.XGrid5, "XGrid5")
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = 0
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBox5)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.Button65)
        Me.Panel1.Controls.Add(Me.Button64)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.B_YENI)
        Me.Panel1.Controls.Add(Me.B_SIL)
        Me.Panel1.Controls.Add(Me.B_ARA)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Button1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Name = "Label36"
        '
        'Button65
        '
        Me.Button65.Appearance.Font = CType(resources.GetObject("Button65.Appearance.Font"), System.Drawing.Font)
        Me.Button65.Appearance.ForeColor = CType(resources.GetObject("Button65.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button65.Appearance.Options.UseFont = True
        Me.Button65.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.Button65, "Button65")
        Me.Button65.LookAndFeel.SkinName = "Lilian"
        Me.Button65.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button65.Name = "Button65"
        '
        'Button64
        '
        Me.Button64.Appearance.Font = CType(resources.GetObject("Button64.Appearance.Font"), System.Drawing.Font)
        Me.Button64.Appearance.ForeColor = CType(resources.GetObject("Button64.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button64.Appearance.Options.UseFont = True
        Me.Button64.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.Button64, "Button64")
        Me.Button64.LookAndFeel.SkinName = "Lilian"
        Me.Button64.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button64.Name = "Button64"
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
        Me.Panel3.Controls.Add(Me.Label61)
        Me.Panel3.Controls.Add(Me.ComboBox21)
        Me.Panel3.Controls.Add(Me.CbM_Sube)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel3.Controls.Add(Me.SimpleButton2)
        Me.Panel3.Controls.Add(Me.SimpleButton1)
        Me.Panel3.Controls.Add(Me.CB_a_sid)
        Me.Panel3.Controls.Add(Me.CB_a_bid)
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.TextBox15)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.TextBox4)
        Me.Panel3.Controls.Add(Me.B_BUL)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.K_ID)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.Label3)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label61
        '
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.ForeColor = System.Drawing.Color.DimGray
        Me.Label61.Name = "Label61"
        '
        'ComboBox21
        '
        resources.ApplyResources(Me.ComboBox21, "ComboBox21")
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Name = "ComboBox21"
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        resources.ApplyResources(Me.CbM_Sube, "CbM_Sube")
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Name = "CbM_Sube"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.DimGray
        Me.Label43.Name = "Label43"
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CB_IS_SUBE, "CB_IS_SUBE")
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        '
        'SimpleButton2
        '
        resources.ApplyResources(Me.SimpleButton2, "SimpleButton2")
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        '
        'SimpleButton1
        '
        resources.ApplyResources(Me.SimpleButton1, "SimpleButton1")
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        '
        'CB_a_sid
        '
        resources.ApplyResources(Me.CB_a_sid, "CB_a_sid")
        Me.CB_a_sid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_a_sid.FormattingEnabled = True
        Me.CB_a_sid.Name = "CB_a_sid"
        '
        'CB_a_bid
        '
        Me.CB_a_bid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CB_a_bid, "CB_a_bid")
        Me.CB_a_bid.FormattingEnabled = True
        Me.CB_a_bid.Name = "CB_a_bid"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.ForeColor = System.Drawing.Color.DimGray
        Me.Label42.Name = "Label42"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Name = "Label41"
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Name = "TextBox15"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Name = "Label29"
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
        'BANKA
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "BANKA"
        Me.ShowIcon = False
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
