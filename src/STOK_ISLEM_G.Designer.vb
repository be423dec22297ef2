Partial Class STOK_ISLEM_G
  Inherits System.Windows.Forms.Form

  Public Sub New()
    InitializeComponent()
  End Sub

  'Form overrides dispose to clean up the component list.
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If components IsNot Nothing Then
        components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
  Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents Label7 As Label
  Friend WithEvents TextBox4 As TextBox
  Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents GroupBox1 As GroupBox
  Friend WithEvents TextBox5 As TextBox
  Friend WithEvents Label11 As Label
  Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents Label13 As Label
  Friend WithEvents TextBox6 As TextBox
  Friend WithEvents TextBox7 As TextBox
  Friend WithEvents Label14 As Label
  Friend WithEvents TextBox8 As TextBox
  Friend WithEvents Label15 As Label
  Friend WithEvents TextBox9 As TextBox
  Friend WithEvents Label16 As Label
  Friend WithEvents TextBox10 As TextBox
  Friend WithEvents Label17 As Label
  Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents GroupBox2 As GroupBox
  Friend WithEvents KKON As Label
  Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents K_ID As Label
  Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents Label1 As Label
  Friend WithEvents ComboBox1 As ComboBox
  Friend WithEvents Label8 As Label
  Friend WithEvents TextBox11 As TextBox
  Friend WithEvents Label10 As Label
  Friend WithEvents ComboBox2 As ComboBox
  Friend WithEvents Label18 As Label
  Friend WithEvents Label19 As Label
  Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents TextBox12 As TextBox
  Friend WithEvents Label20 As Label
  Friend WithEvents Label21 As Label
  Friend WithEvents Label22 As Label
  Friend WithEvents TextBox3 As TextBox
  Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents Label5 As Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button20 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.BIRIMLER = New System.Windows.Forms.ComboBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RB_Guncelle = New System.Windows.Forms.RadioButton()
        Me.RB_Yeni = New System.Windows.Forms.RadioButton()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GB3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.DGV1 = New eyaz.XGrid()
        Me.DG2 = New eyaz.XGrid()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton5.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.TabIndex = 0
        Me.SimpleButton5.Text = "Vazgeç"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton6.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.TabIndex = 1
        Me.SimpleButton6.Text = "Kalem Ekle"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(218, 6)
        Me.Button20.Size = New System.Drawing.Size(100, 30)
        Me.Button20.Name = "Button20"
        Me.Button20.TabIndex = 2
        Me.Button20.Text = "Ek Notlar"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(324, 6)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 3
        Me.SimpleButton2.Text = "Depodegistir"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(111, 42)
        Me.TextBox15.Size = New System.Drawing.Size(155, 21)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.TabIndex = 4
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(381, 42)
        Me.TextBox16.Size = New System.Drawing.Size(155, 21)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.TabIndex = 5
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(6, 6)
        Me.Panel3.Size = New System.Drawing.Size(10, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 0
        Me.Panel3.Text = ""
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(6, 6)
        Me.Panel6.Size = New System.Drawing.Size(10, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.TabIndex = 1
        Me.Panel6.Text = ""
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.BIRIMLER)
        Me.Panel5.Controls.Add(Me.TextBox18)
        Me.Panel5.Location = New System.Drawing.Point(6, 6)
        Me.Panel5.Size = New System.Drawing.Size(282, 66)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 2
        Me.Panel5.Text = ""
        '
        'BIRIMLER
        '
        Me.BIRIMLER.Location = New System.Drawing.Point(111, 6)
        Me.BIRIMLER.Size = New System.Drawing.Size(155, 21)
        Me.BIRIMLER.Name = "BIRIMLER"
        Me.BIRIMLER.TabIndex = 0
        Me.BIRIMLER.Text = ""
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(111, 31)
        Me.TextBox18.Size = New System.Drawing.Size(155, 21)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RB_Guncelle)
        Me.GroupBox5.Controls.Add(Me.RB_Yeni)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 78)
        Me.GroupBox5.Size = New System.Drawing.Size(282, 80)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.Text = ""
        '
        'RB_Guncelle
        '
        Me.RB_Guncelle.Location = New System.Drawing.Point(6, 20)
        Me.RB_Guncelle.Size = New System.Drawing.Size(260, 21)
        Me.RB_Guncelle.Name = "RB_Guncelle"
        Me.RB_Guncelle.TabIndex = 0
        Me.RB_Guncelle.Text = "Guncelle"
        '
        'RB_Yeni
        '
        Me.RB_Yeni.Location = New System.Drawing.Point(6, 45)
        Me.RB_Yeni.Size = New System.Drawing.Size(260, 21)
        Me.RB_Yeni.Name = "RB_Yeni"
        Me.RB_Yeni.TabIndex = 1
        Me.RB_Yeni.Text = "Yeni"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Controls.Add(Me.Panel5)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GB3)
        Me.TabPage1.Controls.Add(Me.DG2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(980, 537)
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Fiş"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.TextBox1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.DGV1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(980, 537)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Liste"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Size = New System.Drawing.Size(260, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(276, 46)
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 8
        Me.Label4.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(546, 46)
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 9
        Me.Label3.Text = ""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(381, 42)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(6, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "&Listele"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(651, 42)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 6
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(6, 71)
        Me.TabControl1.Size = New System.Drawing.Size(988, 563)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 71)
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 11
        Me.Label7.Text = ""
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(111, 67)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 10
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(112, 6)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "&Düzelt"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(218, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Sil"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(324, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "&Çıkış"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(430, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "&Yeni Fiş"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.KKON)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.K_ID)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 164)
        Me.GroupBox1.Size = New System.Drawing.Size(552, 382)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(111, 56)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(276, 60)
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 4
        Me.Label11.Text = ""
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(6, 20)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Stok Listesi"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 85)
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 7
        Me.Label13.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(381, 56)
        Me.TextBox6.Size = New System.Drawing.Size(155, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 3
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(111, 81)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(276, 85)
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 8
        Me.Label14.Text = ""
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(381, 81)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 110)
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 11
        Me.Label15.Text = ""
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(111, 106)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(276, 110)
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 12
        Me.Label16.Text = ""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(381, 106)
        Me.TextBox10.Size = New System.Drawing.Size(155, 21)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 135)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 13
        Me.Label17.Text = ""
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(112, 20)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Listeye Dön"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox11)
        Me.GroupBox2.Location = New System.Drawing.Point(564, 0)
        Me.GroupBox2.Size = New System.Drawing.Size(410, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.Text = ""
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(6, 206)
        Me.KKON.Size = New System.Drawing.Size(260, 13)
        Me.KKON.AutoSize = True
        Me.KKON.Name = "KKON"
        Me.KKON.TabIndex = 4
        Me.KKON.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(6, 166)
        Me.Button10.Size = New System.Drawing.Size(100, 30)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "Sıradaki No"
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(276, 206)
        Me.K_ID.Size = New System.Drawing.Size(260, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 5
        Me.K_ID.Text = ""
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(112, 166)
        Me.Button11.Size = New System.Drawing.Size(100, 30)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 1
        Me.Button11.Text = "Yeni"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 8
        Me.Label1.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 16)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(276, 50)
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.AutoSize = True
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 9
        Me.Label8.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(381, 46)
        Me.TextBox11.Size = New System.Drawing.Size(155, 21)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 256)
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.AutoSize = True
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 11
        Me.Label10.Text = ""
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(111, 252)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 10
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(276, 256)
        Me.Label18.Size = New System.Drawing.Size(260, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 12
        Me.Label18.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 281)
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 14
        Me.Label19.Text = ""
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(218, 166)
        Me.Button12.Size = New System.Drawing.Size(100, 30)
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 2
        Me.Button12.Text = "Depo Listesi"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(111, 277)
        Me.TextBox12.Size = New System.Drawing.Size(155, 21)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 13
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(276, 281)
        Me.Label20.Size = New System.Drawing.Size(260, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 15
        Me.Label20.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 306)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 17
        Me.Label21.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(276, 306)
        Me.Label22.Size = New System.Drawing.Size(102, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 18
        Me.Label22.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(381, 302)
        Me.TextBox3.Size = New System.Drawing.Size(155, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 16
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(324, 166)
        Me.Button13.Size = New System.Drawing.Size(100, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 3
        Me.Button13.Text = "Satır Sil"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 331)
        Me.Label5.Size = New System.Drawing.Size(260, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 19
        Me.Label5.Text = ""
        '
        'GB3
        '
        Me.GB3.Controls.Add(Me.ComboBox13)
        Me.GB3.Controls.Add(Me.Label25)
        Me.GB3.Controls.Add(Me.ComboBox4)
        Me.GB3.Controls.Add(Me.CbM_Sube)
        Me.GB3.Controls.Add(Me.CB_IS_SUBE)
        Me.GB3.Controls.Add(Me.ComboBox5)
        Me.GB3.Controls.Add(Me.ComboBox6)
        Me.GB3.Controls.Add(Me.ComboBox7)
        Me.GB3.Location = New System.Drawing.Point(6, 558)
        Me.GB3.Size = New System.Drawing.Size(552, 130)
        Me.GB3.Name = "GB3"
        Me.GB3.TabIndex = 8
        Me.GB3.Text = ""
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(111, 20)
        Me.ComboBox13.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(276, 24)
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 2
        Me.Label25.Text = ""
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(381, 20)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 1
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(6, 100)
        Me.DGV1.Size = New System.Drawing.Size(968, 430)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 3
        '
        'DG2
        '
        Me.DG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DG2.Location = New System.Drawing.Point(564, 271)
        Me.DG2.Size = New System.Drawing.Size(410, 259)
        Me.DG2.BackColor = System.Drawing.Color.White
        Me.DG2.Name = "DG2"
        Me.DG2.TabIndex = 6
        '
        'CbM_Sube
        '
        Me.CbM_Sube.Location = New System.Drawing.Point(111, 45)
        Me.CbM_Sube.Size = New System.Drawing.Size(155, 21)
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.TabIndex = 3
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(381, 45)
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(155, 21)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.TabIndex = 4
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(111, 70)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 5
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(381, 70)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 6
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(111, 95)
        Me.ComboBox7.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.TabIndex = 7
        '
        'STOK_ISLEM_G
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.SimpleButton6)
        Me.Controls.Add(Me.SimpleButton5)
        Me.Name = "STOK_ISLEM_G"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Giriş Fişi"
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GB3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
End Class
