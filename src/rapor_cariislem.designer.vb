<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapor_cariislem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_cariislem))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DG1 = New eyaz.XGrid()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.DG2 = New eyaz.XGrid()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.DG3 = New eyaz.XGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DG6 = New eyaz.XGrid()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.HL_LISTE2 = New HL_LISTE()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.PNL_YazarYayin = New System.Windows.Forms.Panel()
        Me.HL_LISTE3 = New HL_LISTE()
        Me.HL_LISTE4 = New HL_LISTE()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.SGruplar1 = New SGruplar()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.TbTarih7 = New eyaz.TbTarih()
        Me.TbTarih8 = New eyaz.TbTarih()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TbTarih6 = New eyaz.TbTarih()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DG4 = New eyaz.XGrid()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SGruplar2 = New SGruplar()
        Me.HL_LISTE7 = New HL_LISTE()
        Me.HL_LISTE8 = New HL_LISTE()
        Me.HL_LISTE6 = New HL_LISTE()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.DG5 = New eyaz.XGrid()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CbM_Depo1 = New eyaz.CbMs()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CbM_Depo2 = New eyaz.CbMs()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PNL_YazarYayin.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1017, 554)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.CbM_Depo1)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.TbTarih3)
        Me.TabPage1.Controls.Add(Me.TbTarih4)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.HL_LISTE2)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.B_ARA)
        Me.TabPage1.Controls.Add(Me.SimpleButton1)
        Me.TabPage1.Controls.Add(Me.TbTarih1)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.TbTarih2)
        Me.TabPage1.Controls.Add(Me.PNL_YazarYayin)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CB_IS_SUBE)
        Me.TabPage1.Controls.Add(Me.SGruplar1)
        Me.TabPage1.Controls.Add(Me.CbM_Sube)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1009, 528)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Hedef Müşteri Kitlesi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Location = New System.Drawing.Point(9, 210)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(992, 291)
        Me.TabControl2.TabIndex = 220
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.DG1)
        Me.TabPage7.Controls.Add(Me.Button1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(984, 265)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Hedef Müşteri Kitlesi"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'DG1
        '
        Me.DG1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG1.BackColor = System.Drawing.Color.White
        Me.DG1.DataSource = Nothing
        Me.DG1.Location = New System.Drawing.Point(3, 3)
        Me.DG1.Name = "DG1"
        Me.DG1.RowCount = 0
        Me.DG1.Size = New System.Drawing.Size(978, 230)
        Me.DG1.TabIndex = 85
        Me.DG1.X_RowCount = 0
        Me.DG1.X_Secili_Satir = 0
        Me.DG1.X_Secili_Sutun = ""
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(6, 236)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(236, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Hedef Kitleyi Yazdır"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.DG2)
        Me.TabPage8.Controls.Add(Me.Button2)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(984, 265)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Hedef Kitlenin Alışverişleri"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'DG2
        '
        Me.DG2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG2.BackColor = System.Drawing.Color.White
        Me.DG2.DataSource = Nothing
        Me.DG2.Location = New System.Drawing.Point(3, 3)
        Me.DG2.Name = "DG2"
        Me.DG2.RowCount = 0
        Me.DG2.Size = New System.Drawing.Size(978, 232)
        Me.DG2.TabIndex = 88
        Me.DG2.X_RowCount = 0
        Me.DG2.X_Secili_Satir = 0
        Me.DG2.X_Secili_Sutun = ""
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(6, 236)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(236, 26)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Hedef Kitle Alışverişlerini Yazdır"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.DG3)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(984, 265)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "Hedef Ürün ile Birlikte Alınanlar"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'DG3
        '
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.DataSource = Nothing
        Me.DG3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG3.Location = New System.Drawing.Point(0, 0)
        Me.DG3.Name = "DG3"
        Me.DG3.RowCount = 0
        Me.DG3.Size = New System.Drawing.Size(984, 265)
        Me.DG3.TabIndex = 89
        Me.DG3.X_RowCount = 0
        Me.DG3.X_Secili_Satir = 0
        Me.DG3.X_Secili_Sutun = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DG6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(984, 265)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Yeni Eklenen Stoklar"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DG6
        '
        Me.DG6.BackColor = System.Drawing.Color.White
        Me.DG6.DataSource = Nothing
        Me.DG6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DG6.Location = New System.Drawing.Point(0, 0)
        Me.DG6.Name = "DG6"
        Me.DG6.RowCount = 0
        Me.DG6.Size = New System.Drawing.Size(984, 265)
        Me.DG6.TabIndex = 91
        Me.DG6.X_RowCount = 0
        Me.DG6.X_Secili_Satir = 0
        Me.DG6.X_Secili_Sutun = ""
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.Enabled = False
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(87, 146)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(130, 21)
        Me.TbTarih3.TabIndex = 219
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.Enabled = False
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(223, 146)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(154, 21)
        Me.TbTarih4.TabIndex = 218
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(6, 504)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 22)
        Me.Label17.TabIndex = 84
        Me.Label17.Text = "Kayıt Sayısı : "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(9, 127)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(368, 17)
        Me.CheckBox1.TabIndex = 217
        Me.CheckBox1.Text = "Stok Ekleme Tarih Aralığı"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(101, 504)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 22)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(391, 144)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 20)
        Me.Label3.TabIndex = 216
        Me.Label3.Text = "Stok Grubu 6"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(391, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 20)
        Me.Label16.TabIndex = 215
        Me.Label16.Text = "Stok Grubu 5"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'HL_LISTE2
        '
        Me.HL_LISTE2.BackColor = System.Drawing.Color.White
        Me.HL_LISTE2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE2.Location = New System.Drawing.Point(9, 27)
        Me.HL_LISTE2.Name = "HL_LISTE2"
        Me.HL_LISTE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE2.Size = New System.Drawing.Size(368, 22)
        Me.HL_LISTE2.TabIndex = 75
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(852, 144)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 23)
        Me.Button6.TabIndex = 214
        Me.Button6.Text = "..."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(9, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 22)
        Me.Label2.TabIndex = 82
        Me.Label2.Text = "Tarih Aralığı"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox9.Location = New System.Drawing.Point(475, 144)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(375, 22)
        Me.TextBox9.TabIndex = 213
        '
        'B_ARA
        '
        Me.B_ARA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_ARA.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.B_ARA.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_ARA.Appearance.Options.UseFont = True
        Me.B_ARA.Appearance.Options.UseForeColor = True
        Me.B_ARA.Image = CType(resources.GetObject("B_ARA.Image"), System.Drawing.Image)
        Me.B_ARA.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_ARA.Location = New System.Drawing.Point(890, 2)
        Me.B_ARA.LookAndFeel.SkinName = "Lilian"
        Me.B_ARA.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.Size = New System.Drawing.Size(116, 45)
        Me.B_ARA.TabIndex = 15
        Me.B_ARA.Text = "&Ara"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(852, 119)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(30, 23)
        Me.SimpleButton1.TabIndex = 212
        Me.SimpleButton1.Text = "..."
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(87, 99)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(130, 21)
        Me.TbTarih1.TabIndex = 83
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox8.Location = New System.Drawing.Point(475, 120)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(375, 22)
        Me.TextBox8.TabIndex = 211
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(223, 99)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(154, 21)
        Me.TbTarih2.TabIndex = 84
        '
        'PNL_YazarYayin
        '
        Me.PNL_YazarYayin.Controls.Add(Me.HL_LISTE3)
        Me.PNL_YazarYayin.Controls.Add(Me.HL_LISTE4)
        Me.PNL_YazarYayin.Location = New System.Drawing.Point(6, 50)
        Me.PNL_YazarYayin.Name = "PNL_YazarYayin"
        Me.PNL_YazarYayin.Size = New System.Drawing.Size(380, 48)
        Me.PNL_YazarYayin.TabIndex = 210
        Me.PNL_YazarYayin.Visible = False
        '
        'HL_LISTE3
        '
        Me.HL_LISTE3.BackColor = System.Drawing.Color.White
        Me.HL_LISTE3.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE3.Location = New System.Drawing.Point(3, 3)
        Me.HL_LISTE3.Name = "HL_LISTE3"
        Me.HL_LISTE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE3.Size = New System.Drawing.Size(368, 23)
        Me.HL_LISTE3.TabIndex = 76
        '
        'HL_LISTE4
        '
        Me.HL_LISTE4.BackColor = System.Drawing.Color.White
        Me.HL_LISTE4.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE4.Location = New System.Drawing.Point(3, 25)
        Me.HL_LISTE4.Name = "HL_LISTE4"
        Me.HL_LISTE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE4.Size = New System.Drawing.Size(368, 23)
        Me.HL_LISTE4.TabIndex = 77
        '
        'CheckBox2
        '
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(475, 99)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(288, 19)
        Me.CheckBox2.TabIndex = 175
        Me.CheckBox2.Text = "Grupları Bağımsız Çalıştır"
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(890, 172)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(84, 21)
        Me.CB_IS_SUBE.TabIndex = 209
        Me.CB_IS_SUBE.Visible = False
        '
        'SGruplar1
        '
        Me.SGruplar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(383, 2)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(501, 97)
        Me.SGruplar1.TabIndex = 176
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(87, 170)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(797, 25)
        Me.CbM_Sube.TabIndex = 208
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(7, 173)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(76, 20)
        Me.Label98.TabIndex = 207
        Me.Label98.Text = "İşlem Şubesi"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.CbM_Depo2)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.CheckBox5)
        Me.TabPage4.Controls.Add(Me.TbTarih7)
        Me.TabPage4.Controls.Add(Me.TbTarih8)
        Me.TabPage4.Controls.Add(Me.CheckBox4)
        Me.TabPage4.Controls.Add(Me.CheckBox3)
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.Label21)
        Me.TabPage4.Controls.Add(Me.SimpleButton2)
        Me.TabPage4.Controls.Add(Me.TextBox2)
        Me.TabPage4.Controls.Add(Me.SimpleButton3)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Controls.Add(Me.TbTarih6)
        Me.TabPage4.Controls.Add(Me.TbTarih5)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.DG4)
        Me.TabPage4.Controls.Add(Me.Button4)
        Me.TabPage4.Controls.Add(Me.SGruplar2)
        Me.TabPage4.Controls.Add(Me.HL_LISTE7)
        Me.TabPage4.Controls.Add(Me.HL_LISTE8)
        Me.TabPage4.Controls.Add(Me.HL_LISTE6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1009, 528)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Alanlar Listesi"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(893, 50)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(105, 39)
        Me.CheckBox5.TabIndex = 227
        Me.CheckBox5.Text = "Bulduğunu Yazdır"
        '
        'TbTarih7
        '
        Me.TbTarih7.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih7.BackColor = System.Drawing.Color.White
        Me.TbTarih7.Enabled = False
        Me.TbTarih7.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih7.Location = New System.Drawing.Point(90, 152)
        Me.TbTarih7.Name = "TbTarih7"
        Me.TbTarih7.Size = New System.Drawing.Size(130, 21)
        Me.TbTarih7.TabIndex = 226
        '
        'TbTarih8
        '
        Me.TbTarih8.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih8.BackColor = System.Drawing.Color.White
        Me.TbTarih8.Enabled = False
        Me.TbTarih8.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih8.Location = New System.Drawing.Point(226, 152)
        Me.TbTarih8.Name = "TbTarih8"
        Me.TbTarih8.Size = New System.Drawing.Size(154, 21)
        Me.TbTarih8.TabIndex = 225
        '
        'CheckBox4
        '
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox4.Location = New System.Drawing.Point(12, 133)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(368, 17)
        Me.CheckBox4.TabIndex = 224
        Me.CheckBox4.Text = "Stok Ekleme Tarih Aralığı"
        '
        'CheckBox3
        '
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox3.Location = New System.Drawing.Point(476, 104)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(288, 19)
        Me.CheckBox3.TabIndex = 223
        Me.CheckBox3.Text = "Grupları Bağımsız Çalıştır"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(391, 154)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 20)
        Me.Label20.TabIndex = 222
        Me.Label20.Text = "Stok Grubu 6"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(391, 129)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 20)
        Me.Label21.TabIndex = 221
        Me.Label21.Text = "Stok Grubu 5"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(852, 154)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(30, 23)
        Me.SimpleButton2.TabIndex = 220
        Me.SimpleButton2.Text = "..."
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox2.Location = New System.Drawing.Point(475, 154)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(375, 22)
        Me.TextBox2.TabIndex = 219
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(852, 129)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(30, 23)
        Me.SimpleButton3.TabIndex = 218
        Me.SimpleButton3.Text = "..."
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(475, 130)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(375, 22)
        Me.TextBox1.TabIndex = 217
        '
        'TbTarih6
        '
        Me.TbTarih6.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih6.BackColor = System.Drawing.Color.White
        Me.TbTarih6.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih6.Location = New System.Drawing.Point(223, 3)
        Me.TbTarih6.Name = "TbTarih6"
        Me.TbTarih6.Size = New System.Drawing.Size(154, 21)
        Me.TbTarih6.TabIndex = 180
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(87, 3)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(130, 21)
        Me.TbTarih5.TabIndex = 179
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(9, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 22)
        Me.Label19.TabIndex = 178
        Me.Label19.Text = "Tarih Aralığı"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DG4
        '
        Me.DG4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG4.BackColor = System.Drawing.Color.White
        Me.DG4.DataSource = Nothing
        Me.DG4.Location = New System.Drawing.Point(9, 179)
        Me.DG4.Name = "DG4"
        Me.DG4.RowCount = 0
        Me.DG4.Size = New System.Drawing.Size(995, 346)
        Me.DG4.TabIndex = 90
        Me.DG4.X_RowCount = 0
        Me.DG4.X_Secili_Satir = 0
        Me.DG4.X_Secili_Sutun = ""
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Appearance.Options.UseTextOptions = True
        Me.Button4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button4.Enabled = False
        Me.Button4.Image = Global.GALBEREX.My.Resources.Resources.rapor
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(893, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(108, 45)
        Me.Button4.TabIndex = 177
        Me.Button4.Text = "Alanları  Yazdır"
        '
        'SGruplar2
        '
        Me.SGruplar2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar2.BackColor = System.Drawing.Color.White
        Me.SGruplar2.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar2.Location = New System.Drawing.Point(386, 7)
        Me.SGruplar2.Name = "SGruplar2"
        Me.SGruplar2.Size = New System.Drawing.Size(501, 97)
        Me.SGruplar2.TabIndex = 185
        '
        'HL_LISTE7
        '
        Me.HL_LISTE7.BackColor = System.Drawing.Color.White
        Me.HL_LISTE7.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE7.Location = New System.Drawing.Point(12, 81)
        Me.HL_LISTE7.Name = "HL_LISTE7"
        Me.HL_LISTE7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE7.Size = New System.Drawing.Size(368, 23)
        Me.HL_LISTE7.TabIndex = 183
        '
        'HL_LISTE8
        '
        Me.HL_LISTE8.BackColor = System.Drawing.Color.White
        Me.HL_LISTE8.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE8.Location = New System.Drawing.Point(12, 103)
        Me.HL_LISTE8.Name = "HL_LISTE8"
        Me.HL_LISTE8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE8.Size = New System.Drawing.Size(368, 23)
        Me.HL_LISTE8.TabIndex = 184
        '
        'HL_LISTE6
        '
        Me.HL_LISTE6.BackColor = System.Drawing.Color.White
        Me.HL_LISTE6.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE6.Location = New System.Drawing.Point(12, 53)
        Me.HL_LISTE6.Name = "HL_LISTE6"
        Me.HL_LISTE6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE6.Size = New System.Drawing.Size(368, 22)
        Me.HL_LISTE6.TabIndex = 182
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox6)
        Me.TabPage5.Controls.Add(Me.DG5)
        Me.TabPage5.Controls.Add(Me.Button5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1009, 528)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Almayanlar Listesi"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox6.Location = New System.Drawing.Point(902, 51)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(99, 34)
        Me.CheckBox6.TabIndex = 228
        Me.CheckBox6.Text = "Bulduğunu Yazdır"
        '
        'DG5
        '
        Me.DG5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG5.BackColor = System.Drawing.Color.White
        Me.DG5.DataSource = Nothing
        Me.DG5.Location = New System.Drawing.Point(6, 90)
        Me.DG5.Name = "DG5"
        Me.DG5.RowCount = 0
        Me.DG5.Size = New System.Drawing.Size(995, 435)
        Me.DG5.TabIndex = 90
        Me.DG5.X_RowCount = 0
        Me.DG5.X_Secili_Satir = 0
        Me.DG5.X_Secili_Sutun = ""
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Appearance.Options.UseTextOptions = True
        Me.Button5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button5.Enabled = False
        Me.Button5.Image = Global.GALBEREX.My.Resources.Resources.rapor1
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(902, 3)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(99, 45)
        Me.Button5.TabIndex = 178
        Me.Button5.Text = "Almayanları Yazdır"
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(906, 3)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(104, 36)
        Me.B_CIK.TabIndex = 12
        Me.B_CIK.Text = "Ka&pat"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(795, 4)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(108, 35)
        Me.Button3.TabIndex = 166
        Me.Button3.Text = "&SMS Oluştur"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 573)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1017, 45)
        Me.Panel1.TabIndex = 167
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(566, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 20)
        Me.Label18.TabIndex = 216
        Me.Label18.Text = "SMS Kaynağı"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(650, 12)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(139, 21)
        Me.ComboBox1.TabIndex = 210
        '
        'Panel2
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1017, 19)
        Me.Panel2.TabIndex = 168
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1017, 554)
        Me.Panel3.TabIndex = 169
        '
        'CbM_Depo1
        '
        Me.CbM_Depo1.AllowDrop = True
        Me.CbM_Depo1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo1.BackColor = System.Drawing.Color.White
        Me.CbM_Depo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo1.Location = New System.Drawing.Point(85, 2)
        Me.CbM_Depo1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo1.Name = "CbM_Depo1"
        Me.CbM_Depo1.Size = New System.Drawing.Size(292, 25)
        Me.CbM_Depo1.TabIndex = 222
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(5, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 20)
        Me.Label4.TabIndex = 221
        Me.Label4.Text = "İşlem Deposu"
        '
        'CbM_Depo2
        '
        Me.CbM_Depo2.AllowDrop = True
        Me.CbM_Depo2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo2.BackColor = System.Drawing.Color.White
        Me.CbM_Depo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo2.Location = New System.Drawing.Point(87, 27)
        Me.CbM_Depo2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo2.Name = "CbM_Depo2"
        Me.CbM_Depo2.Size = New System.Drawing.Size(292, 25)
        Me.CbM_Depo2.TabIndex = 229
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(7, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 20)
        Me.Label5.TabIndex = 228
        Me.Label5.Text = "İşlem Deposu"
        '
        'rapor_cariislem
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1017, 618)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "rapor_cariislem"
        Me.Text = "Müşteri Alışveriş Davranışları"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.PNL_YazarYayin.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_LISTE2 As HL_LISTE
    Friend WithEvents HL_LISTE3 As HL_LISTE
    Friend WithEvents HL_LISTE4 As HL_LISTE
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SGruplar1 As SGruplar
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents PNL_YazarYayin As System.Windows.Forms.Panel
    Friend WithEvents DG1 As eyaz.XGrid
    Friend WithEvents DG2 As eyaz.XGrid
    Friend WithEvents DG3 As eyaz.XGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents DG4 As eyaz.XGrid
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DG5 As eyaz.XGrid
    Friend WithEvents DG6 As eyaz.XGrid
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TbTarih6 As eyaz.TbTarih
    Friend WithEvents TbTarih5 As eyaz.TbTarih
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents HL_LISTE7 As HL_LISTE
    Friend WithEvents HL_LISTE8 As HL_LISTE
    Friend WithEvents HL_LISTE6 As HL_LISTE
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SGruplar2 As SGruplar
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TbTarih7 As eyaz.TbTarih
    Friend WithEvents TbTarih8 As eyaz.TbTarih
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CbM_Depo1 As eyaz.CbMs
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CbM_Depo2 As eyaz.CbMs
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
End Class
