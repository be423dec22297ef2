<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents CB_Puan As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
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
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CB_Puan = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.BFis_Kaydet = New System.Windows.Forms.Button()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(111, 42)
        Me.TextBox17.Size = New System.Drawing.Size(155, 21)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.TabIndex = 3
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(276, 46)
        Me.Label37.Size = New System.Drawing.Size(102, 13)
        Me.Label37.AutoSize = True
        Me.Label37.Name = "Label37"
        Me.Label37.TabIndex = 6
        Me.Label37.Text = ""
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(381, 42)
        Me.TextBox16.Size = New System.Drawing.Size(155, 21)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.TabIndex = 4
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(546, 46)
        Me.Label36.Size = New System.Drawing.Size(102, 13)
        Me.Label36.AutoSize = True
        Me.Label36.Name = "Label36"
        Me.Label36.TabIndex = 7
        Me.Label36.Text = ""
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(651, 42)
        Me.TextBox15.Size = New System.Drawing.Size(155, 21)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.TabIndex = 5
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(6, 71)
        Me.Label35.Size = New System.Drawing.Size(260, 13)
        Me.Label35.AutoSize = True
        Me.Label35.Name = "Label35"
        Me.Label35.TabIndex = 8
        Me.Label35.Text = ""
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(6, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "&Cıkış"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(112, 6)
        Me.Button11.Size = New System.Drawing.Size(100, 30)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 1
        Me.Button11.Text = "Yeni Belge"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(218, 6)
        Me.Button13.Size = New System.Drawing.Size(100, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 2
        Me.Button13.Text = "Kalem Sil"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TextBox14)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button17)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 96)
        Me.GroupBox1.Size = New System.Drawing.Size(822, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.Text = ""
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(6, 20)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "Belge Ac"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 56)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(276, 60)
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(381, 56)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 6
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(651, 56)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 85)
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 11
        Me.Label3.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(111, 81)
        Me.TextBox11.Size = New System.Drawing.Size(155, 21)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(276, 85)
        Me.Label6.Size = New System.Drawing.Size(260, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 12
        Me.Label6.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(546, 81)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 10
        Me.CheckBox2.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 106)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(276, 110)
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 15
        Me.Label10.Text = ""
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(381, 106)
        Me.TextBox14.Size = New System.Drawing.Size(155, 21)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.TabIndex = 14
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(112, 20)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "..."
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(218, 20)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "..."
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(324, 20)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "..."
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(430, 20)
        Me.Button17.Size = New System.Drawing.Size(100, 30)
        Me.Button17.Name = "Button17"
        Me.Button17.TabIndex = 4
        Me.Button17.Text = "Fatura Cari"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(546, 110)
        Me.Label31.Size = New System.Drawing.Size(260, 13)
        Me.Label31.AutoSize = True
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 16
        Me.Label31.Text = ""
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(6, 135)
        Me.Label48.Size = New System.Drawing.Size(260, 13)
        Me.Label48.AutoSize = True
        Me.Label48.Name = "Label48"
        Me.Label48.TabIndex = 18
        Me.Label48.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(276, 135)
        Me.Label8.Size = New System.Drawing.Size(260, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 19
        Me.Label8.Text = ""
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(546, 131)
        Me.CheckBox3.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 17
        Me.CheckBox3.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox23)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.TextBox22)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.Button29)
        Me.GroupBox5.Controls.Add(Me.Button28)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.ComboBox3)
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.Controls.Add(Me.TextBox24)
        Me.GroupBox5.Controls.Add(Me.Button4)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 268)
        Me.GroupBox5.Size = New System.Drawing.Size(822, 191)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.Text = ""
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(111, 56)
        Me.TextBox23.Size = New System.Drawing.Size(155, 21)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.TabIndex = 4
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(276, 60)
        Me.Label46.Size = New System.Drawing.Size(260, 13)
        Me.Label46.AutoSize = True
        Me.Label46.Name = "Label46"
        Me.Label46.TabIndex = 6
        Me.Label46.Text = ""
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(546, 60)
        Me.Label44.Size = New System.Drawing.Size(102, 13)
        Me.Label44.AutoSize = True
        Me.Label44.Name = "Label44"
        Me.Label44.TabIndex = 7
        Me.Label44.Text = ""
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(651, 56)
        Me.TextBox22.Size = New System.Drawing.Size(155, 21)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.TabIndex = 5
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(6, 85)
        Me.Label47.Size = New System.Drawing.Size(260, 13)
        Me.Label47.AutoSize = True
        Me.Label47.Name = "Label47"
        Me.Label47.TabIndex = 8
        Me.Label47.Text = ""
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(6, 20)
        Me.Button29.Size = New System.Drawing.Size(100, 30)
        Me.Button29.Name = "Button29"
        Me.Button29.TabIndex = 0
        Me.Button29.Text = "..."
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(112, 20)
        Me.Button28.Size = New System.Drawing.Size(100, 30)
        Me.Button28.Name = "Button28"
        Me.Button28.TabIndex = 1
        Me.Button28.Text = "..."
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(276, 85)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 9
        Me.Label9.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(546, 85)
        Me.Label40.Size = New System.Drawing.Size(260, 13)
        Me.Label40.AutoSize = True
        Me.Label40.Name = "Label40"
        Me.Label40.TabIndex = 10
        Me.Label40.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(6, 110)
        Me.Label41.Size = New System.Drawing.Size(260, 13)
        Me.Label41.AutoSize = True
        Me.Label41.Name = "Label41"
        Me.Label41.TabIndex = 11
        Me.Label41.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(276, 110)
        Me.Label42.Size = New System.Drawing.Size(260, 13)
        Me.Label42.AutoSize = True
        Me.Label42.Name = "Label42"
        Me.Label42.TabIndex = 12
        Me.Label42.Text = ""
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(546, 110)
        Me.Label43.Size = New System.Drawing.Size(260, 13)
        Me.Label43.AutoSize = True
        Me.Label43.Name = "Label43"
        Me.Label43.TabIndex = 13
        Me.Label43.Text = ""
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(6, 135)
        Me.Label45.Size = New System.Drawing.Size(260, 13)
        Me.Label45.AutoSize = True
        Me.Label45.Name = "Label45"
        Me.Label45.TabIndex = 14
        Me.Label45.Text = ""
        '
        'Label49
        '
        Me.Label49.Location = New System.Drawing.Point(276, 135)
        Me.Label49.Size = New System.Drawing.Size(260, 13)
        Me.Label49.AutoSize = True
        Me.Label49.Name = "Label49"
        Me.Label49.TabIndex = 15
        Me.Label49.Text = ""
        '
        'Label50
        '
        Me.Label50.Location = New System.Drawing.Point(546, 135)
        Me.Label50.Size = New System.Drawing.Size(260, 13)
        Me.Label50.AutoSize = True
        Me.Label50.Name = "Label50"
        Me.Label50.TabIndex = 16
        Me.Label50.Text = ""
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(218, 20)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "..."
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(6, 160)
        Me.Label32.Size = New System.Drawing.Size(260, 13)
        Me.Label32.AutoSize = True
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 19
        Me.Label32.Text = ""
        '
        'Label51
        '
        Me.Label51.Location = New System.Drawing.Point(276, 160)
        Me.Label51.Size = New System.Drawing.Size(102, 13)
        Me.Label51.AutoSize = True
        Me.Label51.Name = "Label51"
        Me.Label51.TabIndex = 20
        Me.Label51.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(381, 156)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 17
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(546, 160)
        Me.Label52.Size = New System.Drawing.Size(102, 13)
        Me.Label52.AutoSize = True
        Me.Label52.Name = "Label52"
        Me.Label52.TabIndex = 21
        Me.Label52.Text = ""
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(651, 156)
        Me.TextBox24.Size = New System.Drawing.Size(155, 21)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.TabIndex = 18
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(324, 20)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "..."
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem18, Me.MenuItem2, Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Seçilenleri Sil"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.Text = "Belgeyi Yedekle"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "Stok Kart  Fiyatlarını Güncelle"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.Text = "Detay Bilgi"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "İrsaliye Bağlantıları"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 5
        Me.MenuItem5.Text = "Sipariş Bağlantıları"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(834, 268)
        Me.Panel2.Size = New System.Drawing.Size(10, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 11
        Me.Panel2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(850, 268)
        Me.Panel3.Size = New System.Drawing.Size(10, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 12
        Me.Panel3.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(866, 268)
        Me.Panel4.Size = New System.Drawing.Size(10, 4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 13
        Me.Panel4.Text = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.CB_Puan)
        Me.Panel5.Location = New System.Drawing.Point(6, 465)
        Me.Panel5.Size = New System.Drawing.Size(282, 41)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 14
        Me.Panel5.Text = ""
        '
        'CB_Puan
        '
        Me.CB_Puan.Location = New System.Drawing.Point(6, 6)
        Me.CB_Puan.Size = New System.Drawing.Size(260, 21)
        Me.CB_Puan.Name = "CB_Puan"
        Me.CB_Puan.TabIndex = 0
        Me.CB_Puan.Text = "Puan"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button16)
        Me.GroupBox3.Controls.Add(Me.TextBox21)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me.TextBox18)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.TextBox7)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.TextBox9)
        Me.GroupBox3.Controls.Add(Me.KKON)
        Me.GroupBox3.Controls.Add(Me.Button10)
        Me.GroupBox3.Controls.Add(Me.K_ID)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.BFis_Kaydet)
        Me.GroupBox3.Controls.Add(Me.TextBox19)
        Me.GroupBox3.Controls.Add(Me.FTUR)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TextBox20)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 512)
        Me.GroupBox3.Size = New System.Drawing.Size(822, 216)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.Text = ""
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(6, 20)
        Me.Button16.Size = New System.Drawing.Size(100, 30)
        Me.Button16.Name = "Button16"
        Me.Button16.TabIndex = 0
        Me.Button16.Text = "&Kapat"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(111, 56)
        Me.TextBox21.Size = New System.Drawing.Size(155, 21)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.TabIndex = 4
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(276, 60)
        Me.Label39.Size = New System.Drawing.Size(102, 13)
        Me.Label39.AutoSize = True
        Me.Label39.Name = "Label39"
        Me.Label39.TabIndex = 7
        Me.Label39.Text = ""
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(381, 56)
        Me.TextBox18.Size = New System.Drawing.Size(155, 21)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.TabIndex = 5
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(546, 60)
        Me.Label38.Size = New System.Drawing.Size(102, 13)
        Me.Label38.AutoSize = True
        Me.Label38.Name = "Label38"
        Me.Label38.TabIndex = 8
        Me.Label38.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(651, 56)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 6
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(111, 81)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 9
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(381, 81)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 10
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(651, 81)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 11
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(6, 110)
        Me.KKON.Size = New System.Drawing.Size(260, 13)
        Me.KKON.AutoSize = True
        Me.KKON.Name = "KKON"
        Me.KKON.TabIndex = 14
        Me.KKON.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(112, 20)
        Me.Button10.Size = New System.Drawing.Size(100, 30)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "Gizle"
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(276, 110)
        Me.K_ID.Size = New System.Drawing.Size(102, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 15
        Me.K_ID.Text = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(381, 106)
        Me.TextBox12.Size = New System.Drawing.Size(155, 21)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 12
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(546, 110)
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 16
        Me.Label21.Text = ""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(651, 106)
        Me.TextBox13.Size = New System.Drawing.Size(155, 21)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.TabIndex = 13
        '
        'BFis_Kaydet
        '
        Me.BFis_Kaydet.Location = New System.Drawing.Point(218, 20)
        Me.BFis_Kaydet.Size = New System.Drawing.Size(100, 30)
        Me.BFis_Kaydet.Name = "BFis_Kaydet"
        Me.BFis_Kaydet.TabIndex = 2
        Me.BFis_Kaydet.Text = "Bfis Kaydet"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(111, 131)
        Me.TextBox19.Size = New System.Drawing.Size(155, 21)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.TabIndex = 17
        '
        'FTUR
        '
        Me.FTUR.Location = New System.Drawing.Point(276, 135)
        Me.FTUR.Size = New System.Drawing.Size(260, 13)
        Me.FTUR.AutoSize = True
        Me.FTUR.Name = "FTUR"
        Me.FTUR.TabIndex = 19
        Me.FTUR.Text = "Mal Alım Faturası"
        Me.FTUR.Tag = "17"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(546, 135)
        Me.Label5.Size = New System.Drawing.Size(102, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 20
        Me.Label5.Text = ""
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(651, 131)
        Me.TextBox20.Size = New System.Drawing.Size(155, 21)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 18
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(324, 20)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "&Kaydet"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 160)
        Me.Label12.Size = New System.Drawing.Size(260, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 22
        Me.Label12.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(276, 160)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 23
        Me.Label17.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(546, 160)
        Me.Label24.Size = New System.Drawing.Size(102, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 24
        Me.Label24.Text = ""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(651, 156)
        Me.TextBox10.Size = New System.Drawing.Size(155, 21)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 21
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(6, 185)
        Me.Label34.Size = New System.Drawing.Size(102, 13)
        Me.Label34.AutoSize = True
        Me.Label34.Name = "Label34"
        Me.Label34.TabIndex = 26
        Me.Label34.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(111, 181)
        Me.Label27.Size = New System.Drawing.Size(155, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 25
        '
        'FATURA_ALISB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        '
        'DG2: the lines grid that Grid2_Olustur styles and the line code fills
        '
        Me.DG2 = New System.Windows.Forms.DataGrid()
        Me.DG2.DataMember = ""
        Me.DG2.Location = New System.Drawing.Point(6, 734)
        Me.DG2.Size = New System.Drawing.Size(822, 250)
        Me.DG2.Name = "DG2"
        Me.DG2.ContextMenu = Me.ContextMenu1
        Me.AutoScroll = True
        Me.Controls.Add(Me.DG2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox17)
        Me.Name = "FATURA_ALISB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hızlı Alış Faturası"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
