<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class rapor_satis
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents PNL_YazarYayin As System.Windows.Forms.Panel
    Friend WithEvents CbM_Belge As eyaz.CbMs
    Friend WithEvents CbMs_Personel As eyaz.CbMs
    Friend WithEvents CbM_Depo As eyaz.CbMs
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents YAYINCI As HL_LISTE
    Friend WithEvents YAZAR As HL_LISTE
    Friend WithEvents CARI As HL_LISTE
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents STOK As HL_LISTE
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Stextbox1 As eyaz.TBSaat
    Friend WithEvents Stextbox2 As eyaz.TBSaat
    Friend WithEvents ComboBox10_1 As ComboBox
    Friend WithEvents ComboBox9_1 As ComboBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents SGruplar1 As SGruplar

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_satis))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CbM_Depo = New eyaz.CbMs()
        Me.CbMs_Personel = New eyaz.CbMs()
        Me.CbM_Belge = New eyaz.CbMs()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CbMs1 = New eyaz.CbMs()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.SGruplar1 = New SGruplar()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Stextbox2 = New eyaz.TBSaat()
        Me.Stextbox1 = New eyaz.TBSaat()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox10_1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9_1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.PNL_YazarYayin = New System.Windows.Forms.Panel()
        Me.YAYINCI = New HL_LISTE()
        Me.YAZAR = New HL_LISTE()
        Me.STOK = New HL_LISTE()
        Me.CARI = New HL_LISTE()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PNL_YazarYayin.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ComboBox2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.Name = "ComboBox2"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.CbMs2)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.CbM_Depo)
        Me.GroupBox2.Controls.Add(Me.CbMs_Personel)
        Me.GroupBox2.Controls.Add(Me.CbM_Belge)
        Me.GroupBox2.Controls.Add(Me.TbTarih4)
        Me.GroupBox2.Controls.Add(Me.TbTarih3)
        Me.GroupBox2.Controls.Add(Me.TbTarih2)
        Me.GroupBox2.Controls.Add(Me.TbTarih1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.CbMs1)
        Me.GroupBox2.Controls.Add(Me.CB_IS_SUBE)
        Me.GroupBox2.Controls.Add(Me.CbM_Sube)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.ComboBox10)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.SGruplar1)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.Stextbox2)
        Me.GroupBox2.Controls.Add(Me.Stextbox1)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.ComboBox8)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        resources.ApplyResources(Me.CbMs2, "CbMs2")
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Name = "CbMs2"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Name = "Label20"
        '
        'CbM_Depo
        '
        Me.CbM_Depo.AllowDrop = True
        resources.ApplyResources(Me.CbM_Depo, "CbM_Depo")
        Me.CbM_Depo.BackColor = System.Drawing.Color.White
        Me.CbM_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo.Name = "CbM_Depo"
        '
        'CbMs_Personel
        '
        Me.CbMs_Personel.AllowDrop = True
        resources.ApplyResources(Me.CbMs_Personel, "CbMs_Personel")
        Me.CbMs_Personel.BackColor = System.Drawing.Color.White
        Me.CbMs_Personel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs_Personel.Name = "CbMs_Personel"
        '
        'CbM_Belge
        '
        Me.CbM_Belge.AllowDrop = True
        resources.ApplyResources(Me.CbM_Belge, "CbM_Belge")
        Me.CbM_Belge.BackColor = System.Drawing.Color.White
        Me.CbM_Belge.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Belge.Name = "CbM_Belge"
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.TbTarih4, "TbTarih4")
        Me.TbTarih4.Name = "TbTarih4"
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.TbTarih3, "TbTarih3")
        Me.TbTarih3.Name = "TbTarih3"
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.TbTarih2, "TbTarih2")
        Me.TbTarih2.Name = "TbTarih2"
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.TbTarih1, "TbTarih1")
        Me.TbTarih1.Name = "TbTarih1"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        resources.ApplyResources(Me.CbMs1, "CbMs1")
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Name = "CbMs1"
        '
        'CB_IS_SUBE
        '
        resources.ApplyResources(Me.CB_IS_SUBE, "CB_IS_SUBE")
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        resources.ApplyResources(Me.CbM_Sube, "CbM_Sube")
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Name = "CbM_Sube"
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.ForeColor = System.Drawing.Color.DimGray
        Me.Label98.Name = "Label98"
        '
        'ComboBox10
        '
        resources.ApplyResources(Me.ComboBox10, "ComboBox10")
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Items.AddRange(New Object() {resources.GetString("ComboBox10.Items"), resources.GetString("ComboBox10.Items1")})
        Me.ComboBox10.Name = "ComboBox10"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Name = "Label16"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Name = "Label5"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Name = "Label15"
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Appearance.ForeColor = CType(resources.GetObject("Button6.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        '
        'TextBox9
        '
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Appearance.ForeColor = CType(resources.GetObject("Button3.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        '
        'TextBox8
        '
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        '
        'SGruplar1
        '
        resources.ApplyResources(Me.SGruplar1, "SGruplar1")
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Name = "SGruplar1"
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Name = "CheckBox2"
        '
        'Stextbox2
        '
        Me.Stextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        resources.ApplyResources(Me.Stextbox2, "Stextbox2")
        Me.Stextbox2.BackColor = System.Drawing.Color.White
        Me.Stextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Stextbox2.Name = "Stextbox2"
        '
        'Stextbox1
        '
        Me.Stextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Stextbox1.BackColor = System.Drawing.Color.White
        Me.Stextbox1.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.Stextbox1, "Stextbox1")
        Me.Stextbox1.Name = "Stextbox1"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Name = "Label13"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Name = "Label9"
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Name = "CheckBox1"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Name = "TextBox1"
        '
        'ComboBox8
        '
        resources.ApplyResources(Me.ComboBox8, "ComboBox8")
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Name = "ComboBox8"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Name = "Label8"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Name = "Label3"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Name = "Label2"
        '
        'ComboBox10_1
        '
        resources.ApplyResources(Me.ComboBox10_1, "ComboBox10_1")
        Me.ComboBox10_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10_1.Name = "ComboBox10_1"
        '
        'ComboBox9_1
        '
        resources.ApplyResources(Me.ComboBox9_1, "ComboBox9_1")
        Me.ComboBox9_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9_1.Name = "ComboBox9_1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.ComboBox4)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.SeaGreen
        Me.Label11.Name = "Label11"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.DropDownWidth = 300
        resources.ApplyResources(Me.ComboBox4, "ComboBox4")
        Me.ComboBox4.Name = "ComboBox4"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Appearance.Font = CType(resources.GetObject("Button1.Appearance.Font"), System.Drawing.Font)
        Me.Button1.Appearance.ForeColor = CType(resources.GetObject("Button1.Appearance.ForeColor"), System.Drawing.Color)
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.ImageOptions.Image = CType(resources.GetObject("Button1.ImageOptions.Image"), System.Drawing.Image)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        '
        'B_CIK
        '
        resources.ApplyResources(Me.B_CIK, "B_CIK")
        Me.B_CIK.Appearance.Font = CType(resources.GetObject("B_CIK.Appearance.Font"), System.Drawing.Font)
        Me.B_CIK.Appearance.ForeColor = CType(resources.GetObject("B_CIK.Appearance.ForeColor"), System.Drawing.Color)
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.ImageOptions.Image = CType(resources.GetObject("B_CIK.ImageOptions.Image"), System.Drawing.Image)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, "CheckBox3")
        Me.CheckBox3.Name = "CheckBox3"
        '
        'PNL_YazarYayin
        '
        resources.ApplyResources(Me.PNL_YazarYayin, "PNL_YazarYayin")
        Me.PNL_YazarYayin.Controls.Add(Me.YAYINCI)
        Me.PNL_YazarYayin.Controls.Add(Me.YAZAR)
        Me.PNL_YazarYayin.Name = "PNL_YazarYayin"
        '
        'YAYINCI
        '
        resources.ApplyResources(Me.YAYINCI, "YAYINCI")
        Me.YAYINCI.BackColor = System.Drawing.Color.White
        Me.YAYINCI.ForeColor = System.Drawing.Color.DimGray
        Me.YAYINCI.Name = "YAYINCI"
        '
        'YAZAR
        '
        resources.ApplyResources(Me.YAZAR, "YAZAR")
        Me.YAZAR.BackColor = System.Drawing.Color.White
        Me.YAZAR.ForeColor = System.Drawing.Color.DimGray
        Me.YAZAR.Name = "YAZAR"
        '
        'STOK
        '
        resources.ApplyResources(Me.STOK, "STOK")
        Me.STOK.BackColor = System.Drawing.Color.White
        Me.STOK.ForeColor = System.Drawing.Color.DimGray
        Me.STOK.Name = "STOK"
        '
        'CARI
        '
        resources.ApplyResources(Me.CARI, "CARI")
        Me.CARI.BackColor = System.Drawing.Color.White
        Me.CARI.ForeColor = System.Drawing.Color.DimGray
        Me.CARI.Name = "CARI"
        '
        'rapor_satis
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PNL_YazarYayin)
        Me.Controls.Add(Me.STOK)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CARI)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox10_1)
        Me.Controls.Add(Me.ComboBox9_1)
        Me.Name = "rapor_satis"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.PNL_YazarYayin.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
