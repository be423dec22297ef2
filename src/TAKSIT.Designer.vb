<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TAKSIT
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents L_Tak_Top As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_Odeme_Top As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents L_Vade_Farki As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents L_Ode_Top As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents LBL_SUBEID As System.Windows.Forms.Label
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents TN_Pesin As eyaz.TNsayi
    Friend WithEvents TN_TakTut As eyaz.TNsayi
    Friend WithEvents TN_TakSay As eyaz.TNsayi
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents L_ORT_VGUN As System.Windows.Forms.Label
    Friend WithEvents L_ORT_VTAR As System.Windows.Forms.Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents L_BanKas As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BT_Bul As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_Kal_Top As System.Windows.Forms.Label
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
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.L_Tak_Top = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_Odeme_Top = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.L_Vade_Farki = New System.Windows.Forms.TextBox()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.L_Ode_Top = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.LBL_SUBEID = New System.Windows.Forms.Label()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TN_Pesin = New eyaz.TNsayi()
        Me.TN_TakTut = New eyaz.TNsayi()
        Me.TN_TakSay = New eyaz.TNsayi()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.L_ORT_VGUN = New System.Windows.Forms.Label()
        Me.L_ORT_VTAR = New System.Windows.Forms.Label()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.L_BanKas = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.BT_Bul = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.L_Kal_Top = New System.Windows.Forms.Label()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.L_BORC_TOPLAMI = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "&Taksitlendir"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(112, 6)
        Me.Button2.Size = New System.Drawing.Size(100, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Temizle"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 46)
        Me.Label11.Size = New System.Drawing.Size(260, 13)
        Me.Label11.AutoSize = True
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 6
        Me.Label11.Text = ""
        '
        'L_Tak_Top
        '
        Me.L_Tak_Top.Location = New System.Drawing.Point(276, 46)
        Me.L_Tak_Top.Size = New System.Drawing.Size(260, 13)
        Me.L_Tak_Top.AutoSize = True
        Me.L_Tak_Top.Name = "L_Tak_Top"
        Me.L_Tak_Top.TabIndex = 7
        Me.L_Tak_Top.Text = "Taksit Toplam"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(546, 46)
        Me.Label13.Size = New System.Drawing.Size(260, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 8
        Me.Label13.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(218, 6)
        Me.Button3.Size = New System.Drawing.Size(100, 30)
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "..."
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(324, 6)
        Me.Button4.Size = New System.Drawing.Size(100, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "..."
        '
        'L_Odeme_Top
        '
        Me.L_Odeme_Top.Location = New System.Drawing.Point(6, 71)
        Me.L_Odeme_Top.Size = New System.Drawing.Size(260, 13)
        Me.L_Odeme_Top.AutoSize = True
        Me.L_Odeme_Top.Name = "L_Odeme_Top"
        Me.L_Odeme_Top.TabIndex = 9
        Me.L_Odeme_Top.Text = "Ödeme Toplam"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(276, 71)
        Me.Label15.Size = New System.Drawing.Size(260, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 10
        Me.Label15.Text = ""
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(430, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "..."
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(546, 71)
        Me.Label16.Size = New System.Drawing.Size(260, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 11
        Me.Label16.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(6, 96)
        Me.Label17.Size = New System.Drawing.Size(102, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 14
        Me.Label17.Text = ""
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(111, 92)
        Me.TextBox6.Size = New System.Drawing.Size(155, 21)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(276, 96)
        Me.Label18.Size = New System.Drawing.Size(102, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 15
        Me.Label18.Text = ""
        '
        'L_Vade_Farki
        '
        Me.L_Vade_Farki.Location = New System.Drawing.Point(381, 92)
        Me.L_Vade_Farki.Size = New System.Drawing.Size(155, 21)
        Me.L_Vade_Farki.Name = "L_Vade_Farki"
        Me.L_Vade_Farki.TabIndex = 13
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(536, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Ttextbox1)
        Me.GroupBox1.Controls.Add(Me.Tsayi1)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.L_Ode_Top)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 121)
        Me.GroupBox1.Size = New System.Drawing.Size(552, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 60)
        Me.Label20.Size = New System.Drawing.Size(260, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 3
        Me.Label20.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(276, 60)
        Me.Label21.Size = New System.Drawing.Size(260, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 4
        Me.Label21.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(6, 85)
        Me.Label22.Size = New System.Drawing.Size(102, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 7
        Me.Label22.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(276, 85)
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 8
        Me.Label23.Text = ""
        '
        'Ttextbox1
        '
        Me.Ttextbox1.Location = New System.Drawing.Point(111, 81)
        Me.Ttextbox1.Size = New System.Drawing.Size(155, 21)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.TabIndex = 5
        '
        'Tsayi1
        '
        Me.Tsayi1.Location = New System.Drawing.Point(381, 81)
        Me.Tsayi1.Size = New System.Drawing.Size(155, 21)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.TabIndex = 6
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(6, 20)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "..."
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(112, 20)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "..."
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(6, 110)
        Me.Label24.Size = New System.Drawing.Size(260, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 9
        Me.Label24.Text = ""
        '
        'L_Ode_Top
        '
        Me.L_Ode_Top.Location = New System.Drawing.Point(276, 110)
        Me.L_Ode_Top.Size = New System.Drawing.Size(260, 13)
        Me.L_Ode_Top.AutoSize = True
        Me.L_Ode_Top.Name = "L_Ode_Top"
        Me.L_Ode_Top.TabIndex = 10
        Me.L_Ode_Top.Text = "Ödeme Toplam"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 135)
        Me.Label26.Size = New System.Drawing.Size(260, 13)
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 11
        Me.Label26.Text = ""
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(218, 20)
        Me.Button9.Size = New System.Drawing.Size(100, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "..."
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(6, 293)
        Me.Panel1.Size = New System.Drawing.Size(10, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 18
        Me.Panel1.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(6, 293)
        Me.Panel2.Size = New System.Drawing.Size(10, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 19
        Me.Panel2.Text = ""
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TbTarih1)
        Me.Panel3.Controls.Add(Me.LBL_SUBEID)
        Me.Panel3.Controls.Add(Me.TN_Pesin)
        Me.Panel3.Controls.Add(Me.TN_TakTut)
        Me.Panel3.Controls.Add(Me.TN_TakSay)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.L_ORT_VGUN)
        Me.Panel3.Controls.Add(Me.L_ORT_VTAR)
        Me.Panel3.Controls.Add(Me.TbTarih2)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.ComboBox2)
        Me.Panel3.Controls.Add(Me.L_BanKas)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.BT_Bul)
        Me.Panel3.Controls.Add(Me.SimpleButton1)
        Me.Panel3.Controls.Add(Me.L_Kal_Top)
        Me.Panel3.Controls.Add(Me.FTUR)
        Me.Panel3.Controls.Add(Me.K_ID)
        Me.Panel3.Controls.Add(Me.L_BORC_TOPLAMI)
        Me.Panel3.Controls.Add(Me.RadioButton2)
        Me.Panel3.Controls.Add(Me.ComboBox1)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.RadioButton1)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Location = New System.Drawing.Point(6, 293)
        Me.Panel3.Size = New System.Drawing.Size(552, 352)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 20
        Me.Panel3.Text = ""
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(111, 42)
        Me.TbTarih1.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.TabIndex = 2
        '
        'LBL_SUBEID
        '
        Me.LBL_SUBEID.Location = New System.Drawing.Point(276, 46)
        Me.LBL_SUBEID.Size = New System.Drawing.Size(102, 13)
        Me.LBL_SUBEID.AutoSize = True
        Me.LBL_SUBEID.Name = "LBL_SUBEID"
        Me.LBL_SUBEID.TabIndex = 4
        Me.LBL_SUBEID.Text = ""
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.Location = New System.Drawing.Point(564, 121)
        Me.XGrid1.Size = New System.Drawing.Size(330, 473)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.TabIndex = 17
        '
        'TN_Pesin
        '
        Me.TN_Pesin.Location = New System.Drawing.Point(381, 42)
        Me.TN_Pesin.Size = New System.Drawing.Size(155, 21)
        Me.TN_Pesin.BackColor = System.Drawing.Color.White
        Me.TN_Pesin.Name = "TN_Pesin"
        Me.TN_Pesin.TabIndex = 3
        '
        'TN_TakTut
        '
        Me.TN_TakTut.Location = New System.Drawing.Point(111, 67)
        Me.TN_TakTut.Size = New System.Drawing.Size(155, 21)
        Me.TN_TakTut.BackColor = System.Drawing.Color.White
        Me.TN_TakTut.Name = "TN_TakTut"
        Me.TN_TakTut.TabIndex = 5
        '
        'TN_TakSay
        '
        Me.TN_TakSay.Location = New System.Drawing.Point(381, 67)
        Me.TN_TakSay.Size = New System.Drawing.Size(155, 21)
        Me.TN_TakSay.BackColor = System.Drawing.Color.White
        Me.TN_TakSay.Name = "TN_TakSay"
        Me.TN_TakSay.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 96)
        Me.Label14.Size = New System.Drawing.Size(260, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 7
        Me.Label14.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(276, 96)
        Me.Label12.Size = New System.Drawing.Size(260, 13)
        Me.Label12.AutoSize = True
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 8
        Me.Label12.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 121)
        Me.Label9.Size = New System.Drawing.Size(260, 13)
        Me.Label9.AutoSize = True
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 9
        Me.Label9.Text = ""
        '
        'L_ORT_VGUN
        '
        Me.L_ORT_VGUN.Location = New System.Drawing.Point(276, 121)
        Me.L_ORT_VGUN.Size = New System.Drawing.Size(260, 13)
        Me.L_ORT_VGUN.AutoSize = True
        Me.L_ORT_VGUN.Name = "L_ORT_VGUN"
        Me.L_ORT_VGUN.TabIndex = 10
        Me.L_ORT_VGUN.Text = "Ort. Vade Günü"
        '
        'L_ORT_VTAR
        '
        Me.L_ORT_VTAR.Location = New System.Drawing.Point(6, 146)
        Me.L_ORT_VTAR.Size = New System.Drawing.Size(102, 13)
        Me.L_ORT_VTAR.AutoSize = True
        Me.L_ORT_VTAR.Name = "L_ORT_VTAR"
        Me.L_ORT_VTAR.TabIndex = 12
        Me.L_ORT_VTAR.Text = "Ort. Vade Tarihi"
        '
        'TbTarih2
        '
        Me.TbTarih2.Location = New System.Drawing.Point(111, 142)
        Me.TbTarih2.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(276, 146)
        Me.Label19.Size = New System.Drawing.Size(260, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 13
        Me.Label19.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(6, 171)
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 15
        Me.Label25.Text = ""
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(111, 167)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 14
        '
        'L_BanKas
        '
        Me.L_BanKas.Location = New System.Drawing.Point(276, 171)
        Me.L_BanKas.Size = New System.Drawing.Size(260, 13)
        Me.L_BanKas.AutoSize = True
        Me.L_BanKas.Name = "L_BanKas"
        Me.L_BanKas.TabIndex = 16
        Me.L_BanKas.Text = "Banka/Kasa"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 196)
        Me.Label27.Size = New System.Drawing.Size(260, 13)
        Me.Label27.AutoSize = True
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 17
        Me.Label27.Text = ""
        '
        'BT_Bul
        '
        Me.BT_Bul.Location = New System.Drawing.Point(6, 6)
        Me.BT_Bul.Size = New System.Drawing.Size(100, 30)
        Me.BT_Bul.Name = "BT_Bul"
        Me.BT_Bul.TabIndex = 0
        Me.BT_Bul.Text = "Bt Bul"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 1
        Me.SimpleButton1.Text = "..."
        '
        'L_Kal_Top
        '
        Me.L_Kal_Top.Location = New System.Drawing.Point(276, 196)
        Me.L_Kal_Top.Size = New System.Drawing.Size(260, 13)
        Me.L_Kal_Top.AutoSize = True
        Me.L_Kal_Top.Name = "L_Kal_Top"
        Me.L_Kal_Top.TabIndex = 18
        Me.L_Kal_Top.Text = "Kal Toplam"
        '
        'FTUR
        '
        Me.FTUR.Location = New System.Drawing.Point(6, 221)
        Me.FTUR.Size = New System.Drawing.Size(260, 13)
        Me.FTUR.AutoSize = True
        Me.FTUR.Name = "FTUR"
        Me.FTUR.TabIndex = 19
        Me.FTUR.Text = ""
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(276, 221)
        Me.K_ID.Size = New System.Drawing.Size(260, 13)
        Me.K_ID.AutoSize = True
        Me.K_ID.Name = "K_ID"
        Me.K_ID.TabIndex = 20
        Me.K_ID.Text = ""
        '
        'L_BORC_TOPLAMI
        '
        Me.L_BORC_TOPLAMI.Location = New System.Drawing.Point(6, 246)
        Me.L_BORC_TOPLAMI.Size = New System.Drawing.Size(260, 13)
        Me.L_BORC_TOPLAMI.AutoSize = True
        Me.L_BORC_TOPLAMI.Name = "L_BORC_TOPLAMI"
        Me.L_BORC_TOPLAMI.TabIndex = 22
        Me.L_BORC_TOPLAMI.Text = "Borç Toplamı"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(276, 242)
        Me.RadioButton2.Size = New System.Drawing.Size(260, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 21
        Me.RadioButton2.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 267)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 23
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(381, 267)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 24
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(6, 292)
        Me.RadioButton1.Size = New System.Drawing.Size(260, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 25
        Me.RadioButton1.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(276, 296)
        Me.Label3.Size = New System.Drawing.Size(260, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 26
        Me.Label3.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 321)
        Me.Label5.Size = New System.Drawing.Size(260, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 27
        Me.Label5.Text = ""
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(642, 6)
        Me.B_KAYIT.Size = New System.Drawing.Size(100, 30)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.TabIndex = 6
        Me.B_KAYIT.Text = "Kaydet"
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(748, 6)
        Me.B_CIK.Size = New System.Drawing.Size(100, 30)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.TabIndex = 7
        Me.B_CIK.Text = "Çıkış"
        '
        'TAKSIT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.B_KAYIT)
        Me.Controls.Add(Me.XGrid1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.L_Vade_Farki)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.L_Odeme_Top)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.L_Tak_Top)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "TAKSIT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Taksitlendirme"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
End Class
