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
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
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
        Me.Label79.Location = New System.Drawing.Point(6, 80)
        Me.Label79.Size = New System.Drawing.Size(260, 13)
        Me.Label79.AutoSize = True
        Me.Label79.Name = "Label79"
        Me.Label79.TabIndex = 12
        Me.Label79.Text = ""
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(276, 80)
        Me.Label80.Size = New System.Drawing.Size(260, 13)
        Me.Label80.AutoSize = True
        Me.Label80.Name = "Label80"
        Me.Label80.TabIndex = 13
        Me.Label80.Text = ""
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(546, 80)
        Me.Label77.Size = New System.Drawing.Size(260, 13)
        Me.Label77.AutoSize = True
        Me.Label77.Name = "Label77"
        Me.Label77.TabIndex = 14
        Me.Label77.Text = ""
        '
        'Label78
        '
        Me.Label78.Location = New System.Drawing.Point(6, 105)
        Me.Label78.Size = New System.Drawing.Size(260, 13)
        Me.Label78.AutoSize = True
        Me.Label78.Name = "Label78"
        Me.Label78.TabIndex = 15
        Me.Label78.Text = ""
        '
        'DG1
        '
        Me.DG1.Location = New System.Drawing.Point(6, 305)
        Me.DG1.Size = New System.Drawing.Size(491, 174)
        Me.DG1.BackColor = System.Drawing.Color.White
        Me.DG1.Name = "DG1"
        Me.DG1.TabIndex = 40
        '
        'DG2
        '
        Me.DG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG2.Location = New System.Drawing.Point(503, 305)
        Me.DG2.Size = New System.Drawing.Size(491, 174)
        Me.DG2.BackColor = System.Drawing.Color.White
        Me.DG2.Name = "DG2"
        Me.DG2.TabIndex = 41
        '
        'Label82
        '
        Me.Label82.Location = New System.Drawing.Point(276, 105)
        Me.Label82.Size = New System.Drawing.Size(260, 13)
        Me.Label82.AutoSize = True
        Me.Label82.Name = "Label82"
        Me.Label82.TabIndex = 16
        Me.Label82.Text = ""
        '
        'Label81
        '
        Me.Label81.Location = New System.Drawing.Point(546, 105)
        Me.Label81.Size = New System.Drawing.Size(260, 13)
        Me.Label81.AutoSize = True
        Me.Label81.Name = "Label81"
        Me.Label81.TabIndex = 17
        Me.Label81.Text = ""
        '
        'DG4
        '
        Me.DG4.Location = New System.Drawing.Point(6, 485)
        Me.DG4.Size = New System.Drawing.Size(491, 174)
        Me.DG4.BackColor = System.Drawing.Color.White
        Me.DG4.Name = "DG4"
        Me.DG4.TabIndex = 42
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 130)
        Me.Label2.Size = New System.Drawing.Size(260, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 18
        Me.Label2.Text = ""
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(276, 130)
        Me.Label83.Size = New System.Drawing.Size(260, 13)
        Me.Label83.AutoSize = True
        Me.Label83.Name = "Label83"
        Me.Label83.TabIndex = 19
        Me.Label83.Text = ""
        '
        'DG3
        '
        Me.DG3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG3.Location = New System.Drawing.Point(503, 485)
        Me.DG3.Size = New System.Drawing.Size(491, 174)
        Me.DG3.BackColor = System.Drawing.Color.White
        Me.DG3.Name = "DG3"
        Me.DG3.TabIndex = 43
        '
        'DG5
        '
        Me.DG5.Location = New System.Drawing.Point(6, 665)
        Me.DG5.Size = New System.Drawing.Size(491, 174)
        Me.DG5.BackColor = System.Drawing.Color.White
        Me.DG5.Name = "DG5"
        Me.DG5.TabIndex = 44
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(546, 130)
        Me.Label3.Size = New System.Drawing.Size(260, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 20
        Me.Label3.Text = ""
        '
        'DG6
        '
        Me.DG6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG6.Location = New System.Drawing.Point(503, 665)
        Me.DG6.Size = New System.Drawing.Size(491, 174)
        Me.DG6.BackColor = System.Drawing.Color.White
        Me.DG6.Name = "DG6"
        Me.DG6.TabIndex = 45
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 155)
        Me.Label4.Size = New System.Drawing.Size(260, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 21
        Me.Label4.Text = ""
        '
        'DG7
        '
        Me.DG7.Location = New System.Drawing.Point(6, 845)
        Me.DG7.Size = New System.Drawing.Size(491, 174)
        Me.DG7.BackColor = System.Drawing.Color.White
        Me.DG7.Name = "DG7"
        Me.DG7.TabIndex = 46
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(276, 155)
        Me.Label5.Size = New System.Drawing.Size(260, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 22
        Me.Label5.Text = ""
        '
        'DG9
        '
        Me.DG9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG9.Location = New System.Drawing.Point(503, 845)
        Me.DG9.Size = New System.Drawing.Size(491, 174)
        Me.DG9.BackColor = System.Drawing.Color.White
        Me.DG9.Name = "DG9"
        Me.DG9.TabIndex = 47
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(546, 155)
        Me.Label6.Size = New System.Drawing.Size(260, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 23
        Me.Label6.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 180)
        Me.Label8.Size = New System.Drawing.Size(260, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 26
        Me.Label8.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(276, 180)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 27
        Me.Label7.Text = ""
        '
        'DGV2
        '
        Me.DGV2.Location = New System.Drawing.Point(6, 1025)
        Me.DGV2.Size = New System.Drawing.Size(491, 174)
        Me.DGV2.BackColor = System.Drawing.Color.White
        Me.DGV2.Name = "DGV2"
        Me.DGV2.TabIndex = 48
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(503, 1025)
        Me.DGV1.Size = New System.Drawing.Size(491, 174)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 49
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(381, 176)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 24
        '
        'Ttextbox2
        '
        Me.Ttextbox2.Location = New System.Drawing.Point(651, 176)
        Me.Ttextbox2.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.TabIndex = 25
        '
        'Chart1
        '
        Me.Chart1.Location = New System.Drawing.Point(6, 1205)
        Me.Chart1.Size = New System.Drawing.Size(491, 174)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.TabIndex = 50
        Me.Chart1.Text = "Chart1"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 205)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 29
        Me.Label9.Text = ""
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(503, 1205)
        Me.SplitContainer1.Size = New System.Drawing.Size(491, 174)
        Me.SplitContainer1.SplitterDistance = 163
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.TabIndex = 51
        '
        'DG8
        '
        Me.DG8.Location = New System.Drawing.Point(6, 1385)
        Me.DG8.Size = New System.Drawing.Size(491, 174)
        Me.DG8.BackColor = System.Drawing.Color.White
        Me.DG8.Name = "DG8"
        Me.DG8.TabIndex = 52
        '
        'DG10
        '
        Me.DG10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG10.Location = New System.Drawing.Point(503, 1385)
        Me.DG10.Size = New System.Drawing.Size(491, 174)
        Me.DG10.BackColor = System.Drawing.Color.White
        Me.DG10.Name = "DG10"
        Me.DG10.TabIndex = 53
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(276, 205)
        Me.Label53.Size = New System.Drawing.Size(260, 13)
        Me.Label53.AutoSize = True
        Me.Label53.Name = "Label53"
        Me.Label53.TabIndex = 30
        Me.Label53.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(546, 201)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 28
        Me.CheckBox1.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(6, 226)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 31
        Me.CheckBox2.Text = ""
        '
        'Label55
        '
        Me.Label55.Location = New System.Drawing.Point(276, 230)
        Me.Label55.Size = New System.Drawing.Size(260, 13)
        Me.Label55.AutoSize = True
        Me.Label55.Name = "Label55"
        Me.Label55.TabIndex = 32
        Me.Label55.Text = ""
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(546, 230)
        Me.Label54.Size = New System.Drawing.Size(260, 13)
        Me.Label54.AutoSize = True
        Me.Label54.Name = "Label54"
        Me.Label54.TabIndex = 33
        Me.Label54.Text = ""
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(6, 255)
        Me.Label58.Size = New System.Drawing.Size(260, 13)
        Me.Label58.AutoSize = True
        Me.Label58.Name = "Label58"
        Me.Label58.TabIndex = 34
        Me.Label58.Text = ""
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(276, 255)
        Me.Label59.Size = New System.Drawing.Size(260, 13)
        Me.Label59.AutoSize = True
        Me.Label59.Name = "Label59"
        Me.Label59.TabIndex = 35
        Me.Label59.Text = ""
        '
        'Label56
        '
        Me.Label56.Location = New System.Drawing.Point(546, 255)
        Me.Label56.Size = New System.Drawing.Size(260, 13)
        Me.Label56.AutoSize = True
        Me.Label56.Name = "Label56"
        Me.Label56.TabIndex = 36
        Me.Label56.Text = ""
        '
        'Label57
        '
        Me.Label57.Location = New System.Drawing.Point(6, 280)
        Me.Label57.Size = New System.Drawing.Size(260, 13)
        Me.Label57.AutoSize = True
        Me.Label57.Name = "Label57"
        Me.Label57.TabIndex = 38
        Me.Label57.Text = ""
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(276, 280)
        Me.Label60.Size = New System.Drawing.Size(102, 13)
        Me.Label60.AutoSize = True
        Me.Label60.Name = "Label60"
        Me.Label60.TabIndex = 39
        Me.Label60.Text = ""
        '
        'TNsayi1
        '
        Me.TNsayi1.Location = New System.Drawing.Point(381, 276)
        Me.TNsayi1.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 37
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
        Me.SimpleButton2.Text = "..."
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(324, 6)
        Me.B_CIK.Size = New System.Drawing.Size(100, 30)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.TabIndex = 3
        Me.B_CIK.Text = "Cik"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(430, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Genel Durum"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(536, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "..."
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(642, 6)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "..."
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(748, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "..."
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(854, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "..."
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(6, 40)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "..."
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(112, 40)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 10
        Me.Button7.Text = "..."
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(218, 40)
        Me.Button9.Size = New System.Drawing.Size(100, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 11
        Me.Button9.Text = "..."
        '
        'rapor_ykonsol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.B_CIK)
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
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
