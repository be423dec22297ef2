<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapor_sip
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SGruplar1 As GALBEREX.SGruplar
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents PNL_YazarYayin As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents CbM_Personel As eyaz.CbMs
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents CBM_Depo As eyaz.CbMs
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents Label22 As Label
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents Label21 As Label
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents Label20 As Label
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label23 As Label
    Friend WithEvents TbTarih5 As eyaz.TbTarih
    Friend WithEvents Label24 As Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CB_Uretim As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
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
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.PNL_YazarYayin = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CbM_Personel = New eyaz.CbMs()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DGV1 = New eyaz.XGrid()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.CBM_Depo = New eyaz.CbMs()
        Me.SGruplar1 = New GALBEREX.SGruplar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CbMs1 = New eyaz.CbMs()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_Uretim = New System.Windows.Forms.ComboBox()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.PNL_YazarYayin.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(6, 6)
        Me.Button5.Size = New System.Drawing.Size(100, 30)
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "..."
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(112, 6)
        Me.Button6.Size = New System.Drawing.Size(100, 30)
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "..."
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(111, 42)
        Me.TextBox20.Size = New System.Drawing.Size(155, 21)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.TabIndex = 5
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(381, 42)
        Me.TextBox21.Size = New System.Drawing.Size(155, 21)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.TabIndex = 6
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(546, 46)
        Me.Label17.Size = New System.Drawing.Size(260, 13)
        Me.Label17.AutoSize = True
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 7
        Me.Label17.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(6, 71)
        Me.Label18.Size = New System.Drawing.Size(260, 13)
        Me.Label18.AutoSize = True
        Me.Label18.Name = "Label18"
        Me.Label18.TabIndex = 10
        Me.Label18.Text = ""
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(276, 67)
        Me.CheckBox2.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = ""
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(546, 67)
        Me.CheckBox5.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 9
        Me.CheckBox5.Text = ""
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 96)
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.AutoSize = True
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 14
        Me.Label13.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(276, 96)
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.AutoSize = True
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 15
        Me.Label14.Text = ""
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(218, 6)
        Me.Button7.Size = New System.Drawing.Size(100, 30)
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(111, 92)
        Me.TextBox9.Size = New System.Drawing.Size(155, 21)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.TabIndex = 11
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(324, 6)
        Me.Button8.Size = New System.Drawing.Size(100, 30)
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 3
        Me.Button8.Text = "..."
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(381, 92)
        Me.TextBox10.Size = New System.Drawing.Size(155, 21)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.TabIndex = 12
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(651, 92)
        Me.ComboBox10.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.TabIndex = 13
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(6, 117)
        Me.CheckBox3.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 16
        Me.CheckBox3.Text = ""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(381, 117)
        Me.TextBox11.Size = New System.Drawing.Size(155, 21)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(546, 121)
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.AutoSize = True
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 19
        Me.Label15.Text = ""
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(651, 117)
        Me.ComboBox7.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.TabIndex = 18
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(111, 142)
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(155, 21)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.TabIndex = 20
        '
        'CbM_Sube
        '
        Me.CbM_Sube.Location = New System.Drawing.Point(381, 142)
        Me.CbM_Sube.Size = New System.Drawing.Size(155, 21)
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.TabIndex = 21
        '
        'Label98
        '
        Me.Label98.Location = New System.Drawing.Point(546, 146)
        Me.Label98.Size = New System.Drawing.Size(260, 13)
        Me.Label98.AutoSize = True
        Me.Label98.Name = "Label98"
        Me.Label98.TabIndex = 22
        Me.Label98.Text = ""
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(430, 6)
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "..."
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 171)
        Me.Label16.Size = New System.Drawing.Size(102, 13)
        Me.Label16.AutoSize = True
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 24
        Me.Label16.Text = ""
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(111, 167)
        Me.TextBox12.Size = New System.Drawing.Size(155, 21)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.TabIndex = 23
        '
        'PNL_YazarYayin
        '
        Me.PNL_YazarYayin.Controls.Add(Me.Label19)
        Me.PNL_YazarYayin.Controls.Add(Me.CbM_Personel)
        Me.PNL_YazarYayin.Location = New System.Drawing.Point(6, 196)
        Me.PNL_YazarYayin.Size = New System.Drawing.Size(282, 41)
        Me.PNL_YazarYayin.Name = "PNL_YazarYayin"
        Me.PNL_YazarYayin.TabIndex = 25
        Me.PNL_YazarYayin.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 10)
        Me.Label19.Size = New System.Drawing.Size(102, 13)
        Me.Label19.AutoSize = True
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 1
        Me.Label19.Text = ""
        '
        'CbM_Personel
        '
        Me.CbM_Personel.Location = New System.Drawing.Point(111, 6)
        Me.CbM_Personel.Size = New System.Drawing.Size(155, 21)
        Me.CbM_Personel.BackColor = System.Drawing.Color.White
        Me.CbM_Personel.Name = "CbM_Personel"
        Me.CbM_Personel.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Location = New System.Drawing.Point(564, 196)
        Me.TabControl1.Size = New System.Drawing.Size(430, 438)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.TabIndex = 26
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.TbTarih2)
        Me.TabPage1.Controls.Add(Me.TbTarih1)
        Me.TabPage1.Controls.Add(Me.CBM_Depo)
        Me.SGruplar1.Location = New System.Drawing.Point(6, 110)
        Me.SGruplar1.Name = "SGruplar1"
        Me.TabPage1.Controls.Add(Me.SGruplar1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Size = New System.Drawing.Size(422, 412)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Kriterler"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DGV1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Size = New System.Drawing.Size(422, 412)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Liste"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Size = New System.Drawing.Size(422, 412)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 0
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(6, 6)
        Me.CheckBox4.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 0
        Me.CheckBox4.Text = ""
        '
        'TbTarih2
        '
        Me.TbTarih2.Location = New System.Drawing.Point(111, 31)
        Me.TbTarih2.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.TabIndex = 1
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(111, 56)
        Me.TbTarih1.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.TabIndex = 2
        '
        'CBM_Depo
        '
        Me.CBM_Depo.Location = New System.Drawing.Point(111, 81)
        Me.CBM_Depo.Size = New System.Drawing.Size(155, 21)
        Me.CBM_Depo.BackColor = System.Drawing.Color.White
        Me.CBM_Depo.Name = "CBM_Depo"
        Me.CBM_Depo.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CbMs1)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TbTarih4)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.TbTarih3)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CbMs2)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.TbTarih5)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.ComboBox8)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.ComboBox5)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.SimpleButton4)
        Me.Panel1.Controls.Add(Me.CB_Uretim)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.ComboBox4)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.ComboBox6)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Location = New System.Drawing.Point(6, 243)
        Me.Panel1.Size = New System.Drawing.Size(552, 352)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 27
        Me.Panel1.Text = ""
        '
        'CbMs1
        '
        Me.CbMs1.Location = New System.Drawing.Point(111, 42)
        Me.CbMs1.Size = New System.Drawing.Size(155, 21)
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(276, 46)
        Me.Label22.Size = New System.Drawing.Size(102, 13)
        Me.Label22.AutoSize = True
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 7
        Me.Label22.Text = ""
        '
        'TbTarih4
        '
        Me.TbTarih4.Location = New System.Drawing.Point(381, 42)
        Me.TbTarih4.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(6, 71)
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.AutoSize = True
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 9
        Me.Label21.Text = ""
        '
        'TbTarih3
        '
        Me.TbTarih3.Location = New System.Drawing.Point(111, 67)
        Me.TbTarih3.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(276, 71)
        Me.Label20.Size = New System.Drawing.Size(260, 13)
        Me.Label20.AutoSize = True
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 10
        Me.Label20.Text = ""
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(6, 92)
        Me.CheckBox6.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 11
        Me.CheckBox6.Text = ""
        '
        'CbMs2
        '
        Me.CbMs2.Location = New System.Drawing.Point(381, 92)
        Me.CbMs2.Size = New System.Drawing.Size(155, 21)
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.TabIndex = 12
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(6, 121)
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.AutoSize = True
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 15
        Me.Label23.Text = ""
        '
        'TbTarih5
        '
        Me.TbTarih5.Location = New System.Drawing.Point(111, 117)
        Me.TbTarih5.Size = New System.Drawing.Size(155, 21)
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.TabIndex = 13
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(276, 121)
        Me.Label24.Size = New System.Drawing.Size(102, 13)
        Me.Label24.AutoSize = True
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 16
        Me.Label24.Text = ""
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(6, 6)
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.TabIndex = 0
        Me.SimpleButton3.Text = "..."
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(381, 117)
        Me.ComboBox8.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.TabIndex = 14
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(6, 146)
        Me.Label28.Size = New System.Drawing.Size(260, 13)
        Me.Label28.AutoSize = True
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 18
        Me.Label28.Text = ""
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(112, 6)
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "..."
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(276, 146)
        Me.Label26.Size = New System.Drawing.Size(102, 13)
        Me.Label26.AutoSize = True
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 19
        Me.Label26.Text = ""
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(381, 142)
        Me.TextBox5.Size = New System.Drawing.Size(155, 21)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.TabIndex = 17
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 171)
        Me.Label27.Size = New System.Drawing.Size(102, 13)
        Me.Label27.AutoSize = True
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 22
        Me.Label27.Text = ""
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(111, 167)
        Me.ComboBox5.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 20
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(276, 171)
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.AutoSize = True
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 23
        Me.Label25.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(6, 196)
        Me.Label29.Size = New System.Drawing.Size(102, 13)
        Me.Label29.AutoSize = True
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 26
        Me.Label29.Text = ""
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Location = New System.Drawing.Point(218, 6)
        Me.SimpleButton4.Size = New System.Drawing.Size(100, 30)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.TabIndex = 2
        Me.SimpleButton4.Text = "..."
        '
        'CB_Uretim
        '
        Me.CB_Uretim.Location = New System.Drawing.Point(381, 167)
        Me.CB_Uretim.Size = New System.Drawing.Size(155, 21)
        Me.CB_Uretim.Name = "CB_Uretim"
        Me.CB_Uretim.TabIndex = 21
        '
        'ContextMenu2
        '
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(324, 6)
        Me.B_CIK.Size = New System.Drawing.Size(100, 30)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.TabIndex = 3
        Me.B_CIK.Text = "Çıkan"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(430, 6)
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Alinan Detay"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(111, 192)
        Me.ComboBox2.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 24
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(381, 192)
        Me.ComboBox4.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 25
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(111, 217)
        Me.TextBox2.Size = New System.Drawing.Size(155, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 27
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(276, 217)
        Me.CheckBox1.Size = New System.Drawing.Size(260, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 28
        Me.CheckBox1.Text = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(111, 242)
        Me.ComboBox1.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 29
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(381, 242)
        Me.ComboBox3.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 30
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(111, 267)
        Me.ComboBox6.Size = New System.Drawing.Size(155, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 31
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(381, 267)
        Me.TextBox1.Size = New System.Drawing.Size(155, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 32
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(111, 292)
        Me.TextBox3.Size = New System.Drawing.Size(155, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 33
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(381, 292)
        Me.TextBox4.Size = New System.Drawing.Size(155, 21)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.TabIndex = 34
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(111, 317)
        Me.TextBox7.Size = New System.Drawing.Size(155, 21)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.TabIndex = 35
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(381, 317)
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.TabIndex = 36
        '
        'rapor_sip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PNL_YazarYayin)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.CbM_Sube)
        Me.Controls.Add(Me.CB_IS_SUBE)
        Me.Controls.Add(Me.ComboBox7)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.TextBox21)
        Me.Controls.Add(Me.TextBox20)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Name = "rapor_sip"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sipariş Raporları"
        Me.PNL_YazarYayin.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
End Class
