<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_SORULAN
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Ttextbox1 As eyaz.Ttextbox
    Friend WithEvents Ttextbox2 As eyaz.Ttextbox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ara As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TTel1 As eyaz.TTel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents SU_Label1 As System.Windows.Forms.Label
    Friend WithEvents SU_SEC As System.Windows.Forms.ComboBox
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents SU_MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents SU_MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents SU_MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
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
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Ttextbox1 = New eyaz.Ttextbox()
        Me.Ttextbox2 = New eyaz.Ttextbox()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ara = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TTel1 = New eyaz.TTel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.SU_Label1 = New System.Windows.Forms.Label()
        Me.SU_SEC = New System.Windows.Forms.ComboBox()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.SU_MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.XGrid1 = New eyaz.XGrid()
        Me.XGrid2 = New eyaz.XGrid()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TNsayi1 = New eyaz.TNsayi()
        Me.XGrid3 = New eyaz.XGrid()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(111, 42)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Bul"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4, Me.MenuItem5})
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(112, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Yeni"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(218, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&Kaydet"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(324, 6)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Sil"
        '
        'V_SQL
        '
        Me.V_SQL.Location = New System.Drawing.Point(381, 42)
        Me.V_SQL.Size = New System.Drawing.Size(155, 21)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.TabIndex = 6
        Me.V_SQL.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(430, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "&Güncelle"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(564, 71)
        Me.TabControl1.Size = New System.Drawing.Size(430, 563)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(422, 537)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Sorulan Ürünler"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Ttextbox1)
        Me.TabPage2.Controls.Add(Me.Ttextbox2)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.TextBox5)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ara)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.TTel1)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.SU_Label1)
        Me.TabPage2.Controls.Add(Me.SU_SEC)
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.XGrid2)
        Me.TabPage2.Controls.Add(Me.XGrid3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(422, 537)
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Liste"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 76)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 4
        '
        'Ttextbox2
        '
        Me.Ttextbox2.Location = New System.Drawing.Point(111, 101)
        Me.Ttextbox2.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.TabIndex = 5
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(6, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "Listele"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(111, 126)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 155)
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 8
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 180)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 10
        Me.Label7.Text = ""
        '
        'ara
        '
        Me.ara.Location = New System.Drawing.Point(111, 151)
        Me.ara.Size = New System.Drawing.Size(155, 21)
        Me.ara.Name = "ara"
        Me.ara.TabIndex = 7
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(111, 176)
        Me.TextBox6.Size = New System.Drawing.Size(155, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 205)
        Me.Label8.Size = New System.Drawing.Size(260, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 11
        Me.Label8.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 230)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 12
        Me.Label9.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 255)
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 14
        Me.Label10.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 251)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 280)
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 16
        Me.Label11.Text = ""
        '
        'TTel1
        '
        Me.TTel1.Location = New System.Drawing.Point(111, 276)
        Me.TTel1.Size = New System.Drawing.Size(155, 21)
        Me.TTel1.BackColor = System.Drawing.Color.White
        Me.TTel1.Name = "TTel1"
        Me.TTel1.TabIndex = 15
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(111, 301)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 17
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(112, 6)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Cari Hesap Yardımı"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(218, 6)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "SMS Gönder"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(111, 326)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 18
        '
        'SU_Label1
        '
        Me.SU_Label1.Location = New System.Drawing.Point(6, 355)
        Me.SU_Label1.Size = New System.Drawing.Size(102, 13)
        Me.SU_Label1.AutoSize = True
        Me.SU_Label1.Name = "SU_Label1"
        Me.SU_Label1.TabIndex = 20
        Me.SU_Label1.Text = "Su Label1"
        '
        'SU_SEC
        '
        Me.SU_SEC.Location = New System.Drawing.Point(111, 351)
        Me.SU_SEC.Size = New System.Drawing.Size(155, 21)
        Me.SU_SEC.Name = "SU_SEC"
        Me.SU_SEC.TabIndex = 19
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(6, 40)
        Me.Button9.Size = New System.Drawing.Size(100, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 3
        Me.Button9.Text = "Cari Hesap Yardımı"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 380)
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 22
        Me.Label12.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(111, 376)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 21
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(6, 71)
        Me.Panel1.Size = New System.Drawing.Size(10, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 7
        Me.Panel1.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 71)
        Me.Panel2.Size = New System.Drawing.Size(10, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 8
        Me.Panel2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.TextBox8)
        Me.Panel3.Controls.Add(Me.SimpleButton1)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.ComboBox4)
        Me.Panel3.Controls.Add(Me.SimpleButton3)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.SimpleButton2)
        Me.Panel3.Controls.Add(Me.TextBox9)
        Me.Panel3.Controls.Add(Me.SimpleButton4)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.TextBox3)
        Me.Panel3.Controls.Add(Me.TNsayi1)
        Me.Panel3.Location = New System.Drawing.Point(6, 71)
        Me.Panel3.Size = New System.Drawing.Size(552, 152)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 9
        Me.Panel3.Text = ""
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SU_MenuItem7, Me.SU_MenuItem8, Me.SU_MenuItem9, Me.MenuItem1, Me.MenuItem2})
        '
        'SU_MenuItem7
        '
        Me.SU_MenuItem7.Index = 0
        Me.SU_MenuItem7.Text = "Bilgi Verilecek"
        '
        'SU_MenuItem8
        '
        Me.SU_MenuItem8.Index = 1
        Me.SU_MenuItem8.Text = "Bilgi İstemiyor"
        '
        'SU_MenuItem9
        '
        Me.SU_MenuItem9.Index = 2
        Me.SU_MenuItem9.Text = "Bilgi Verildi"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 46)
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 6
        Me.Label13.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(111, 42)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 4
        '
        'XGrid1
        '
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Size = New System.Drawing.Size(422, 537)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.ContextMenu = Me.ContextMenu2
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.Location = New System.Drawing.Point(6, 405)
        Me.XGrid2.Size = New System.Drawing.Size(410, 177)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.TabIndex = 23
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "Stok Hareketleri"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(276, 46)
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 7
        Me.Label16.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(381, 42)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 5
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.TabIndex = 1
        Me.SimpleButton3.Text = "Sipariş Oluştur"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 71)
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 10
        Me.Label15.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(276, 71)
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 11
        Me.Label14.Text = ""
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 2
        Me.SimpleButton2.Text = "Cari Hesap Yardımı"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(111, 67)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 8
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = "Alınan Siparişlerin Sevk Edilmesi"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.Text = "Depo İstek Fişi Oluştur"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "Bilgi Verilecek"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "Bilgi İstemiyor"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "Bilgi Verildi"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(324, 6)
        Me.SimpleButton4.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.TabIndex = 3
        Me.SimpleButton4.Text = "Listele"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(381, 67)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 9
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(111, 92)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 12
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(381, 92)
        Me.TextBox3.Size = New System.Drawing.Size(155, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 13
        '
        'TNsayi1
        '
        Me.TNsayi1.Location = New System.Drawing.Point(111, 117)
        Me.TNsayi1.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.TabIndex = 14
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid3.Location = New System.Drawing.Point(6, 588)
        Me.XGrid3.Size = New System.Drawing.Size(410, 177)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.TabIndex = 24
        Me.XGrid3.ContextMenu = Me.ContextMenu1
        '
        'STOK_SORULAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.V_SQL)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox4)
        Me.Name = "STOK_SORULAN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sorulan Ürünler"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
