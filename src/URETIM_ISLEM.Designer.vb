<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class URETIM_ISLEM
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TNsayi10 As eyaz.TNsayi
    Friend WithEvents TNsayi11 As eyaz.TNsayi
    Friend WithEvents CB_Personel As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.DGV1 = New eyaz.XGrid()
        Me.XGrid1 = New eyaz.XGrid()
        Me.C_depo = New System.Windows.Forms.ComboBox()
        Me.G_depo = New System.Windows.Forms.ComboBox()
        Me.L_PLNID = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TNsayi10 = New eyaz.TNsayi()
        Me.TNsayi11 = New eyaz.TNsayi()
        Me.CB_Personel = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(381, 20)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(276, 80)
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 13
        Me.Label13.Text = ""
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(381, 76)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 11
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(651, 76)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 12
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(111, 101)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 14
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(381, 101)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 15
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(546, 105)
        Me.KKON.Size = New System.Drawing.Size(260, 13)
        Me.KKON.AutoSize = True
        Me.KKON.Name = "KKON"
        Me.KKON.TabIndex = 16
        Me.KKON.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(811, 75)
        Me.Button10.Size = New System.Drawing.Size(150, 23)
        Me.Button10.Name = "Button10"
        Me.Button10.TabIndex = 0
        Me.Button10.Text = "F5 Otomatik No,    Bul"
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(6, 130)
        Me.K_ID.Size = New System.Drawing.Size(260, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 19
        Me.K_ID.Text = ""
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(276, 126)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 17
        Me.CheckBox1.Text = ""
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.Location = New System.Drawing.Point(6, 76)
        Me.DGV1.Size = New System.Drawing.Size(964, 440)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 40
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.Location = New System.Drawing.Point(6, 255)
        Me.XGrid1.Size = New System.Drawing.Size(964, 261)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.TabIndex = 42
        '
        'C_depo
        '
        Me.C_depo.Location = New System.Drawing.Point(651, 126)
        Me.C_depo.Size = New System.Drawing.Size(155, 21)
        Me.C_depo.Name = "C_depo"
        Me.C_depo.TabIndex = 18
        '
        'G_depo
        '
        Me.G_depo.Location = New System.Drawing.Point(111, 151)
        Me.G_depo.Size = New System.Drawing.Size(155, 21)
        Me.G_depo.Name = "G_depo"
        Me.G_depo.TabIndex = 20
        '
        'L_PLNID
        '
        Me.L_PLNID.Location = New System.Drawing.Point(276, 155)
        Me.L_PLNID.Size = New System.Drawing.Size(260, 13)
        Me.L_PLNID.AutoSize = True
        Me.L_PLNID.Name = "L_PLNID"
        Me.L_PLNID.TabIndex = 22
        Me.L_PLNID.Text = "Plnid"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(546, 155)
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 23
        Me.Label21.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 180)
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 26
        Me.Label23.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(276, 180)
        Me.Label22.Size = New System.Drawing.Size(102, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 27
        Me.Label22.Text = ""
        '
        'TNsayi10
        '
        Me.TNsayi10.Location = New System.Drawing.Point(651, 151)
        Me.TNsayi10.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi10.BackColor = System.Drawing.Color.White
        Me.TNsayi10.Name = "TNsayi10"
        Me.TNsayi10.TabIndex = 21
        '
        'TNsayi11
        '
        Me.TNsayi11.Location = New System.Drawing.Point(111, 176)
        Me.TNsayi11.Size = New System.Drawing.Size(155, 21)
        Me.TNsayi11.BackColor = System.Drawing.Color.White
        Me.TNsayi11.Name = "TNsayi11"
        Me.TNsayi11.TabIndex = 24
        '
        'CB_Personel
        '
        Me.CB_Personel.Location = New System.Drawing.Point(381, 176)
        Me.CB_Personel.Size = New System.Drawing.Size(155, 21)
        Me.CB_Personel.Name = "CB_Personel"
        Me.CB_Personel.TabIndex = 25
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(546, 180)
        Me.Label24.Size = New System.Drawing.Size(260, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 28
        Me.Label24.Text = ""
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(324, 522)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "..."
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(430, 522)
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.TabIndex = 2
        Me.SimpleButton3.Text = "&Kaydet"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(536, 522)
        Me.Button13.Size = New System.Drawing.Size(100, 30)
        Me.Button13.Name = "Button13"
        Me.Button13.TabIndex = 3
        Me.Button13.Text = "&Sil"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 205)
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 32
        Me.Label1.Text = ""
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(218, 522)
        Me.Button12.Size = New System.Drawing.Size(100, 30)
        Me.Button12.Name = "Button12"
        Me.Button12.TabIndex = 4
        Me.Button12.Text = "Yazdır"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(820, 20)
        Me.Button2.Size = New System.Drawing.Size(100, 48)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "&Bul"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(112, 522)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "&İncele"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(642, 522)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "&Rapor"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(276, 205)
        Me.Label20.Size = New System.Drawing.Size(102, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 33
        Me.Label20.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(546, 205)
        Me.LinkLabel1.Size = New System.Drawing.Size(102, 13)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 34
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(950, 16)
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 39
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(811, 100)
        Me.SimpleButton1.Size = New System.Drawing.Size(150, 23)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "..."
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(111, 47)
        Me.TextBox3.Size = New System.Drawing.Size(130, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 29
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(381, 201)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 30
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(651, 201)
        Me.TextBox6.Size = New System.Drawing.Size(155, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 31
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 230)
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 37
        Me.Label18.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(276, 51)
        Me.Label6.Size = New System.Drawing.Size(260, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 38
        Me.Label6.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(651, 20)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 35
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Size = New System.Drawing.Size(1000, 640)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 1
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(992, 614)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(992, 614)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(241, 46)
        Me.Button1.Size = New System.Drawing.Size(25, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "..."
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(6, 522)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "&Ekle"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(651, 47)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 36
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(870, 522)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "&Çıkış"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.SimpleButton1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.SimpleButton3)
        Me.GroupBox1.Controls.Add(Me.SimpleButton2)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.CB_Personel)
        Me.GroupBox1.Controls.Add(Me.TNsayi11)
        Me.GroupBox1.Controls.Add(Me.TNsayi10)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.L_PLNID)
        Me.GroupBox1.Controls.Add(Me.G_depo)
        Me.GroupBox1.Controls.Add(Me.C_depo)
        Me.GroupBox1.Controls.Add(Me.XGrid1)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.K_ID)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.KKON)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.Text = "İşlem"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(811, 200)
        Me.Button7.Size = New System.Drawing.Size(25, 23)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "..."
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(218, 522)
        Me.Button9.Size = New System.Drawing.Size(100, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "..."
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(111, 20)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGV1)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button12)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.ComboBox3)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(6, 522)
        Me.Button11.Size = New System.Drawing.Size(100, 30)
        Me.Button11.Name = "Button11"
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "&Yeni"
        '
        'URETIM_ISLEM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "URETIM_ISLEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Üretim İşlemleri"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
