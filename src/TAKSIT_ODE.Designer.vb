<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TAKSIT_ODE
    Inherits System.Windows.Forms.Form

    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tsayi2 As eyaz.Tsayi
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents CB_IS_SUBE As ComboBox
    Friend WithEvents Label30 As Label
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.XGrid2 = New eyaz.XGrid()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.XGrid3 = New eyaz.XGrid()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.XGrid4 = New eyaz.XGrid()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label16 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.DG1 = New System.Windows.Forms.DataGrid()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button18 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button19 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button17 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.LinkLabel()
        Me.Label43 = New System.Windows.Forms.Label()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Bul"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 46)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 3
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(276, 46)
        Me.Label10.Size = New System.Drawing.Size(260, 13)
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 4
        Me.Label10.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(546, 46)
        Me.Label11.Size = New System.Drawing.Size(260, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 5
        Me.Label11.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 71)
        Me.Label12.Size = New System.Drawing.Size(260, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 6
        Me.Label12.Text = ""
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(112, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Sil"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(276, 71)
        Me.Label2.Size = New System.Drawing.Size(260, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(546, 71)
        Me.Label3.Size = New System.Drawing.Size(260, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 8
        Me.Label3.Text = ""
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(218, 6)
        Me.Button12.Size = New System.Drawing.Size(100, 30)
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 2
        Me.Button12.Text = "Kasa/Banka"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 96)
        Me.Label15.Size = New System.Drawing.Size(260, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 9
        Me.Label15.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 121)
        Me.GroupBox3.Size = New System.Drawing.Size(282, 55)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(111, 20)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Tsayi1)
        Me.GroupBox4.Controls.Add(Me.SimpleButton1)
        Me.GroupBox4.Controls.Add(Me.Button17)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 182)
        Me.GroupBox4.Size = New System.Drawing.Size(282, 91)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.Text = ""
        '
        'Tsayi1
        '
        Me.Tsayi1.Location = New System.Drawing.Point(111, 56)
        Me.Tsayi1.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.TabIndex = 1
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(6, 20)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "..."
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.SimpleButton3)
        Me.GroupBox5.Controls.Add(Me.SimpleButton2)
        Me.GroupBox5.Controls.Add(Me.Tsayi2)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Controls.Add(Me.TNsayi1)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.TbTarih4)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label38)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Button10)
        Me.GroupBox5.Controls.Add(Me.SimpleButton4)
        Me.GroupBox5.Controls.Add(Me.CB_IS_SUBE)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.SimpleButton5)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.SimpleButton6)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.ComboBox1)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.TextBox6)
        Me.GroupBox5.Controls.Add(Me.TextBox11)
        Me.GroupBox5.Controls.Add(Me.TbTarih3)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 279)
        Me.GroupBox5.Size = New System.Drawing.Size(552, 375)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.Text = ""
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(6, 20)
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.TabIndex = 0
        Me.SimpleButton3.Text = "Kaydet"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(112, 20)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "Çıkış"
        '
        'Tsayi2
        '
        Me.Tsayi2.Location = New System.Drawing.Point(111, 90)
        Me.Tsayi2.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        Me.Tsayi2.Name = "Tsayi2"
        Me.Tsayi2.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(276, 94)
        Me.Label37.Size = New System.Drawing.Size(102, 13)
        Me.Label37.AutoSize = True
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 8
        Me.Label37.Text = ""
        '
        'TNsayi1
        '
        Me.TNsayi1.Location = New System.Drawing.Point(381, 90)
        Me.TNsayi1.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(6, 119)
        Me.Label36.Size = New System.Drawing.Size(102, 13)
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 10
        Me.Label36.Text = ""
        '
        'TbTarih4
        '
        Me.TbTarih4.Location = New System.Drawing.Point(111, 115)
        Me.TbTarih4.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.TabIndex = 9
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(276, 119)
        Me.Label35.Size = New System.Drawing.Size(260, 13)
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 11
        Me.Label35.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 144)
        Me.Label14.Size = New System.Drawing.Size(260, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 12
        Me.Label14.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(276, 144)
        Me.Label34.Size = New System.Drawing.Size(260, 13)
        Me.Label34.AutoSize = True
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 13
        Me.Label34.Text = ""
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.XGrid1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(564, 121)
        Me.SplitContainer1.Size = New System.Drawing.Size(430, 253)
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.TabIndex = 11
        '
        'XGrid2
        '
        Me.XGrid2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid2.Location = New System.Drawing.Point(0, 0)
        Me.XGrid2.Size = New System.Drawing.Size(480, 29)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.TabIndex = 0
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 169)
        Me.Label38.Size = New System.Drawing.Size(260, 13)
        Me.Label38.AutoSize = True
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 15
        Me.Label38.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(276, 169)
        Me.Label39.Size = New System.Drawing.Size(102, 13)
        Me.Label39.AutoSize = True
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 16
        Me.Label39.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(218, 20)
        Me.Button10.Size = New System.Drawing.Size(100, 30)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "..."
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(324, 20)
        Me.SimpleButton4.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.TabIndex = 3
        Me.SimpleButton4.Text = "Faiz"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.XGrid2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.XGrid3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.XGrid4)
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Size = New System.Drawing.Size(100, 21)
        Me.SplitContainer2.SplitterDistance = 480
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.TabIndex = 0
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid3.Location = New System.Drawing.Point(6, 6)
        Me.XGrid3.Size = New System.Drawing.Size(-66, 177)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.TabIndex = 0
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(381, 165)
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(155, 21)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.TabIndex = 14
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 194)
        Me.Label30.Size = New System.Drawing.Size(260, 13)
        Me.Label30.AutoSize = True
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 17
        Me.Label30.Text = ""
        '
        'XGrid4
        '
        Me.XGrid4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid4.Location = New System.Drawing.Point(6, 189)
        Me.XGrid4.Size = New System.Drawing.Size(-66, 177)
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.TabIndex = 1
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(430, 20)
        Me.SimpleButton5.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.TabIndex = 4
        Me.SimpleButton5.Text = "Çek / Senet"
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(276, 194)
        Me.Label41.Size = New System.Drawing.Size(260, 13)
        Me.Label41.AutoSize = True
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 18
        Me.Label41.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 219)
        Me.Label40.Size = New System.Drawing.Size(260, 13)
        Me.Label40.AutoSize = True
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 19
        Me.Label40.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(276, 219)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 20
        Me.Label17.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 244)
        Me.Label8.Size = New System.Drawing.Size(260, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 21
        Me.Label8.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 244)
        Me.Label7.Size = New System.Drawing.Size(260, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 22
        Me.Label7.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 269)
        Me.Label22.Size = New System.Drawing.Size(260, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 23
        Me.Label22.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(276, 269)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 24
        Me.Label21.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(6, 290)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 25
        Me.CheckBox1.Text = ""
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(6, 54)
        Me.SimpleButton6.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.TabIndex = 5
        Me.SimpleButton6.Text = "..."
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(381, 290)
        Me.Label16.Size = New System.Drawing.Size(155, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 26
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 315)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(276, 319)
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 29
        Me.Label5.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(381, 315)
        Me.TextBox6.Size = New System.Drawing.Size(155, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 28
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(111, 340)
        Me.TextBox11.Size = New System.Drawing.Size(155, 21)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 30
        '
        'DG1
        '
        Me.DG1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG1.Location = New System.Drawing.Point(564, 380)
        Me.DG1.Size = New System.Drawing.Size(430, 253)
        Me.DG1.Name = "DG1"
        Me.DG1.TabIndex = 14
        '
        'XGrid1
        '
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Size = New System.Drawing.Size(430, 220)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.TabIndex = 0
        '
        'TbTarih3
        '
        Me.TbTarih3.Location = New System.Drawing.Point(381, 340)
        Me.TbTarih3.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.TabIndex = 31
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(324, 6)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 40
        Me.Button7.Text = "Yazdır"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(430, 6)
        Me.Button14.Size = New System.Drawing.Size(100, 30)
        Me.Button14.Name = "Button14"
        Me.Button14.TabIndex = 41
        Me.Button14.Text = "Evrak"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(536, 6)
        Me.Button15.Size = New System.Drawing.Size(100, 30)
        Me.Button15.Name = "Button15"
        Me.Button15.TabIndex = 42
        Me.Button15.Text = "İşlemler"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(642, 6)
        Me.Button16.Size = New System.Drawing.Size(100, 30)
        Me.Button16.Name = "Button16"
        Me.Button16.TabIndex = 43
        Me.Button16.Text = "Tahsilatlar"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(748, 6)
        Me.Button18.Size = New System.Drawing.Size(100, 30)
        Me.Button18.Name = "Button18"
        Me.Button18.TabIndex = 44
        Me.Button18.Text = "Tahsilat Fişi"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(854, 6)
        Me.Button19.Size = New System.Drawing.Size(100, 30)
        Me.Button19.Name = "Button19"
        Me.Button19.TabIndex = 45
        Me.Button19.Text = "Satır Sil"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(6, 18)
        Me.Button11.Size = New System.Drawing.Size(100, 25)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 1
        Me.Button11.Text = "Not Kaydet"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(112, 20)
        Me.Button17.Size = New System.Drawing.Size(100, 30)
        Me.Button17.Name = "Button17"
        Me.Button17.TabIndex = 2
        Me.Button17.Text = "Kapat"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(860, 46)
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 46
        Me.Label4.TabStop = True
        Me.Label4.Text = "Cari Kart"
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(860, 71)
        Me.Label43.Size = New System.Drawing.Size(102, 13)
        Me.Label43.AutoSize = True
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 47
        Me.Label43.Text = ""
        '
        'TAKSIT_ODE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.DG1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button1)
        Me.Name = "TAKSIT_ODE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Taksit Tahsilat İşlemleri"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label43 As System.Windows.Forms.Label
End Class
