Partial Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CbM_OzNitelik = New eyaz.CbMs()
        Me.CB_Uretim1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton11 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton12 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.HL_LISTE3 = New GALBEREX.HL_LISTE()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.TNsayi2 = New eyaz.TNsayi()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CbMs1 = New eyaz.CbMs()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Button46 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Button45 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.Button35 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button36 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.SGruplar1 = New GALBEREX.SGruplar()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Button39 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button40 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tsayi6 = New eyaz.Tsayi()
        Me.Tsayi5 = New eyaz.Tsayi()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton30 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton29 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.SimpleButton28 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton27 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.CB_Uretim = New System.Windows.Forms.ComboBox()
        Me.SimpleButton23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton22 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.Button48 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Button47 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button43 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button44 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button37 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.CBM_OzNitelik2 = New eyaz.CbMs()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.SGruplar2 = New GALBEREX.SGruplar()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.SimpleButton26 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.Button22 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button21 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.TNsayi3 = New eyaz.TNsayi()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.SimpleButton16 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton18 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton19 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton20 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton21 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton17 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton14 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button26 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button25 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button24 = New DevExpress.XtraEditors.SimpleButton()
        Me.HL_LISTE6 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE8 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE9 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE10 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE11 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE7 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE4 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE5 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE2 = New GALBEREX.HL_LISTE()
        Me.HL_LISTE1 = New GALBEREX.HL_LISTE()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.C_YURORTA = New System.Windows.Forms.CheckBox()
        Me.C_ORTA = New System.Windows.Forms.CheckBox()
        Me.C_LIFO = New System.Windows.Forms.CheckBox()
        Me.C_FIFO = New System.Windows.Forms.CheckBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button42 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button31 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button30 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button29 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button28 = New DevExpress.XtraEditors.SimpleButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button27 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.SimpleButton13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Button50 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.SimpleButton24 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton25 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Tsayi4 = New eyaz.Tsayi()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BTN_Barkod = New DevExpress.XtraEditors.SimpleButton()
        Me.CBB_Barkod2 = New System.Windows.Forms.ComboBox()
        Me.CBB_Barkod1 = New System.Windows.Forms.ComboBox()
        Me.CBB_Barkod = New System.Windows.Forms.ComboBox()
        Me.CHB_Barkod2 = New System.Windows.Forms.CheckBox()
        Me.CHB_Barkod1 = New System.Windows.Forms.CheckBox()
        Me.CHB_Barkod = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button49 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox1.Location = New System.Drawing.Point(156, 3)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(104, 20)
        Me.TextBox1.TabIndex = 36
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox2.Location = New System.Drawing.Point(300, 3)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(103, 20)
        Me.TextBox2.TabIndex = 41
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(4, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox1.TabIndex = 42
        Me.CheckBox1.Text = "Stok kod aralığı      > <"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(4, 236)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox2.TabIndex = 47
        Me.CheckBox2.Text = "Stok barkod aralığı   > <"
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox3.Location = New System.Drawing.Point(156, 236)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(104, 20)
        Me.TextBox3.TabIndex = 46
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox4.Location = New System.Drawing.Point(291, 236)
        Me.TextBox4.MaxLength = 30
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(215, 20)
        Me.TextBox4.TabIndex = 45
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(4, 56)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(144, 20)
        Me.CheckBox3.TabIndex = 48
        Me.CheckBox3.Text = "Stok özel kodu            ="
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox5.Location = New System.Drawing.Point(156, 55)
        Me.TextBox5.MaxLength = 50
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(380, 20)
        Me.TextBox5.TabIndex = 49
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox6.Location = New System.Drawing.Point(156, 29)
        Me.TextBox6.MaxLength = 100
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(380, 20)
        Me.TextBox6.TabIndex = 51
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(3, 32)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(144, 18)
        Me.CheckBox4.TabIndex = 50
        Me.CheckBox4.Text = "Stok Adı"
        '
        'Button4
        '
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Location = New System.Drawing.Point(260, 1)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(28, 24)
        Me.Button4.TabIndex = 53
        Me.Button4.Text = "..."
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(260, 234)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(28, 24)
        Me.Button5.TabIndex = 54
        Me.Button5.Text = "..."
        '
        'Button8
        '
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Location = New System.Drawing.Point(508, 234)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(28, 24)
        Me.Button8.TabIndex = 57
        Me.Button8.Text = "..."
        '
        'Button9
        '
        Me.Button9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(403, 1)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(28, 24)
        Me.Button9.TabIndex = 56
        Me.Button9.Text = "..."
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 8)
        Me.ProgressBar1.Maximum = 999999999
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(620, 20)
        Me.ProgressBar1.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(43, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 19)
        Me.Label4.TabIndex = 60
        Me.Label4.Text = "Güncellenecek Fiyat"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.Location = New System.Drawing.Point(43, 56)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(156, 24)
        Me.ComboBox1.TabIndex = 61
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox2.Location = New System.Drawing.Point(690, 56)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(56, 24)
        Me.ComboBox2.TabIndex = 62
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(694, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 19)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "İşlem"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(750, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(155, 19)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "Değer"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(750, 57)
        Me.TextBox7.MaxLength = 100
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(155, 22)
        Me.TextBox7.TabIndex = 65
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox3.Location = New System.Drawing.Point(243, 56)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(441, 24)
        Me.ComboBox3.TabIndex = 68
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(243, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(300, 19)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Kaynak Fiyat"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.BackColor = System.Drawing.Color.Gainsboro
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(339, 92)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(566, 20)
        Me.CheckBox5.TabIndex = 69
        Me.CheckBox5.Text = "Kaynak Fiyat 0 ise güncelleme"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(207, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 19)
        Me.Label8.TabIndex = 70
        Me.Label8.Text = " = "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(3, 262)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(143, 20)
        Me.CheckBox6.TabIndex = 71
        Me.CheckBox6.Text = "Yayıncı"
        '
        'Button7
        '
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Location = New System.Drawing.Point(260, 259)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(28, 24)
        Me.Button7.TabIndex = 73
        Me.Button7.Text = "..."
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox8.Location = New System.Drawing.Point(156, 261)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(104, 20)
        Me.TextBox8.TabIndex = 72
        '
        'Button10
        '
        Me.Button10.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseFont = True
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.Location = New System.Drawing.Point(260, 286)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(28, 24)
        Me.Button10.TabIndex = 76
        Me.Button10.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox9.Location = New System.Drawing.Point(156, 288)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(104, 20)
        Me.TextBox9.TabIndex = 75
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(3, 286)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(143, 20)
        Me.CheckBox7.TabIndex = 74
        Me.CheckBox7.Text = "Eser Sahibi"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(291, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(246, 23)
        Me.Label9.TabIndex = 77
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(291, 288)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(246, 22)
        Me.Label10.TabIndex = 78
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox8
        '
        Me.CheckBox8.BackColor = System.Drawing.Color.Gainsboro
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Location = New System.Drawing.Point(43, 92)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(284, 20)
        Me.CheckBox8.TabIndex = 79
        Me.CheckBox8.Text = "Varolan fiyat büyük ise bu fiyatı koru"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(648, 7)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(161, 20)
        Me.CheckBox9.TabIndex = 95
        Me.CheckBox9.Text = "Stok Grup Bilgisi"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(8, 13)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1028, 310)
        Me.TabControl1.TabIndex = 96
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.ComboBox27)
        Me.TabPage1.Controls.Add(Me.ComboBox20)
        Me.TabPage1.Controls.Add(Me.CheckBox26)
        Me.TabPage1.Controls.Add(Me.CheckBox25)
        Me.TabPage1.Controls.Add(Me.CheckBox24)
        Me.TabPage1.Controls.Add(Me.CbM_OzNitelik)
        Me.TabPage1.Controls.Add(Me.CB_Uretim1)
        Me.TabPage1.Controls.Add(Me.CheckBox20)
        Me.TabPage1.Controls.Add(Me.SimpleButton11)
        Me.TabPage1.Controls.Add(Me.SimpleButton12)
        Me.TabPage1.Controls.Add(Me.ComboBox26)
        Me.TabPage1.Controls.Add(Me.Label100)
        Me.TabPage1.Controls.Add(Me.HL_LISTE3)
        Me.TabPage1.Controls.Add(Me.ComboBox16)
        Me.TabPage1.Controls.Add(Me.ComboBox15)
        Me.TabPage1.Controls.Add(Me.CheckBox23)
        Me.TabPage1.Controls.Add(Me.TNsayi2)
        Me.TabPage1.Controls.Add(Me.CbMs2)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.CbMs1)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.TbTarih3)
        Me.TabPage1.Controls.Add(Me.TbTarih2)
        Me.TabPage1.Controls.Add(Me.CheckBox22)
        Me.TabPage1.Controls.Add(Me.ComboBox21)
        Me.TabPage1.Controls.Add(Me.CheckBox21)
        Me.TabPage1.Controls.Add(Me.TNsayi1)
        Me.TabPage1.Controls.Add(Me.TextBox19)
        Me.TabPage1.Controls.Add(Me.Button46)
        Me.TabPage1.Controls.Add(Me.TextBox15)
        Me.TabPage1.Controls.Add(Me.Button45)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox19)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.Button35)
        Me.TabPage1.Controls.Add(Me.Button36)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.CheckBox16)
        Me.TabPage1.Controls.Add(Me.CheckBox15)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.ComboBox13)
        Me.TabPage1.Controls.Add(Me.SGruplar1)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.ComboBox12)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.ComboBox10)
        Me.TabPage1.Controls.Add(Me.ComboBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Controls.Add(Me.Ttextbox2)
        Me.TabPage1.Controls.Add(Me.Ttextbox1)
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.Button10)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.TabPage1.Controls.Add(Me.Button17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1020, 284)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Arama Kriterleri"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ComboBox27
        '
        Me.ComboBox27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox27.ItemHeight = 16
        Me.ComboBox27.Items.AddRange(New Object() {"Tümü", "Aktif", "Pasif"})
        Me.ComboBox27.Location = New System.Drawing.Point(870, 211)
        Me.ComboBox27.MaxLength = 10
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(142, 24)
        Me.ComboBox27.TabIndex = 224
        '
        'ComboBox20
        '
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox20.ItemHeight = 16
        Me.ComboBox20.Items.AddRange(New Object() {"Tümü", "Aktif", "Pasif"})
        Me.ComboBox20.Location = New System.Drawing.Point(648, 211)
        Me.ComboBox20.MaxLength = 10
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(144, 24)
        Me.ComboBox20.TabIndex = 223
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(803, 213)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(65, 20)
        Me.CheckBox26.TabIndex = 222
        Me.CheckBox26.Text = "İnt yayın"
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(547, 212)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(105, 20)
        Me.CheckBox25.TabIndex = 221
        Me.CheckBox25.Text = "Web Aktif"
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(547, 136)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox24.TabIndex = 220
        Me.CheckBox24.Text = "Öz Nitelik"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CbM_OzNitelik
        '
        Me.CbM_OzNitelik.AllowDrop = True
        Me.CbM_OzNitelik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_OzNitelik.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_OzNitelik.BackColor = System.Drawing.Color.White
        Me.CbM_OzNitelik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_OzNitelik.Location = New System.Drawing.Point(648, 131)
        Me.CbM_OzNitelik.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_OzNitelik.Name = "CbM_OzNitelik"
        Me.CbM_OzNitelik.Size = New System.Drawing.Size(364, 25)
        Me.CbM_OzNitelik.TabIndex = 219
        '
        'CB_Uretim1
        '
        Me.CB_Uretim1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Uretim1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CB_Uretim1.ItemHeight = 15
        Me.CB_Uretim1.Location = New System.Drawing.Point(648, 277)
        Me.CB_Uretim1.MaxLength = 10
        Me.CB_Uretim1.Name = "CB_Uretim1"
        Me.CB_Uretim1.Size = New System.Drawing.Size(144, 23)
        Me.CB_Uretim1.TabIndex = 217
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(547, 282)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(98, 20)
        Me.CheckBox20.TabIndex = 216
        Me.CheckBox20.Text = "Üretim Durumu"
        '
        'SimpleButton11
        '
        Me.SimpleButton11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton11.Appearance.Options.UseFont = True
        Me.SimpleButton11.Appearance.Options.UseForeColor = True
        Me.SimpleButton11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton11.Location = New System.Drawing.Point(487, 78)
        Me.SimpleButton11.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton11.Name = "SimpleButton11"
        Me.SimpleButton11.Size = New System.Drawing.Size(49, 24)
        Me.SimpleButton11.TabIndex = 214
        Me.SimpleButton11.Text = "Temizle"
        '
        'SimpleButton12
        '
        Me.SimpleButton12.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton12.Appearance.Options.UseFont = True
        Me.SimpleButton12.Appearance.Options.UseForeColor = True
        Me.SimpleButton12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SimpleButton12.Location = New System.Drawing.Point(487, 103)
        Me.SimpleButton12.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton12.Name = "SimpleButton12"
        Me.SimpleButton12.Size = New System.Drawing.Size(49, 24)
        Me.SimpleButton12.TabIndex = 215
        Me.SimpleButton12.Text = "Temizle"
        '
        'ComboBox26
        '
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox26.ItemHeight = 15
        Me.ComboBox26.Location = New System.Drawing.Point(917, 4)
        Me.ComboBox26.MaxLength = 10
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(84, 23)
        Me.ComboBox26.TabIndex = 213
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(827, 8)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(84, 20)
        Me.Label100.TabIndex = 212
        Me.Label100.Text = "Kayıt Durumu"
        '
        'HL_LISTE3
        '
        Me.HL_LISTE3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE3.BackColor = System.Drawing.Color.White
        Me.HL_LISTE3.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE3.Location = New System.Drawing.Point(467, 370)
        Me.HL_LISTE3.Name = "HL_LISTE3"
        Me.HL_LISTE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE3.Size = New System.Drawing.Size(545, 24)
        Me.HL_LISTE3.TabIndex = 211
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox16.ItemHeight = 16
        Me.ComboBox16.Location = New System.Drawing.Point(294, 344)
        Me.ComboBox16.MaxLength = 10
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(55, 24)
        Me.ComboBox16.TabIndex = 210
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox15.ItemHeight = 16
        Me.ComboBox15.Location = New System.Drawing.Point(156, 344)
        Me.ComboBox15.MaxLength = 10
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(132, 24)
        Me.ComboBox15.TabIndex = 209
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(4, 344)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(87, 20)
        Me.CheckBox23.TabIndex = 208
        Me.CheckBox23.Text = "İskonto %"
        '
        'TNsayi2
        '
        Me.TNsayi2.BackColor = System.Drawing.Color.White
        Me.TNsayi2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi2.Location = New System.Drawing.Point(357, 344)
        Me.TNsayi2.Name = "TNsayi2"
        Me.TNsayi2.Size = New System.Drawing.Size(71, 24)
        Me.TNsayi2.TabIndex = 207
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(542, 344)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(467, 25)
        Me.CbMs2.TabIndex = 206
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(435, 344)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(97, 23)
        Me.Label35.TabIndex = 205
        Me.Label35.Text = "Hareket Deposu"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(542, 311)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(369, 25)
        Me.CbMs1.TabIndex = 204
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(424, 311)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(113, 23)
        Me.Label55.TabIndex = 203
        Me.Label55.Text = "Hareket Türü / Nosu"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(266, 313)
        Me.TbTarih3.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih3.TabIndex = 202
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(156, 313)
        Me.TbTarih2.MinimumSize = New System.Drawing.Size(90, 21)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(104, 23)
        Me.TbTarih2.TabIndex = 201
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(3, 313)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(143, 20)
        Me.CheckBox22.TabIndex = 200
        Me.CheckBox22.Text = "Hareket Gören Stoklar"
        '
        'ComboBox21
        '
        Me.ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ComboBox21.ItemHeight = 16
        Me.ComboBox21.Location = New System.Drawing.Point(648, 245)
        Me.ComboBox21.MaxLength = 10
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(144, 24)
        Me.ComboBox21.TabIndex = 199
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(547, 247)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(110, 20)
        Me.CheckBox21.TabIndex = 198
        Me.CheckBox21.Text = "Puan %"
        '
        'TNsayi1
        '
        Me.TNsayi1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TNsayi1.Location = New System.Drawing.Point(803, 245)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(209, 24)
        Me.TNsayi1.TabIndex = 197
        '
        'TextBox19
        '
        Me.TextBox19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox19.Location = New System.Drawing.Point(914, 314)
        Me.TextBox19.MaxLength = 100
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(98, 20)
        Me.TextBox19.TabIndex = 194
        '
        'Button46
        '
        Me.Button46.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button46.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button46.Appearance.Options.UseFont = True
        Me.Button46.Appearance.Options.UseForeColor = True
        Me.Button46.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button46.Location = New System.Drawing.Point(508, 209)
        Me.Button46.LookAndFeel.SkinName = "Lilian"
        Me.Button46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(28, 24)
        Me.Button46.TabIndex = 191
        Me.Button46.Text = "..."
        '
        'TextBox15
        '
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox15.Location = New System.Drawing.Point(156, 211)
        Me.TextBox15.MaxLength = 30
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(350, 20)
        Me.TextBox15.TabIndex = 190
        '
        'Button45
        '
        Me.Button45.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button45.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button45.Appearance.Options.UseFont = True
        Me.Button45.Appearance.Options.UseForeColor = True
        Me.Button45.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button45.Location = New System.Drawing.Point(508, 184)
        Me.Button45.LookAndFeel.SkinName = "Lilian"
        Me.Button45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(28, 24)
        Me.Button45.TabIndex = 189
        Me.Button45.Text = "..."
        '
        'TextBox10
        '
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub


End Class
