Partial Class rapor_ykonsol
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents Label48 As Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label61 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.DG1 = New eyaz.XGrid()
        Me.DG2 = New eyaz.XGrid()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.DG4 = New eyaz.XGrid()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.DG3 = New eyaz.XGrid()
        Me.DG5 = New eyaz.XGrid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DG6 = New eyaz.XGrid()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DG7 = New eyaz.XGrid()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DG9 = New eyaz.XGrid()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DGV2 = New eyaz.XGrid()
        Me.DGV1 = New eyaz.XGrid()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Chart1 = New DevExpress.XtraCharts.ChartControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.DG8 = New eyaz.XGrid()
        Me.DG10 = New eyaz.XGrid()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 6)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "..."
        '
        'Label79
        '
        Me.Label79.Location = New System.Drawing.Point(6, 46)
        Me.Label79.Size = New System.Drawing.Size(260, 13)
        Me.Label79.AutoSize = True
        Me.Label79.Name = "Label79"
        Me.Label79.TabIndex = 5
        Me.Label79.Text = ""
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(276, 46)
        Me.Label80.Size = New System.Drawing.Size(260, 13)
        Me.Label80.AutoSize = True
        Me.Label80.Name = "Label80"
        Me.Label80.TabIndex = 6
        Me.Label80.Text = ""
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(546, 46)
        Me.Label77.Size = New System.Drawing.Size(260, 13)
        Me.Label77.AutoSize = True
        Me.Label77.Name = "Label77"
        Me.Label77.TabIndex = 7
        Me.Label77.Text = ""
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(6, 71)
        Me.Label78.Size = New System.Drawing.Size(260, 13)
        Me.Label78.AutoSize = True
        Me.Label78.Name = "Label78"
        Me.Label78.TabIndex = 8
        Me.Label78.Text = ""
        '
        'DG1
        '
        Me.DG1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG1.Location = New System.Drawing.Point(564, 296)
        Me.DG1.Size = New System.Drawing.Size(430, 120)
        Me.DG1.BackColor = System.Drawing.Color.White
        Me.DG1.Name = "DG1"
        Me.DG1.TabIndex = 41
        '
        'DG2
        '
        Me.DG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG2.Location = New System.Drawing.Point(564, 422)
        Me.DG2.Size = New System.Drawing.Size(430, 120)
        Me.DG2.BackColor = System.Drawing.Color.White
        Me.DG2.Name = "DG2"
        Me.DG2.TabIndex = 42
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(276, 71)
        Me.Label82.Size = New System.Drawing.Size(260, 13)
        Me.Label82.AutoSize = True
        Me.Label82.Name = "Label82"
        Me.Label82.TabIndex = 9
        Me.Label82.Text = ""
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(546, 71)
        Me.Label81.Size = New System.Drawing.Size(260, 13)
        Me.Label81.AutoSize = True
        Me.Label81.Name = "Label81"
        Me.Label81.TabIndex = 10
        Me.Label81.Text = ""
        '
        'DG4
        '
        Me.DG4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG4.Location = New System.Drawing.Point(564, 548)
        Me.DG4.Size = New System.Drawing.Size(430, 120)
        Me.DG4.BackColor = System.Drawing.Color.White
        Me.DG4.Name = "DG4"
        Me.DG4.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 96)
        Me.Label2.Size = New System.Drawing.Size(260, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 11
        Me.Label2.Text = ""
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(276, 96)
        Me.Label83.Size = New System.Drawing.Size(260, 13)
        Me.Label83.AutoSize = True
        Me.Label83.Name = "Label83"
        Me.Label83.TabIndex = 12
        Me.Label83.Text = ""
        '
        'DG3
        '
        Me.DG3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG3.Location = New System.Drawing.Point(564, 674)
        Me.DG3.Size = New System.Drawing.Size(430, 120)
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.Name = "DG3"
        Me.DG3.TabIndex = 44
        '
        'DG5
        '
        Me.DG5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG5.Location = New System.Drawing.Point(564, 800)
        Me.DG5.Size = New System.Drawing.Size(430, 120)
        Me.DG5.BackColor = System.Drawing.Color.White
        Me.DG5.Name = "DG5"
        Me.DG5.TabIndex = 45
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(546, 96)
        Me.Label3.Size = New System.Drawing.Size(260, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 13
        Me.Label3.Text = ""
        '
        'DG6
        '
        Me.DG6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG6.Location = New System.Drawing.Point(564, 926)
        Me.DG6.Size = New System.Drawing.Size(430, 120)
        Me.DG6.BackColor = System.Drawing.Color.White
        Me.DG6.Name = "DG6"
        Me.DG6.TabIndex = 46
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 121)
        Me.Label4.Size = New System.Drawing.Size(260, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 14
        Me.Label4.Text = ""
        '
        'DG7
        '
        Me.DG7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG7.Location = New System.Drawing.Point(564, 1052)
        Me.DG7.Size = New System.Drawing.Size(430, 120)
        Me.DG7.BackColor = System.Drawing.Color.White
        Me.DG7.Name = "DG7"
        Me.DG7.TabIndex = 47
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(276, 121)
        Me.Label5.Size = New System.Drawing.Size(260, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 15
        Me.Label5.Text = ""
        '
        'DG9
        '
        Me.DG9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG9.Location = New System.Drawing.Point(564, 1178)
        Me.DG9.Size = New System.Drawing.Size(430, 120)
        Me.DG9.BackColor = System.Drawing.Color.White
        Me.DG9.Name = "DG9"
        Me.DG9.TabIndex = 48
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(546, 121)
        Me.Label6.Size = New System.Drawing.Size(260, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 16
        Me.Label6.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 146)
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 19
        Me.Label8.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 146)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 20
        Me.Label7.Text = ""
        '
        'DGV2
        '
        Me.DGV2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV2.Location = New System.Drawing.Point(564, 1304)
        Me.DGV2.Size = New System.Drawing.Size(430, 120)
        Me.DGV2.BackColor = System.Drawing.Color.White
        Me.DGV2.Name = "DGV2"
        Me.DGV2.TabIndex = 49
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(564, 1430)
        Me.DGV1.Size = New System.Drawing.Size(430, 120)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 50
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 142)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 17
        '
        'Ttextbox2
        '
        Me.Ttextbox2.Location = New System.Drawing.Point(381, 142)
        Me.Ttextbox2.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.TabIndex = 18
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.Location = New System.Drawing.Point(564, 1556)
        Me.Chart1.Size = New System.Drawing.Size(430, 120)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.TabIndex = 51
        Me.Chart1.Text = "Chart1"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(546, 146)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 21
        Me.Label9.Text = ""
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(564, 1682)
        Me.SplitContainer1.Size = New System.Drawing.Size(430, 120)
        Me.SplitContainer1.SplitterDistance = 143
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.TabIndex = 52
        '
        'DG8
        '
        Me.DG8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG8.Location = New System.Drawing.Point(564, 1808)
        Me.DG8.Size = New System.Drawing.Size(430, 120)
        Me.DG8.BackColor = System.Drawing.Color.White
        Me.DG8.Name = "DG8"
        Me.DG8.TabIndex = 53
        '
        'DG10
        '
        Me.DG10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG10.Location = New System.Drawing.Point(564, 1934)
        Me.DG10.Size = New System.Drawing.Size(430, 120)
        Me.DG10.BackColor = System.Drawing.Color.White
        Me.DG10.Name = "DG10"
        Me.DG10.TabIndex = 54
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(6, 171)
        Me.Label53.Size = New System.Drawing.Size(260, 13)
        Me.Label53.AutoSize = True
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 24
        Me.Label53.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(276, 167)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 22
        Me.CheckBox1.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(546, 167)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 23
        Me.CheckBox2.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(6, 196)
        Me.Label55.Size = New System.Drawing.Size(260, 13)
        Me.Label55.AutoSize = True
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 25
        Me.Label55.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(276, 196)
        Me.Label54.Size = New System.Drawing.Size(260, 13)
        Me.Label54.AutoSize = True
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 26
        Me.Label54.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(546, 196)
        Me.Label58.Size = New System.Drawing.Size(260, 13)
        Me.Label58.AutoSize = True
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 27
        Me.Label58.Text = ""
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(6, 221)
        Me.Label59.Size = New System.Drawing.Size(260, 13)
        Me.Label59.AutoSize = True
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 28
        Me.Label59.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(276, 221)
        Me.Label56.Size = New System.Drawing.Size(260, 13)
        Me.Label56.AutoSize = True
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 29
        Me.Label56.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(546, 221)
        Me.Label57.Size = New System.Drawing.Size(260, 13)
        Me.Label57.AutoSize = True
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 30
        Me.Label57.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(6, 246)
        Me.Label60.Size = New System.Drawing.Size(102, 13)
        Me.Label60.AutoSize = True
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 32
        Me.Label60.Text = ""
        '
        'TNsayi1
        '
        Me.TNsayi1.Location = New System.Drawing.Point(111, 242)
        Me.TNsayi1.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 31
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.Text = "Chart Demo"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 2
        Me.SimpleButton2.Text = "&Yazdır"
        '
        'Label71
        '
        Me.Label71.Location = New System.Drawing.Point(276, 246)
        Me.Label71.Size = New System.Drawing.Size(260, 13)
        Me.Label71.AutoSize = True
        Me.Label71.Name = "Label71"
        Me.Label71.TabIndex = 33
        Me.Label71.Text = ""
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(546, 246)
        Me.Label68.Size = New System.Drawing.Size(260, 13)
        Me.Label68.AutoSize = True
        Me.Label68.Name = "Label68"
        Me.Label68.TabIndex = 34
        Me.Label68.Text = ""
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(6, 271)
        Me.Label67.Size = New System.Drawing.Size(260, 13)
        Me.Label67.AutoSize = True
        Me.Label67.Name = "Label67"
        Me.Label67.TabIndex = 35
        Me.Label67.Text = ""
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(276, 271)
        Me.Label70.Size = New System.Drawing.Size(260, 13)
        Me.Label70.AutoSize = True
        Me.Label70.Name = "Label70"
        Me.Label70.TabIndex = 36
        Me.Label70.Text = ""
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(324, 6)
        Me.B_CIK.Size = New System.Drawing.Size(100, 30)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.TabIndex = 3
        Me.B_CIK.Text = "Çıkan"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(430, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Genel Durum"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(564, 2060)
        Me.TabControl1.Size = New System.Drawing.Size(430, 120)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 55
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(422, 94)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = ""
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(422, 94)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = ""
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Size = New System.Drawing.Size(422, 94)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = ""
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Size = New System.Drawing.Size(422, 94)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = ""
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Size = New System.Drawing.Size(422, 94)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = ""
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Size = New System.Drawing.Size(422, 94)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Text = ""
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Size = New System.Drawing.Size(422, 94)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Text = ""
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Label48)
        Me.TabPage8.Controls.Add(Me.Button3)
        Me.TabPage8.Controls.Add(Me.Button4)
        Me.TabPage8.Controls.Add(Me.Button5)
        Me.TabPage8.Controls.Add(Me.Label1)
        Me.TabPage8.Controls.Add(Me.Label10)
        Me.TabPage8.Controls.Add(Me.Label11)
        Me.TabPage8.Controls.Add(Me.Label12)
        Me.TabPage8.Controls.Add(Me.Label13)
        Me.TabPage8.Controls.Add(Me.Label14)
        Me.TabPage8.Controls.Add(Me.Label15)
        Me.TabPage8.Controls.Add(Me.Label16)
        Me.TabPage8.Controls.Add(Me.Label17)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.Label19)
        Me.TabPage8.Controls.Add(Me.Label20)
        Me.TabPage8.Controls.Add(Me.Label21)
        Me.TabPage8.Controls.Add(Me.Label22)
        Me.TabPage8.Controls.Add(Me.Label23)
        Me.TabPage8.Controls.Add(Me.Label24)
        Me.TabPage8.Controls.Add(Me.Label25)
        Me.TabPage8.Controls.Add(Me.Label26)
        Me.TabPage8.Controls.Add(Me.Label27)
        Me.TabPage8.Controls.Add(Me.Label28)
        Me.TabPage8.Controls.Add(Me.Label29)
        Me.TabPage8.Controls.Add(Me.Label30)
        Me.TabPage8.Controls.Add(Me.Label31)
        Me.TabPage8.Controls.Add(Me.Label32)
        Me.TabPage8.Controls.Add(Me.Label33)
        Me.TabPage8.Controls.Add(Me.Label34)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.Label36)
        Me.TabPage8.Controls.Add(Me.Label37)
        Me.TabPage8.Controls.Add(Me.Label38)
        Me.TabPage8.Controls.Add(Me.Label39)
        Me.TabPage8.Controls.Add(Me.Label40)
        Me.TabPage8.Controls.Add(Me.Label41)
        Me.TabPage8.Controls.Add(Me.Label42)
        Me.TabPage8.Controls.Add(Me.Label43)
        Me.TabPage8.Controls.Add(Me.Label44)
        Me.TabPage8.Controls.Add(Me.Label45)
        Me.TabPage8.Controls.Add(Me.Label46)
        Me.TabPage8.Controls.Add(Me.Label47)
        Me.TabPage8.Controls.Add(Me.Label49)
        Me.TabPage8.Controls.Add(Me.Label50)
        Me.TabPage8.Controls.Add(Me.Label51)
        Me.TabPage8.Controls.Add(Me.Label52)
        Me.TabPage8.Controls.Add(Me.Button1)
        Me.TabPage8.Controls.Add(Me.Button6)
        Me.TabPage8.Controls.Add(Me.Button7)
        Me.TabPage8.Controls.Add(Me.Label61)
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.TabPage8.Controls.Add(Me.Label63)
        Me.TabPage8.Controls.Add(Me.Label64)
        Me.TabPage8.Controls.Add(Me.Label65)
        Me.TabPage8.Controls.Add(Me.Label66)
        Me.TabPage8.Controls.Add(Me.Label69)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Size = New System.Drawing.Size(422, 94)
        Me.TabPage8.AutoScroll = True
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Text = ""
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(6, 80)
        Me.Label48.Size = New System.Drawing.Size(260, 13)
        Me.Label48.AutoSize = True
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 6
        Me.Label48.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Bugün"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(112, 6)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Son 1 Hafta"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(218, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Son 1 Ay"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 105)
        Me.Label1.Size = New System.Drawing.Size(260, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 7
        Me.Label1.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 130)
        Me.Label10.Size = New System.Drawing.Size(260, 13)
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 8
        Me.Label10.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 155)
        Me.Label11.Size = New System.Drawing.Size(260, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 9
        Me.Label11.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 180)
        Me.Label12.Size = New System.Drawing.Size(260, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 10
        Me.Label12.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 205)
        Me.Label13.Size = New System.Drawing.Size(260, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 11
        Me.Label13.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 230)
        Me.Label14.Size = New System.Drawing.Size(260, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 12
        Me.Label14.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 255)
        Me.Label15.Size = New System.Drawing.Size(260, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 13
        Me.Label15.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 280)
        Me.Label16.Size = New System.Drawing.Size(260, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 14
        Me.Label16.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 305)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 15
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 330)
        Me.Label18.Size = New System.Drawing.Size(260, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 16
        Me.Label18.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 355)
        Me.Label19.Size = New System.Drawing.Size(260, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 17
        Me.Label19.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 380)
        Me.Label20.Size = New System.Drawing.Size(260, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 18
        Me.Label20.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 405)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 19
        Me.Label21.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 430)
        Me.Label22.Size = New System.Drawing.Size(260, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 20
        Me.Label22.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 455)
        Me.Label23.Size = New System.Drawing.Size(260, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 21
        Me.Label23.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 480)
        Me.Label24.Size = New System.Drawing.Size(260, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 22
        Me.Label24.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 505)
        Me.Label25.Size = New System.Drawing.Size(260, 13)
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 23
        Me.Label25.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 530)
        Me.Label26.Size = New System.Drawing.Size(260, 13)
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 24
        Me.Label26.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 555)
        Me.Label27.Size = New System.Drawing.Size(260, 13)
        Me.Label27.AutoSize = True
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 25
        Me.Label27.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 580)
        Me.Label28.Size = New System.Drawing.Size(260, 13)
        Me.Label28.AutoSize = True
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 26
        Me.Label28.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 605)
        Me.Label29.Size = New System.Drawing.Size(260, 13)
        Me.Label29.AutoSize = True
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 27
        Me.Label29.Text = ""
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(6, 630)
        Me.Label30.Size = New System.Drawing.Size(260, 13)
        Me.Label30.AutoSize = True
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 28
        Me.Label30.Text = ""
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(6, 655)
        Me.Label31.Size = New System.Drawing.Size(260, 13)
        Me.Label31.AutoSize = True
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 29
        Me.Label31.Text = ""
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(6, 680)
        Me.Label32.Size = New System.Drawing.Size(260, 13)
        Me.Label32.AutoSize = True
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 30
        Me.Label32.Text = ""
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(6, 705)
        Me.Label33.Size = New System.Drawing.Size(260, 13)
        Me.Label33.AutoSize = True
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 31
        Me.Label33.Text = ""
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 730)
        Me.Label34.Size = New System.Drawing.Size(260, 13)
        Me.Label34.AutoSize = True
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 32
        Me.Label34.Text = ""
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 755)
        Me.Label35.Size = New System.Drawing.Size(260, 13)
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 33
        Me.Label35.Text = ""
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(6, 780)
        Me.Label36.Size = New System.Drawing.Size(260, 13)
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 34
        Me.Label36.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(6, 805)
        Me.Label37.Size = New System.Drawing.Size(260, 13)
        Me.Label37.AutoSize = True
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 35
        Me.Label37.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 830)
        Me.Label38.Size = New System.Drawing.Size(260, 13)
        Me.Label38.AutoSize = True
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 36
        Me.Label38.Text = ""
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(6, 855)
        Me.Label39.Size = New System.Drawing.Size(260, 13)
        Me.Label39.AutoSize = True
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 37
        Me.Label39.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(6, 880)
        Me.Label40.Size = New System.Drawing.Size(260, 13)
        Me.Label40.AutoSize = True
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 38
        Me.Label40.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(6, 905)
        Me.Label41.Size = New System.Drawing.Size(260, 13)
        Me.Label41.AutoSize = True
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 39
        Me.Label41.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(6, 930)
        Me.Label42.Size = New System.Drawing.Size(260, 13)
        Me.Label42.AutoSize = True
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 40
        Me.Label42.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(6, 955)
        Me.Label43.Size = New System.Drawing.Size(260, 13)
        Me.Label43.AutoSize = True
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 41
        Me.Label43.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(6, 980)
        Me.Label44.Size = New System.Drawing.Size(260, 13)
        Me.Label44.AutoSize = True
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 42
        Me.Label44.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(6, 1005)
        Me.Label45.Size = New System.Drawing.Size(260, 13)
        Me.Label45.AutoSize = True
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 43
        Me.Label45.Text = ""
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(6, 1030)
        Me.Label46.Size = New System.Drawing.Size(260, 13)
        Me.Label46.AutoSize = True
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 44
        Me.Label46.Text = ""
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(6, 1055)
        Me.Label47.Size = New System.Drawing.Size(260, 13)
        Me.Label47.AutoSize = True
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 45
        Me.Label47.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(6, 1080)
        Me.Label49.Size = New System.Drawing.Size(260, 13)
        Me.Label49.AutoSize = True
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 46
        Me.Label49.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(6, 1105)
        Me.Label50.Size = New System.Drawing.Size(260, 13)
        Me.Label50.AutoSize = True
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 47
        Me.Label50.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(6, 1130)
        Me.Label51.Size = New System.Drawing.Size(260, 13)
        Me.Label51.AutoSize = True
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 48
        Me.Label51.Text = ""
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(6, 1155)
        Me.Label52.Size = New System.Drawing.Size(260, 13)
        Me.Label52.AutoSize = True
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 49
        Me.Label52.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 40)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Son 3 Ay"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(112, 40)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "Son 6 Ay"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(218, 40)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 5
        Me.Button7.Text = "Son 1 Yıl"
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(6, 1180)
        Me.Label61.Size = New System.Drawing.Size(260, 13)
        Me.Label61.AutoSize = True
        Me.Label61.Name = "Label61"
        Me.Label61.TabIndex = 50
        Me.Label61.Text = ""
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(6, 1205)
        Me.Label62.Size = New System.Drawing.Size(260, 13)
        Me.Label62.AutoSize = True
        Me.Label62.Name = "Label62"
        Me.Label62.TabIndex = 51
        Me.Label62.Text = ""
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(6, 1230)
        Me.Label63.Size = New System.Drawing.Size(260, 13)
        Me.Label63.AutoSize = True
        Me.Label63.Name = "Label63"
        Me.Label63.TabIndex = 52
        Me.Label63.Text = ""
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(6, 1255)
        Me.Label64.Size = New System.Drawing.Size(260, 13)
        Me.Label64.AutoSize = True
        Me.Label64.Name = "Label64"
        Me.Label64.TabIndex = 53
        Me.Label64.Text = ""
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(6, 1280)
        Me.Label65.Size = New System.Drawing.Size(260, 13)
        Me.Label65.AutoSize = True
        Me.Label65.Name = "Label65"
        Me.Label65.TabIndex = 54
        Me.Label65.Text = ""
        '
        'Label66
        '
        Me.Label66.Location = New System.Drawing.Point(6, 1305)
        Me.Label66.Size = New System.Drawing.Size(260, 13)
        Me.Label66.AutoSize = True
        Me.Label66.Name = "Label66"
        Me.Label66.TabIndex = 55
        Me.Label66.Text = ""
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(6, 1330)
        Me.Label69.Size = New System.Drawing.Size(260, 13)
        Me.Label69.AutoSize = True
        Me.Label69.Name = "Label69"
        Me.Label69.TabIndex = 56
        Me.Label69.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 296)
        Me.Panel2.Size = New System.Drawing.Size(10, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 37
        Me.Panel2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(6, 296)
        Me.Panel3.Size = New System.Drawing.Size(10, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 38
        Me.Panel3.Text = ""
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Size = New System.Drawing.Size(422, 94)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Text = ""
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(6, 296)
        Me.GroupBox1.Size = New System.Drawing.Size(10, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 296)
        Me.GroupBox2.Size = New System.Drawing.Size(282, 62)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 40
        Me.GroupBox2.Text = ""
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(6, 20)
        Me.Button9.Size = New System.Drawing.Size(100, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "..."
        '
        'rapor_ykonsol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.TNsayi1)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.Label56)
        Me.Controls.Add(Me.Label59)
        Me.Controls.Add(Me.Label58)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.Label55)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label53)
        Me.Controls.Add(Me.DG10)
        Me.Controls.Add(Me.DG8)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.Ttextbox2)
        Me.Controls.Add(Me.Ttextbox1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.DGV2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.DG9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DG7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DG6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DG5)
        Me.Controls.Add(Me.DG3)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DG4)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.DG2)
        Me.Controls.Add(Me.DG1)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label77)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Button8)
        Me.Name = "rapor_ykonsol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Yönetim Konsolu"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents DG1 As eyaz.XGrid
    Friend WithEvents DG2 As eyaz.XGrid
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents DG4 As eyaz.XGrid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents DG3 As eyaz.XGrid
    Friend WithEvents DG5 As eyaz.XGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DG6 As eyaz.XGrid
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DG7 As eyaz.XGrid
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DG9 As eyaz.XGrid
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As eyaz.XGrid
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents Chart1 As DevExpress.XtraCharts.ChartControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DG8 As eyaz.XGrid
    Friend WithEvents DG10 As eyaz.XGrid
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TNsayi1 As eyaz.TNsayi
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label71 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents Label70 As Label
End Class
