Partial Class KULLANICI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KULLANICI))
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KKON = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.TabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage4 = New DevExpress.XtraTab.XtraTabPage()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TV2 = New System.Windows.Forms.TreeView()
        Me.TabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.K_ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.K_Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.TV1 = New DevExpress.XtraTreeList.TreeList()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.K_Combo2 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Button32 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.L_Gs = New System.Windows.Forms.Label()
        Me.B_Gs = New DevExpress.XtraEditors.SimpleButton()
        Me.T_Gs = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SU_MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.KMY_1 = New System.Windows.Forms.MenuItem()
        Me.KMY_2 = New System.Windows.Forms.MenuItem()
        Me.KMY_3 = New System.Windows.Forms.MenuItem()
        Me.KMY_4 = New System.Windows.Forms.MenuItem()
        Me.KMY_5 = New System.Windows.Forms.MenuItem()
        Me.KMY_6 = New System.Windows.Forms.MenuItem()
        Me.KMY_7 = New System.Windows.Forms.MenuItem()
        Me.KMY_8 = New System.Windows.Forms.MenuItem()
        Me.KMY_9 = New System.Windows.Forms.MenuItem()
        Me.KMY_10 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu3 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.ContextMenu4 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.TV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Name = "TextBox3"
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
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Name = "TextBox1"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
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
        Me.KKON.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        'LinkLabel1
        '
        resources.ApplyResources(Me.LinkLabel1, "LinkLabel1")
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabStop = True
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabPage = Me.TabPage1
        Me.TabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.TabPage5, Me.TabPage6, Me.TabPage7, Me.TabPage8})
        '
        'TabPage1
        '
        Me.TabPage1.Appearance.PageClient.BackColor = CType(resources.GetObject("TabPage1.Appearance.PageClient.BackColor"), System.Drawing.Color)
        Me.TabPage1.Appearance.PageClient.ForeColor = CType(resources.GetObject("TabPage1.Appearance.PageClient.ForeColor"), System.Drawing.Color)
        Me.TabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage1.Appearance.PageClient.Options.UseForeColor = True
        Me.TabPage1.Controls.Add(Me.ComboBox29)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.ComboBox27)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.SimpleButton2)
        Me.TabPage1.Controls.Add(Me.TextBox20)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.Label45)
        Me.TabPage1.Controls.Add(Me.SimpleButton1)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.ComboBox25)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.ComboBox24)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.ComboBox23)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.ComboBox22)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Name = "TabPage1"
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        '
        'ComboBox29
        '
        resources.ApplyResources(Me.ComboBox29, "ComboBox29")
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.Items.AddRange(New Object() {resources.GetString("ComboBox29.Items"), resources.GetString("ComboBox29.Items1")})
        Me.ComboBox29.Name = "ComboBox29"
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label64.ForeColor = System.Drawing.Color.DimGray
        Me.Label64.Name = "Label64"
        '
        'ComboBox27
        '
        resources.ApplyResources(Me.ComboBox27, "ComboBox27")
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.Name = "ComboBox27"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label49.ForeColor = System.Drawing.Color.DimGray
        Me.Label49.Name = "Label49"
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.ForeColor = System.Drawing.Color.DimGray
        Me.Label50.Name = "Label50"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = CType(resources.GetObject("SimpleButton2.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton2, "SimpleButton2")
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        '
        'TextBox20
        '
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox20, "TextBox20")
        Me.TextBox20.Name = "TextBox20"
        '
        'Label51
        '
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label51.ForeColor = System.Drawing.Color.DimGray
        Me.Label51.Name = "Label51"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.Color.White
        Me.Label45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label45.ForeColor = System.Drawing.Color.DimGray
        Me.Label45.Name = "Label45"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.ForeColor = CType(resources.GetObject("SimpleButton1.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton1, "SimpleButton1")
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        '
        'TextBox19
        '
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox19, "TextBox19")
        Me.TextBox19.Name = "TextBox19"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label46.ForeColor = System.Drawing.Color.DimGray
        Me.Label46.Name = "Label46"
        '
        'ComboBox25
        '
        resources.ApplyResources(Me.ComboBox25, "ComboBox25")
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.Name = "ComboBox25"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label42.ForeColor = System.Drawing.Color.DimGray
        Me.Label42.Name = "Label42"
        '
        'ComboBox24
        '
        resources.ApplyResources(Me.ComboBox24, "ComboBox24")
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Name = "ComboBox24"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Name = "Label41"
        '
        'ComboBox23
        '
        resources.ApplyResources(Me.ComboBox23, "ComboBox23")
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Name = "ComboBox23"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Name = "Label40"
        '
        'ComboBox22
        '
        resources.ApplyResources(Me.ComboBox22, "ComboBox22")
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.Name = "ComboBox22"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Name = "Label39"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Name = "Label35"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = CType(resources.GetObject("Button4.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button4.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        '
        'TextBox16
        '
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox16, "TextBox16")
        Me.TextBox16.Name = "TextBox16"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Name = "Label34"
        '
        'ComboBox5
        '
        resources.ApplyResources(Me.ComboBox5, "ComboBox5")
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Name = "ComboBox5"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Name = "Label15"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Name = "Label8"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = CType(resources.GetObject("Button3.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button3.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Name = "Label9"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Name = "Label6"
        '
        'Button2
        '
        Me.Button2.Appearance.ForeColor = CType(resources.GetObject("Button2.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button2.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Name = "Label5"
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = CType(resources.GetObject("Button1.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button1.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Name = "Label4"
        '
        'TabPage2
        '
        Me.TabPage2.Appearance.PageClient.BackColor = CType(resources.GetObject("TabPage2.Appearance.PageClient.BackColor"), System.Drawing.Color)
        Me.TabPage2.Appearance.PageClient.ForeColor = CType(resources.GetObject("TabPage2.Appearance.PageClient.ForeColor"), System.Drawing.Color)
        Me.TabPage2.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage2.Appearance.PageClient.Options.UseForeColor = True
        Me.TabPage2.Controls.Add(Me.ListBox1)
        Me.TabPage2.Name = "TabPage2"
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        '
        'TabPage3
        '
        Me.TabPage3.Appearance.PageClient.BackColor = CType(resources.GetObject("TabPage3.Appearance.PageClient.BackColor"), System.Drawing.Color)
        Me.TabPage3.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage3.Controls.Add(Me.TextBox31)
        Me.TabPage3.Controls.Add(Me.TextBox32)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.TextBox29)
        Me.TabPage3.Controls.Add(Me.TextBox30)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.TextBox27)
        Me.TabPage3.Controls.Add(Me.TextBox28)
        Me.TabPage3.Controls.Add(Me.Label61)
        Me.TabPage3.Controls.Add(Me.TextBox17)
        Me.TabPage3.Controls.Add(Me.TextBox18)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.ComboBox26)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.TextBox15)
        Me.TabPage3.Controls.Add(Me.TextBox14)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.TextBox13)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.TextBox12)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.ComboBox6)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.TextBox11)
        Me.TabPage3.Controls.Add(Me.TextBox10)
        Me.TabPage3.Controls.Add(Me.TextBox9)
        Me.TabPage3.Controls.Add(Me.TextBox8)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.ComboBox4)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.ComboBox3)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.ComboBox2)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Name = "TabPage3"
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        '
        'TextBox31
        '
        resources.ApplyResources(Me.TextBox31, "TextBox31")
        Me.TextBox31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox31.Name = "TextBox31"
        '
        'TextBox32
        '
        Me.TextBox32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox32, "TextBox32")
        Me.TextBox32.Name = "TextBox32"
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.ForeColor = System.Drawing.Color.DimGray
        Me.Label63.Name = "Label63"
        '
        'TextBox29
        '
        resources.ApplyResources(Me.TextBox29, "TextBox29")
        Me.TextBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox29.Name = "TextBox29"
        '
        'TextBox30
        '
        Me.TextBox30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox30, "TextBox30")
        Me.TextBox30.Name = "TextBox30"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.ForeColor = System.Drawing.Color.DimGray
        Me.Label62.Name = "Label62"
        '
        'TextBox27
        '
        resources.ApplyResources(Me.TextBox27, "TextBox27")
        Me.TextBox27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox27.Name = "TextBox27"
        '
        'TextBox28
        '
        Me.TextBox28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox28, "TextBox28")
        Me.TextBox28.Name = "TextBox28"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.ForeColor = System.Drawing.Color.DimGray
        Me.Label61.Name = "Label61"
        '
        'TextBox17
        '
        resources.ApplyResources(Me.TextBox17, "TextBox17")
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Name = "TextBox17"
        '
        'TextBox18
        '
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox18, "TextBox18")
        Me.TextBox18.Name = "TextBox18"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.ForeColor = System.Drawing.Color.DimGray
        Me.Label44.Name = "Label44"
        '
        'ComboBox26
        '
        resources.ApplyResources(Me.ComboBox26, "ComboBox26")
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.Name = "ComboBox26"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.ForeColor = System.Drawing.Color.DimGray
        Me.Label43.Name = "Label43"
        '
        'TextBox15
        '
        resources.ApplyResources(Me.TextBox15, "TextBox15")
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Name = "TextBox15"
        '
        'TextBox14
        '
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Name = "Label28"
        '
        'TextBox13
        '
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Name = "TextBox13"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.ForeColor = System.Drawing.Color.DimGray
        Me.Label27.Name = "Label27"
        '
        'TextBox12
        '
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Name = "TextBox12"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Name = "Label20"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Name = "Label19"
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox6, "ComboBox6")
        Me.ComboBox6.Name = "ComboBox6"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Name = "Label18"
        '
        'TextBox11
        '
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Name = "TextBox11"
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Name = "TextBox9"
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Name = "Label16"
        '
        'ComboBox4
        '
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Name = "Label14"
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Name = "ComboBox3"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Name = "Label13"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Name = "Label12"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Name = "Label10"
        '
        'TextBox7
        '
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Name = "TextBox7"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Name = "Label11"
        '
        'TabPage4
        '
        Me.TabPage4.Appearance.PageClient.BackColor = CType(resources.GetObject("TabPage4.Appearance.PageClient.BackColor"), System.Drawing.Color)
        Me.TabPage4.Appearance.PageClient.ForeColor = CType(resources.GetObject("TabPage4.Appearance.PageClient.ForeColor"), System.Drawing.Color)
        Me.TabPage4.Appearance.PageClient.Options.UseBackColor = True
        Me.TabPage4.Appearance.PageClient.Options.UseForeColor = True
        Me.TabPage4.Controls.Add(Me.ComboBox28)
        Me.TabPage4.Controls.Add(Me.Label52)
        Me.TabPage4.Controls.Add(Me.ComboBox21)
        Me.TabPage4.Controls.Add(Me.Label38)
        Me.TabPage4.Controls.Add(Me.ComboBox20)
        Me.TabPage4.Controls.Add(Me.Label37)
        Me.TabPage4.Controls.Add(Me.ComboBox19)
        Me.TabPage4.Controls.Add(Me.Label36)
        Me.TabPage4.Controls.Add(Me.ComboBox18)
        Me.TabPage4.Controls.Add(Me.ComboBox17)
        Me.TabPage4.Controls.Add(Me.ComboBox16)
        Me.TabPage4.Controls.Add(Me.ComboBox15)
        Me.TabPage4.Controls.Add(Me.ComboBox14)
        Me.TabPage4.Controls.Add(Me.ComboBox13)
        Me.TabPage4.Controls.Add(Me.Label33)
        Me.TabPage4.Controls.Add(Me.Label32)
        Me.TabPage4.Controls.Add(Me.Label31)
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.Label29)
        Me.TabPage4.Controls.Add(Me.ComboBox12)
        Me.TabPage4.Controls.Add(Me.ComboBox11)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.ComboBox10)
        Me.TabPage4.Controls.Add(Me.ComboBox9)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.ComboBox8)
        Me.TabPage4.Controls.Add(Me.Label22)
        Me.TabPage4.Controls.Add(Me.ComboBox7)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Name = "TabPage4"
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        '
        'ComboBox28
        '
        resources.ApplyResources(Me.ComboBox28, "ComboBox28")
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.Name = "ComboBox28"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.ForeColor = System.Drawing.Color.DimGray
        Me.Label52.Name = "Label52"
        '
        'ComboBox21
        '
        resources.ApplyResources(Me.ComboBox21, "ComboBox21")
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Name = "ComboBox21"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Name = "Label38"
        '
        'ComboBox20
        '
        resources.ApplyResources(Me.ComboBox20, "ComboBox20")
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.Name = "ComboBox20"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.DimGray
        Me.Label37.Name = "Label37"
        '
        'ComboBox19
        '
        resources.ApplyResources(Me.ComboBox19, "ComboBox19")
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.Name = "ComboBox19"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Name = "Label36"
        '
        'ComboBox18
        '
        resources.ApplyResources(Me.ComboBox18, "ComboBox18")
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.Name = "ComboBox18"
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox17, "ComboBox17")
        Me.ComboBox17.Name = "ComboBox17"
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox16, "ComboBox16")
        Me.ComboBox16.Name = "ComboBox16"
        '
        'ComboBox15
        '
        resources.ApplyResources(Me.ComboBox15, "ComboBox15")
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Name = "ComboBox15"
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox14, "ComboBox14")
        Me.ComboBox14.Name = "ComboBox14"
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox13, "ComboBox13")
        Me.ComboBox13.Name = "ComboBox13"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label33.ForeColor = System.Drawing.Color.DimGray
        Me.Label33.Name = "Label33"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Name = "Label32"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.ForeColor = System.Drawing.Color.DimGray
        Me.Label31.Name = "Label31"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Name = "Label30"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Name = "Label29"
        '
        'ComboBox12
        '
        resources.ApplyResources(Me.ComboBox12, "ComboBox12")
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Name = "ComboBox12"
        '
        'ComboBox11
        '
        resources.ApplyResources(Me.ComboBox11, "ComboBox11")
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Name = "ComboBox11"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Name = "Label26"
        '
        'ComboBox10
        '
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Name = "ComboBox10"
        '
        'ComboBox9
        '
        resources.ApplyResources(Me.ComboBox9, "ComboBox9")
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Name = "ComboBox9"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Name = "Label23"
        '
        'ComboBox8
        '
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Name = "ComboBox8"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Name = "Label22"
        '
        'ComboBox7
        '
        resources.ApplyResources(Me.ComboBox7, "ComboBox7")
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Name = "ComboBox7"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.WhiteSmoke
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Name = "Label21"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.SimpleButton3)
        Me.TabPage5.Controls.Add(Me.TV2)
        Me.TabPage5.Name = "TabPage5"
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        '
        'SimpleButton3
        '
        resources.ApplyResources(Me.SimpleButton3, "SimpleButton3")
        Me.SimpleButton3.Appearance.Font = CType(resources.GetObject("SimpleButton3.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton3.Appearance.ForeColor = CType(resources.GetObject("SimpleButton3.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImageOptions.Image = CType(resources.GetObject("SimpleButton3.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        '
        'TV2
        '
        resources.ApplyResources(Me.TV2, "TV2")
        Me.TV2.Name = "TV2"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.SimpleButton4)
        Me.TabPage6.Controls.Add(Me.K_ComboBox15)
        Me.TabPage6.Controls.Add(Me.K_ComboBox14)
        Me.TabPage6.Controls.Add(Me.K_ComboBox13)
        Me.TabPage6.Controls.Add(Me.K_ComboBox12)
        Me.TabPage6.Controls.Add(Me.K_ComboBox11)
        Me.TabPage6.Controls.Add(Me.K_ComboBox10)
        Me.TabPage6.Controls.Add(Me.K_ComboBox9)
        Me.TabPage6.Controls.Add(Me.K_ComboBox8)
        Me.TabPage6.Controls.Add(Me.K_ComboBox7)
        Me.TabPage6.Controls.Add(Me.K_ComboBox6)
        Me.TabPage6.Controls.Add(Me.K_ComboBox5)
        Me.TabPage6.Controls.Add(Me.K_ComboBox4)
        Me.TabPage6.Controls.Add(Me.K_ComboBox3)
        Me.TabPage6.Controls.Add(Me.K_ComboBox2)
        Me.TabPage6.Controls.Add(Me.K_ComboBox1)
        Me.TabPage6.Controls.Add(Me.K_Button15)
        Me.TabPage6.Controls.Add(Me.K_Button14)
        Me.TabPage6.Controls.Add(Me.K_Button13)
        Me.TabPage6.Controls.Add(Me.K_Button12)
        Me.TabPage6.Controls.Add(Me.K_Button11)
        Me.TabPage6.Controls.Add(Me.K_Button10)
        Me.TabPage6.Controls.Add(Me.K_Button9)
        Me.TabPage6.Controls.Add(Me.K_Button8)
        Me.TabPage6.Controls.Add(Me.K_Button7)
        Me.TabPage6.Controls.Add(Me.K_Button6)
        Me.TabPage6.Controls.Add(Me.K_Button5)
        Me.TabPage6.Controls.Add(Me.K_Button4)
        Me.TabPage6.Controls.Add(Me.K_Button16)
        Me.TabPage6.Controls.Add(Me.K_Button17)
        Me.TabPage6.Controls.Add(Me.K_Button18)
        Me.TabPage6.Name = "TabPage6"
        resources.ApplyResources(Me.TabPage6, "TabPage6")
        '
        'SimpleButton4
        '
        resources.ApplyResources(Me.SimpleButton4, "SimpleButton4")
        Me.SimpleButton4.Appearance.Font = CType(resources.GetObject("SimpleButton4.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton4.Appearance.ForeColor = CType(resources.GetObject("SimpleButton4.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        '
        'K_ComboBox15
        '
        resources.ApplyResources(Me.K_ComboBox15, "K_ComboBox15")
        Me.K_ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox15.Name = "K_ComboBox15"
        '
        'K_ComboBox14
        '
        resources.ApplyResources(Me.K_ComboBox14, "K_ComboBox14")
        Me.K_ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox14.Name = "K_ComboBox14"
        '
        'K_ComboBox13
        '
        resources.ApplyResources(Me.K_ComboBox13, "K_ComboBox13")
        Me.K_ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox13.Name = "K_ComboBox13"
        '
        'K_ComboBox12
        '
        resources.ApplyResources(Me.K_ComboBox12, "K_ComboBox12")
        Me.K_ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox12.Name = "K_ComboBox12"
        '
        'K_ComboBox11
        '
        resources.ApplyResources(Me.K_ComboBox11, "K_ComboBox11")
        Me.K_ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox11.Name = "K_ComboBox11"
        '
        'K_ComboBox10
        '
        resources.ApplyResources(Me.K_ComboBox10, "K_ComboBox10")
        Me.K_ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox10.Name = "K_ComboBox10"
        '
        'K_ComboBox9
        '
        resources.ApplyResources(Me.K_ComboBox9, "K_ComboBox9")
        Me.K_ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox9.Name = "K_ComboBox9"
        '
        'K_ComboBox8
        '
        resources.ApplyResources(Me.K_ComboBox8, "K_ComboBox8")
        Me.K_ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox8.Name = "K_ComboBox8"
        '
        'K_ComboBox7
        '
        resources.ApplyResources(Me.K_ComboBox7, "K_ComboBox7")
        Me.K_ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox7.Name = "K_ComboBox7"
        '
        'K_ComboBox6
        '
        resources.ApplyResources(Me.K_ComboBox6, "K_ComboBox6")
        Me.K_ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox6.Name = "K_ComboBox6"
        '
        'K_ComboBox5
        '
        resources.ApplyResources(Me.K_ComboBox5, "K_ComboBox5")
        Me.K_ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox5.Name = "K_ComboBox5"
        '
        'K_ComboBox4
        '
        resources.ApplyResources(Me.K_ComboBox4, "K_ComboBox4")
        Me.K_ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox4.Name = "K_ComboBox4"
        '
        'K_ComboBox3
        '
        resources.ApplyResources(Me.K_ComboBox3, "K_ComboBox3")
        Me.K_ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox3.Name = "K_ComboBox3"
        '
        'K_ComboBox2
        '
        resources.ApplyResources(Me.K_ComboBox2, "K_ComboBox2")
        Me.K_ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox2.Name = "K_ComboBox2"
        '
        'K_ComboBox1
        '
        resources.ApplyResources(Me.K_ComboBox1, "K_ComboBox1")
        Me.K_ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_ComboBox1.Name = "K_ComboBox1"
        '
        'K_Button15
        '
        Me.K_Button15.Appearance.Font = CType(resources.GetObject("K_Button15.Appearance.Font"), System.Drawing.Font)
        Me.K_Button15.Appearance.Options.UseFont = True
        Me.K_Button15.ImageOptions.Image = CType(resources.GetObject("K_Button15.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button15, "K_Button15")
        Me.K_Button15.LookAndFeel.SkinName = "Lilian"
        Me.K_Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button15.Name = "K_Button15"
        '
        'K_Button14
        '
        Me.K_Button14.Appearance.Font = CType(resources.GetObject("K_Button14.Appearance.Font"), System.Drawing.Font)
        Me.K_Button14.Appearance.Options.UseFont = True
        Me.K_Button14.ImageOptions.Image = CType(resources.GetObject("K_Button14.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button14, "K_Button14")
        Me.K_Button14.LookAndFeel.SkinName = "Lilian"
        Me.K_Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button14.Name = "K_Button14"
        '
        'K_Button13
        '
        Me.K_Button13.Appearance.Font = CType(resources.GetObject("K_Button13.Appearance.Font"), System.Drawing.Font)
        Me.K_Button13.Appearance.Options.UseFont = True
        Me.K_Button13.ImageOptions.Image = CType(resources.GetObject("K_Button13.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button13, "K_Button13")
        Me.K_Button13.LookAndFeel.SkinName = "Lilian"
        Me.K_Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button13.Name = "K_Button13"
        '
        'K_Button12
        '
        Me.K_Button12.Appearance.Font = CType(resources.GetObject("K_Button12.Appearance.Font"), System.Drawing.Font)
        Me.K_Button12.Appearance.Options.UseFont = True
        Me.K_Button12.ImageOptions.Image = CType(resources.GetObject("K_Button12.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button12, "K_Button12")
        Me.K_Button12.LookAndFeel.SkinName = "Lilian"
        Me.K_Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button12.Name = "K_Button12"
        '
        'K_Button11
        '
        Me.K_Button11.Appearance.Font = CType(resources.GetObject("K_Button11.Appearance.Font"), System.Drawing.Font)
        Me.K_Button11.Appearance.Options.UseFont = True
        Me.K_Button11.ImageOptions.Image = CType(resources.GetObject("K_Button11.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button11, "K_Button11")
        Me.K_Button11.LookAndFeel.SkinName = "Lilian"
        Me.K_Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button11.Name = "K_Button11"
        '
        'K_Button10
        '
        Me.K_Button10.Appearance.Font = CType(resources.GetObject("K_Button10.Appearance.Font"), System.Drawing.Font)
        Me.K_Button10.Appearance.Options.UseFont = True
        Me.K_Button10.ImageOptions.Image = CType(resources.GetObject("K_Button10.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button10, "K_Button10")
        Me.K_Button10.LookAndFeel.SkinName = "Lilian"
        Me.K_Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button10.Name = "K_Button10"
        '
        'K_Button9
        '
        Me.K_Button9.Appearance.Font = CType(resources.GetObject("K_Button9.Appearance.Font"), System.Drawing.Font)
        Me.K_Button9.Appearance.Options.UseFont = True
        Me.K_Button9.ImageOptions.Image = CType(resources.GetObject("K_Button9.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button9, "K_Button9")
        Me.K_Button9.LookAndFeel.SkinName = "Lilian"
        Me.K_Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button9.Name = "K_Button9"
        '
        'K_Button8
        '
        Me.K_Button8.Appearance.Font = CType(resources.GetObject("K_Button8.Appearance.Font"), System.Drawing.Font)
        Me.K_Button8.Appearance.Options.UseFont = True
        Me.K_Button8.ImageOptions.Image = CType(resources.GetObject("K_Button8.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button8, "K_Button8")
        Me.K_Button8.LookAndFeel.SkinName = "Lilian"
        Me.K_Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button8.Name = "K_Button8"
        '
        'K_Button7
        '
        Me.K_Button7.Appearance.Font = CType(resources.GetObject("K_Button7.Appearance.Font"), System.Drawing.Font)
        Me.K_Button7.Appearance.Options.UseFont = True
        Me.K_Button7.ImageOptions.Image = CType(resources.GetObject("K_Button7.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button7, "K_Button7")
        Me.K_Button7.LookAndFeel.SkinName = "Lilian"
        Me.K_Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button7.Name = "K_Button7"
        '
        'K_Button6
        '
        Me.K_Button6.Appearance.Font = CType(resources.GetObject("K_Button6.Appearance.Font"), System.Drawing.Font)
        Me.K_Button6.Appearance.Options.UseFont = True
        Me.K_Button6.ImageOptions.Image = CType(resources.GetObject("K_Button6.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button6, "K_Button6")
        Me.K_Button6.LookAndFeel.SkinName = "Lilian"
        Me.K_Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button6.Name = "K_Button6"
        '
        'K_Button5
        '
        Me.K_Button5.Appearance.Font = CType(resources.GetObject("K_Button5.Appearance.Font"), System.Drawing.Font)
        Me.K_Button5.Appearance.Options.UseFont = True
        Me.K_Button5.ImageOptions.Image = CType(resources.GetObject("K_Button5.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button5, "K_Button5")
        Me.K_Button5.LookAndFeel.SkinName = "Lilian"
        Me.K_Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button5.Name = "K_Button5"
        '
        'K_Button4
        '
        Me.K_Button4.Appearance.Font = CType(resources.GetObject("K_Button4.Appearance.Font"), System.Drawing.Font)
        Me.K_Button4.Appearance.Options.UseFont = True
        Me.K_Button4.ImageOptions.Image = CType(resources.GetObject("K_Button4.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button4, "K_Button4")
        Me.K_Button4.LookAndFeel.SkinName = "Lilian"
        Me.K_Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button4.Name = "K_Button4"
        '
        'K_Button16
        '
        Me.K_Button16.Appearance.Font = CType(resources.GetObject("K_Button16.Appearance.Font"), System.Drawing.Font)
        Me.K_Button16.Appearance.Options.UseFont = True
        Me.K_Button16.ImageOptions.Image = CType(resources.GetObject("K_Button16.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button16, "K_Button16")
        Me.K_Button16.LookAndFeel.SkinName = "Lilian"
        Me.K_Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button16.Name = "K_Button16"
        '
        'K_Button17
        '
        Me.K_Button17.Appearance.Font = CType(resources.GetObject("K_Button17.Appearance.Font"), System.Drawing.Font)
        Me.K_Button17.Appearance.Options.UseFont = True
        Me.K_Button17.ImageOptions.Image = CType(resources.GetObject("K_Button17.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button17, "K_Button17")
        Me.K_Button17.LookAndFeel.SkinName = "Lilian"
        Me.K_Button17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button17.Name = "K_Button17"
        '
        'K_Button18
        '
        Me.K_Button18.Appearance.Font = CType(resources.GetObject("K_Button18.Appearance.Font"), System.Drawing.Font)
        Me.K_Button18.Appearance.Options.UseFont = True
        Me.K_Button18.ImageOptions.Image = CType(resources.GetObject("K_Button18.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.K_Button18, "K_Button18")
        Me.K_Button18.LookAndFeel.SkinName = "Lilian"
        Me.K_Button18.LookAndFeel.UseDefaultLookAndFeel = False
        Me.K_Button18.Name = "K_Button18"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TV1)
        Me.TabPage7.Controls.Add(Me.Panel4)
        Me.TabPage7.Name = "TabPage7"
        resources.ApplyResources(Me.TabPage7, "TabPage7")
        '
        'TV1
        '
        Me.TV1.Appearance.FocusedRow.ForeColor = CType(resources.GetObject("TV1.Appearance.FocusedRow.ForeColor"), System.Drawing.Color)
        Me.TV1.Appearance.FocusedRow.Options.UseForeColor = True
        Me.TV1.Appearance.Row.Font = CType(resources.GetObject("TV1.Appearance.Row.Font"), System.Drawing.Font)
        Me.TV1.Appearance.Row.ForeColor = CType(resources.GetObject("TV1.Appearance.Row.ForeColor"), System.Drawing.Color)
        Me.TV1.Appearance.Row.Options.UseFont = True
        Me.TV1.Appearance.Row.Options.UseForeColor = True
        Me.TV1.Appearance.TreeLine.Font = CType(resources.GetObject("TV1.Appearance.TreeLine.Font"), System.Drawing.Font)
        Me.TV1.Appearance.TreeLine.ForeColor = CType(resources.GetObject("TV1.Appearance.TreeLine.ForeColor"), System.Drawing.Color)
        Me.TV1.Appearance.TreeLine.Options.UseFont = True
        Me.TV1.Appearance.TreeLine.Options.UseForeColor = True
        resources.ApplyResources(Me.TV1, "TV1")
        Me.TV1.Name = "TV1"
        Me.TV1.OptionsView.AnimationType = CType(2, DevExpress.XtraTreeList.TreeListAnimationType)
        Me.TV1.OptionsView.ShowColumns = False
        Me.TV1.OptionsView.ShowIndicator = False
        Me.TV1.OptionsView.TreeLineStyle = CType(23, DevExpress.XtraTreeList.LineStyle)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SimpleButton7)
        Me.Panel4.Controls.Add(Me.SimpleButton5)
        Me.Panel4.Controls.Add(Me.SimpleButton6)
        Me.Panel4.Controls.Add(Me.SimpleButton8)
        Me.Panel4.Controls.Add(Me.Label47)
        Me.Panel4.Controls.Add(Me.K_Combo2)
        Me.Panel4.Controls.Add(Me.SimpleButton10)
        Me.Panel4.Controls.Add(Me.SimpleButton11)
        Me.Panel4.Controls.Add(Me.Label48)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        '
        'SimpleButton7
        '
        resources.ApplyResources(Me.SimpleButton7, "SimpleButton7")
        Me.SimpleButton7.Appearance.Font = CType(resources.GetObject("SimpleButton7.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton7.Appearance.ForeColor = CType(resources.GetObject("SimpleButton7.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton7.Appearance.Options.UseFont = True
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.ImageOptions.Image = CType(resources.GetObject("SimpleButton7.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = CType(resources.GetObject("SimpleButton5.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton5.Appearance.ForeColor = CType(resources.GetObject("SimpleButton5.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton5, "SimpleButton5")
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = CType(resources.GetObject("SimpleButton6.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton6.Appearance.ForeColor = CType(resources.GetObject("SimpleButton6.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.SimpleButton6, "SimpleButton6")
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        '
        'SimpleButton8
        '
        resources.ApplyResources(Me.SimpleButton8, "SimpleButton8")
        Me.SimpleButton8.Appearance.Font = CType(resources.GetObject("SimpleButton8.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton8.Appearance.ForeColor = CType(resources.GetObject("SimpleButton8.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton8.Appearance.Options.UseFont = True
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton8.ImageOptions.Image = CType(resources.GetObject("SimpleButton8.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.ForeColor = System.Drawing.Color.DimGray
        Me.Label47.Name = "Label47"
        '
        'K_Combo2
        '
        resources.ApplyResources(Me.K_Combo2, "K_Combo2")
        Me.K_Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_Combo2.Name = "K_Combo2"
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.Font = CType(resources.GetObject("SimpleButton10.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton10.Appearance.ForeColor = CType(resources.GetObject("SimpleButton10.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton10.ImageOptions.Image = CType(resources.GetObject("SimpleButton10.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton10, "SimpleButton10")
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Appearance.Font = CType(resources.GetObject("SimpleButton11.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton11.Appearance.ForeColor = CType(resources.GetObject("SimpleButton11.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton11.Appearance.Options.UseFont = True
        Me.SimpleButton11.Appearance.Options.UseForeColor = True
        Me.SimpleButton11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton11.ImageOptions.Image = CType(resources.GetObject("SimpleButton11.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.SimpleButton11, "SimpleButton11")
        Me.SimpleButton11.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.ForeColor = System.Drawing.Color.DimGray
        Me.Label48.Name = "Label48"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.SimpleButton13)
        Me.TabPage8.Controls.Add(Me.Label59)
        Me.TabPage8.Controls.Add(Me.TextBox26)
        Me.TabPage8.Controls.Add(Me.TextBox25)
        Me.TabPage8.Controls.Add(Me.TextBox24)
        Me.TabPage8.Controls.Add(Me.TextBox23)
        Me.TabPage8.Controls.Add(Me.TextBox22)
        Me.TabPage8.Controls.Add(Me.TextBox21)
        Me.TabPage8.Controls.Add(Me.Label58)
        Me.TabPage8.Controls.Add(Me.Label57)
        Me.TabPage8.Controls.Add(Me.Label56)
        Me.TabPage8.Controls.Add(Me.Label55)
        Me.TabPage8.Controls.Add(Me.Label54)
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Name = "TabPage8"
        resources.ApplyResources(Me.TabPage8, "TabPage8")
        '
        'SimpleButton13
        '
        resources.ApplyResources(Me.SimpleButton13, "SimpleButton13")
        Me.SimpleButton13.Appearance.Font = CType(resources.GetObject("SimpleButton13.Appearance.Font"), System.Drawing.Font)
        Me.SimpleButton13.Appearance.ForeColor = CType(resources.GetObject("SimpleButton13.Appearance.ForeColor"), System.Drawing.Color)
        Me.SimpleButton13.Appearance.Options.UseFont = True
        Me.SimpleButton13.Appearance.Options.UseForeColor = True
        Me.SimpleButton13.ImageOptions.Image = CType(resources.GetObject("SimpleButton13.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton13.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton13.Name = "SimpleButton13"
        '
        'Label59
        '
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.ForeColor = System.Drawing.Color.Blue
        Me.Label59.Name = "Label59"
        '
        'TextBox26
        '
        resources.ApplyResources(Me.TextBox26, "TextBox26")
        Me.TextBox26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox26.Name = "TextBox26"
        '
        'TextBox25
        '
        resources.ApplyResources(Me.TextBox25, "TextBox25")
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Name = "TextBox25"
        '
        'TextBox24
        '
        resources.ApplyResources(Me.TextBox24, "TextBox24")
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Name = "TextBox24"
        '
        'TextBox23
        '
        resources.ApplyResources(Me.TextBox23, "TextBox23")
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Name = "TextBox23"
        '
        'TextBox22
        '
        resources.ApplyResources(Me.TextBox22, "TextBox22")
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Name = "TextBox22"
        '
        'TextBox21
        '
        resources.ApplyResources(Me.TextBox21, "TextBox21")
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Name = "TextBox21"
        '
        'Label58
        '
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.ForeColor = System.Drawing.Color.DimGray
        Me.Label58.Name = "Label58"
        '
        'Label57
        '
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.ForeColor = System.Drawing.Color.DimGray
        Me.Label57.Name = "Label57"
        '
        'Label56
        '
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.ForeColor = System.Drawing.Color.DimGray
        Me.Label56.Name = "Label56"
        '
        'Label55
        '
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.ForeColor = System.Drawing.Color.DimGray
        Me.Label55.Name = "Label55"
        '
        'Label54
        '
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.ForeColor = System.Drawing.Color.DimGray
        Me.Label54.Name = "Label54"
        '
        'Label53
        '
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.ForeColor = System.Drawing.Color.DimGray
        Me.Label53.Name = "Label53"
        '
        'Button32
        '
        resources.ApplyResources(Me.Button32, "Button32")
        Me.Button32.Appearance.Font = CType(resources.GetObject("Button32.Appearance.Font"), System.Drawing.Font)
        Me.Button32.Appearance.ForeColor = CType(resources.GetObject("Button32.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button32.Appearance.Options.UseFont = True
        Me.Button32.Appearance.Options.UseForeColor = True
        Me.Button32.ImageOptions.Image = CType(resources.GetObject("Button32.ImageOptions.Image"), System.Drawing.Image)
        Me.Button32.LookAndFeel.SkinName = "Lilian"
        Me.Button32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button32.Name = "Button32"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.B_KAYIT)
        Me.Panel1.Controls.Add(Me.B_YENI)
        Me.Panel1.Controls.Add(Me.B_SIL)
        Me.Panel1.Controls.Add(Me.B_ARA)
        Me.Panel1.Controls.Add(Me.Button32)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.L_Gs)
        Me.Panel2.Controls.Add(Me.B_Gs)
        Me.Panel2.Controls.Add(Me.T_Gs)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.KKON)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.K_ID)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.B_BUL)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.TextBox3)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'L_Gs
        '
        resources.ApplyResources(Me.L_Gs, "L_Gs")
        Me.L_Gs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_Gs.ForeColor = System.Drawing.Color.DimGray
        Me.L_Gs.Name = "L_Gs"
        '
        'B_Gs
        '
        Me.B_Gs.Appearance.ForeColor = CType(resources.GetObject("B_Gs.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_Gs.Appearance.Options.UseForeColor = True
        resources.ApplyResources(Me.B_Gs, "B_Gs")
        Me.B_Gs.LookAndFeel.SkinName = "Lilian"
        Me.B_Gs.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Gs.Name = "B_Gs"
        '
        'T_Gs
        '
        Me.T_Gs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.T_Gs, "T_Gs")
        Me.T_Gs.Name = "T_Gs"
        '
        'Label60
        '
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.ForeColor = System.Drawing.Color.DimGray
        Me.Label60.Name = "Label60"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SU_MenuItem7, Me.SU_MenuItem8, Me.MenuItem3, Me.MenuItem1, Me.MenuItem2, Me.MenuItem4, Me.SU_MenuItem9})
        '
        'SU_MenuItem7
        '
        Me.SU_MenuItem7.Index = 0
        resources.ApplyResources(Me.SU_MenuItem7, "SU_MenuItem7")
        '
        'SU_MenuItem8
        '
        Me.SU_MenuItem8.Index = 1
        resources.ApplyResources(Me.SU_MenuItem8, "SU_MenuItem8")
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        resources.ApplyResources(Me.MenuItem3, "MenuItem3")
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        resources.ApplyResources(Me.MenuItem1, "MenuItem1")
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        resources.ApplyResources(Me.MenuItem2, "MenuItem2")
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 5
        resources.ApplyResources(Me.MenuItem4, "MenuItem4")
        '
        'SU_MenuItem9
        '
        Me.SU_MenuItem9.Index = 6
        resources.ApplyResources(Me.SU_MenuItem9, "SU_MenuItem9")
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.KMY_1, Me.KMY_2, Me.KMY_3, Me.KMY_4, Me.KMY_5, Me.KMY_6, Me.KMY_7, Me.KMY_8, Me.KMY_9, Me.KMY_10})
        '
        'KMY_1
        '
        Me.KMY_1.Index = 0
        resources.ApplyResources(Me.KMY_1, "KMY_1")
        '
        'KMY_2
        '
        Me.KMY_2.Index = 1
        resources.ApplyResources(Me.KMY_2, "KMY_2")
        '
        'KMY_3
        '
        Me.KMY_3.Index = 2
        resources.ApplyResources(Me.KMY_3, "KMY_3")
        '
        'KMY_4
        '
        Me.KMY_4.Index = 3
        resources.ApplyResources(Me.KMY_4, "KMY_4")
        '
        'KMY_5
        '
        Me.KMY_5.Index = 4
        resources.ApplyResources(Me.KMY_5, "KMY_5")
        '
        'KMY_6
        '
        Me.KMY_6.Index = 5
        resources.ApplyResources(Me.KMY_6, "KMY_6")
        '
        'KMY_7
        '
        Me.KMY_7.Index = 6
        resources.ApplyResources(Me.KMY_7, "KMY_7")
        '
        'KMY_8
        '
        Me.KMY_8.Index = 7
        resources.ApplyResources(Me.KMY_8, "KMY_8")
        '
        'KMY_9
        '
        Me.KMY_9.Index = 8
        resources.ApplyResources(Me.KMY_9, "KMY_9")
        '
        'KMY_10
        '
        Me.KMY_10.Index = 9
        resources.ApplyResources(Me.KMY_10, "KMY_10")
        '
        'ContextMenu3
        '
        Me.ContextMenu3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        resources.ApplyResources(Me.MenuItem5, "MenuItem5")
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        resources.ApplyResources(Me.MenuItem6, "MenuItem6")
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        resources.ApplyResources(Me.MenuItem7, "MenuItem7")
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        resources.ApplyResources(Me.MenuItem8, "MenuItem8")
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        resources.ApplyResources(Me.MenuItem9, "MenuItem9")
        '
        'ContextMenu4
        '
        Me.ContextMenu4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14})
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        resources.ApplyResources(Me.MenuItem10, "MenuItem10")
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        resources.ApplyResources(Me.MenuItem11, "MenuItem11")
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 2
        resources.ApplyResources(Me.MenuItem12, "MenuItem12")
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        resources.ApplyResources(Me.MenuItem13, "MenuItem13")
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        resources.ApplyResources(Me.MenuItem14, "MenuItem14")
        '
        'KULLANICI
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "KULLANICI"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.TV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ComboBox21 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TV2 As System.Windows.Forms.TreeView
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Button32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents B_Gs As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents SU_MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents SU_MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents SU_MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu3 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu4 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
End Class
