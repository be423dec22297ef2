<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rapor_stokcari
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_stokcari))
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.PNL_YazarYayin = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CbMs2 = New eyaz.CbMs()
        Me.XGrid1 = New eyaz.XGrid()
        Me.CbM_Depo = New eyaz.CbMs()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.HL_Yazar = New HL_LISTE()
        Me.HL_Yayinevi = New HL_LISTE()
        Me.SGruplar1 = New SGruplar()
        Me.HL_Stok1 = New HL_LISTE()
        Me.PNL_YazarYayin.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(1038, 559)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(84, 46)
        Me.B_CIK.TabIndex = 13
        Me.B_CIK.Text = "Ka&pat"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(118, 560)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 47)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "&Yazdır"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 20)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Tarih Aralığı"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1034, 4)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 76)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "&Bul"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 23)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "İşlem Deposu"
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(4, 560)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(108, 47)
        Me.Button3.TabIndex = 165
        Me.Button3.Text = "&SMS Oluştur"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 16)
        Me.Label11.TabIndex = 167
        Me.Label11.Text = "Cari Hesap Türü"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(102, 32)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(315, 21)
        Me.ComboBox2.TabIndex = 168
        '
        'ComboBox3
        '
        Me.ComboBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(531, 30)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(497, 21)
        Me.ComboBox3.TabIndex = 170
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(423, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 17)
        Me.Label2.TabIndex = 169
        Me.Label2.Text = "Cari Hesap Grubu"
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(332, 4)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(84, 21)
        Me.CB_IS_SUBE.TabIndex = 201
        Me.CB_IS_SUBE.Visible = False
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(422, 60)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(86, 20)
        Me.Label98.TabIndex = 199
        Me.Label98.Text = "İşlem Şubesi"
        '
        'PNL_YazarYayin
        '
        Me.PNL_YazarYayin.Controls.Add(Me.HL_Yazar)
        Me.PNL_YazarYayin.Controls.Add(Me.HL_Yayinevi)
        Me.PNL_YazarYayin.Location = New System.Drawing.Point(426, 130)
        Me.PNL_YazarYayin.Name = "PNL_YazarYayin"
        Me.PNL_YazarYayin.Size = New System.Drawing.Size(616, 60)
        Me.PNL_YazarYayin.TabIndex = 203
        Me.PNL_YazarYayin.Visible = False
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(738, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.TabIndex = 243
        Me.Label13.Text = "Stok Grubu 6"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(423, 86)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 20)
        Me.Label14.TabIndex = 242
        Me.Label14.Text = "Stok Grubu 5"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(996, 83)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 23)
        Me.Button6.TabIndex = 241
        Me.Button6.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox9.Location = New System.Drawing.Point(827, 83)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(164, 21)
        Me.TextBox9.TabIndex = 240
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(691, 83)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 23)
        Me.Button4.TabIndex = 239
        Me.Button4.Text = "..."
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox8.Location = New System.Drawing.Point(531, 83)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(155, 21)
        Me.TextBox8.TabIndex = 238
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(239, 582)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(298, 25)
        Me.Label12.TabIndex = 244
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(507, 582)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(30, 25)
        Me.SimpleButton1.TabIndex = 245
        Me.SimpleButton1.Text = "..."
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Location = New System.Drawing.Point(239, 564)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(124, 15)
        Me.Label15.TabIndex = 246
        Me.Label15.Text = "Cari Hesaap Seçimi"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Image = My.Resources.Resources.devam
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(670, 560)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(108, 46)
        Me.SimpleButton2.TabIndex = 247
        Me.SimpleButton2.Text = "Sipariş Oluştur"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(538, 560)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(106, 15)
        Me.Label16.TabIndex = 248
        Me.Label16.Text = "Sipariş Türü"
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Location = New System.Drawing.Point(541, 582)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(106, 21)
        Me.ComboBox4.TabIndex = 249
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(784, 560)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(108, 46)
        Me.SimpleButton3.TabIndex = 250
        Me.SimpleButton3.Text = "Stok Hareketleri"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(423, 108)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 20)
        Me.Label20.TabIndex = 251
        Me.Label20.Text = "Öznitelik"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(531, 110)
        Me.CbMs2.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(497, 25)
        Me.CbMs2.TabIndex = 252
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Location = New System.Drawing.Point(4, 190)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1118, 367)
        Me.XGrid1.TabIndex = 237
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'CbM_Depo
        '
        Me.CbM_Depo.AllowDrop = True
        Me.CbM_Depo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo.BackColor = System.Drawing.Color.White
        Me.CbM_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo.Location = New System.Drawing.Point(102, 59)
        Me.CbM_Depo.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo.Name = "CbM_Depo"
        Me.CbM_Depo.Size = New System.Drawing.Size(315, 25)
        Me.CbM_Depo.TabIndex = 204
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(531, 55)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(497, 25)
        Me.CbM_Sube.TabIndex = 200
        '
        'Ttextbox2
        '
        Me.Ttextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox2.Location = New System.Drawing.Point(210, 7)
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.Size = New System.Drawing.Size(92, 20)
        Me.Ttextbox2.TabIndex = 15
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(102, 7)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(92, 20)
        Me.Ttextbox1.TabIndex = 14
        '
        'HL_Yazar
        '
        Me.HL_Yazar.BackColor = System.Drawing.Color.White
        Me.HL_Yazar.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Yazar.Location = New System.Drawing.Point(3, 6)
        Me.HL_Yazar.Name = "HL_Yazar"
        Me.HL_Yazar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Yazar.Size = New System.Drawing.Size(603, 23)
        Me.HL_Yazar.TabIndex = 163
        '
        'HL_Yayinevi
        '
        Me.HL_Yayinevi.BackColor = System.Drawing.Color.White
        Me.HL_Yayinevi.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Yayinevi.Location = New System.Drawing.Point(3, 34)
        Me.HL_Yayinevi.Name = "HL_Yayinevi"
        Me.HL_Yayinevi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Yayinevi.Size = New System.Drawing.Size(603, 23)
        Me.HL_Yayinevi.TabIndex = 166
        '
        'SGruplar1
        '
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(4, 86)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(412, 98)
        Me.SGruplar1.TabIndex = 173
        '
        'HL_Stok1
        '
        Me.HL_Stok1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Stok1.BackColor = System.Drawing.Color.White
        Me.HL_Stok1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Stok1.Location = New System.Drawing.Point(425, 4)
        Me.HL_Stok1.Name = "HL_Stok1"
        Me.HL_Stok1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Stok1.Size = New System.Drawing.Size(604, 24)
        Me.HL_Stok1.TabIndex = 20
        '
        'rapor_stokcari
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1126, 608)
        Me.Controls.Add(Me.CbMs2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.SimpleButton3)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.XGrid1)
        Me.Controls.Add(Me.CbM_Depo)
        Me.Controls.Add(Me.PNL_YazarYayin)
        Me.Controls.Add(Me.CB_IS_SUBE)
        Me.Controls.Add(Me.CbM_Sube)
        Me.Controls.Add(Me.Label98)
        Me.Controls.Add(Me.SGruplar1)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.HL_Stok1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Ttextbox2)
        Me.Controls.Add(Me.Ttextbox1)
        Me.Controls.Add(Me.B_CIK)
        Me.Controls.Add(Me.Button1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "rapor_stokcari"
        Me.Text = "Stok Cari Hareket Detayları"
        Me.PNL_YazarYayin.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Ttextbox2 As eyaz.TbTarih
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_Stok1 As HL_LISTE
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents HL_Yazar As HL_LISTE
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_Yayinevi As HL_LISTE
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SGruplar1 As SGruplar
    Friend WithEvents CB_IS_SUBE As System.Windows.Forms.ComboBox
    Friend WithEvents CbM_Sube As eyaz.CbMs
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents PNL_YazarYayin As System.Windows.Forms.Panel
    Friend WithEvents CbM_Depo As eyaz.CbMs
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label20 As System.Windows.Forms.Label
End Class
