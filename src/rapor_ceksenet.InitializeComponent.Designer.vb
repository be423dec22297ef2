Partial Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_ceksenet))
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.T_P1 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.HL_Cari2 = New HL_LISTE()
        Me.TN_Tutar = New eyaz.TNsayi()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CbMs_KartTur = New eyaz.CbMs()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CbMs_Durum = New eyaz.CbMs()
        Me.CbMs_IslemTur = New eyaz.CbMs()
        Me.CbMs_BrdTur = New eyaz.CbMs()
        Me.HL_Cari1 = New HL_LISTE()
        Me.HL_Banka = New HL_LISTE()
        Me.T_P2 = New System.Windows.Forms.TextBox()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        'Button1
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(734, 532)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 48)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "&Yazdır"
        'ComboBox3
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox3.ItemHeight = 15
        Me.ComboBox3.Location = New System.Drawing.Point(113, 245)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(129, 23)
        Me.ComboBox3.TabIndex = 69
        'Label3
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(0, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 22)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "Evrak Tutarı"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label5
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(4, 270)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 48)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Portföy No Aralığı"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'T_P1
        Me.T_P1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_P1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.T_P1.Location = New System.Drawing.Point(113, 272)
        Me.T_P1.MaxLength = 10
        Me.T_P1.Name = "T_P1"
        Me.T_P1.Size = New System.Drawing.Size(781, 21)
        Me.T_P1.TabIndex = 7
        'GroupBox2
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.CB_IS_SUBE)
        Me.GroupBox2.Controls.Add(Me.CbM_Sube)
        Me.GroupBox2.Controls.Add(Me.Label98)
        Me.GroupBox2.Controls.Add(Me.HL_Cari2)
        Me.GroupBox2.Controls.Add(Me.TN_Tutar)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.CbMs_KartTur)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.CbMs_Durum)
        Me.GroupBox2.Controls.Add(Me.CbMs_IslemTur)
        Me.GroupBox2.Controls.Add(Me.CbMs_BrdTur)
        Me.GroupBox2.Controls.Add(Me.HL_Cari1)
        Me.GroupBox2.Controls.Add(Me.HL_Banka)
        Me.GroupBox2.Controls.Add(Me.ComboBox3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.T_P1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.T_P2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(900, 524)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kriterler"
        'TextBox1
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox1.Location = New System.Drawing.Point(113, 420)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(781, 21)
        Me.TextBox1.TabIndex = 210
        'Label7
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 424)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 20)
        Me.Label7.TabIndex = 209
        Me.Label7.Text = "Müşteri Bankası"
        'CB_IS_SUBE
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(0, 384)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(27, 21)
        Me.CB_IS_SUBE.TabIndex = 208
        Me.CB_IS_SUBE.Visible = False
        'CbM_Sube
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(112, 457)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(783, 25)
        Me.CbM_Sube.TabIndex = 207
        'Label98
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label98.Location = New System.Drawing.Point(0, 459)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(106, 20)
        Me.Label98.TabIndex = 206
        Me.Label98.Text = "İşlem Şubesi"
        'HL_Cari2
        Me.HL_Cari2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari2.BackColor = System.Drawing.Color.White
        Me.HL_Cari2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.HL_Cari2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari2.Location = New System.Drawing.Point(37, 350)
        Me.HL_Cari2.Name = "HL_Cari2"
        Me.HL_Cari2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari2.Size = New System.Drawing.Size(858, 24)
        Me.HL_Cari2.TabIndex = 205
        'TN_Tutar
        Me.TN_Tutar.BackColor = System.Drawing.Color.White
        Me.TN_Tutar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TN_Tutar.Location = New System.Drawing.Point(250, 244)
        Me.TN_Tutar.Name = "TN_Tutar"
        Me.TN_Tutar.Size = New System.Drawing.Size(113, 24)
        Me.TN_Tutar.TabIndex = 204
        'GroupBox3
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBox4)
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(472, 84)
        Me.GroupBox3.TabIndex = 203
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rapor Türleri"
        'ComboBox4
        Me.ComboBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.DropDownWidth = 262
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox4.ItemHeight = 15
        Me.ComboBox4.Location = New System.Drawing.Point(10, 31)
        Me.ComboBox4.MaxDropDownItems = 30
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(456, 23)
        Me.ComboBox4.TabIndex = 0
        'Label2
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(10, 213)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 24)
        Me.Label2.TabIndex = 202
        Me.Label2.Text = "Kart Türleri"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'CbMs_KartTur
        Me.CbMs_KartTur.AllowDrop = True
        Me.CbMs_KartTur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs_KartTur.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs_KartTur.BackColor = System.Drawing.Color.White
        Me.CbMs_KartTur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs_KartTur.Location = New System.Drawing.Point(112, 213)
        Me.CbMs_KartTur.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs_KartTur.Name = "CbMs_KartTur"
        Me.CbMs_KartTur.Size = New System.Drawing.Size(782, 25)
        Me.CbMs_KartTur.TabIndex = 201
        'Label6
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(10, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 24)
        Me.Label6.TabIndex = 199
        Me.Label6.Text = "Durum Türleri"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label4
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(12, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 24)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "İşlem Türleri"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label1
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 24)
        Me.Label1.TabIndex = 197
        Me.Label1.Text = "Bordro Türleri"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Panel2
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.TbTarih3)
        Me.Panel2.Controls.Add(Me.TbTarih4)
        Me.Panel2.Enabled = False
        Me.Panel2.Location = New System.Drawing.Point(698, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(197, 33)
        Me.Panel2.TabIndex = 196
        'TbTarih3
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(3, 5)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(86, 23)
        Me.TbTarih3.TabIndex = 192
        'TbTarih4
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(92, 5)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(98, 23)
        Me.TbTarih4.TabIndex = 191
        'Panel1
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.TbTarih2)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Location = New System.Drawing.Point(490, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(197, 33)
        Me.Panel1.TabIndex = 195
        'TbTarih2
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(104, 5)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(86, 23)
        Me.TbTarih2.TabIndex = 84
        'TbTarih1
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(2, 5)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(98, 23)
        Me.TbTarih1.TabIndex = 83
        'RadioButton2
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioButton2.Location = New System.Drawing.Point(698, 36)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(188, 21)
        Me.RadioButton2.TabIndex = 194
        Me.RadioButton2.Text = "Tanzim Tarih Aralığı"
        Me.RadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton2.UseVisualStyleBackColor = False
        'RadioButton1
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.BackColor = System.Drawing.Color.Gainsboro
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(490, 36)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(188, 21)
        Me.RadioButton1.TabIndex = 193
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Vade Tarih Aralığı"
        Me.RadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButton1.UseVisualStyleBackColor = False
        'CbMs_Durum
        Me.CbMs_Durum.AllowDrop = True
        Me.CbMs_Durum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs_Durum.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs_Durum.BackColor = System.Drawing.Color.White
        Me.CbMs_Durum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs_Durum.Location = New System.Drawing.Point(112, 184)
        Me.CbMs_Durum.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs_Durum.Name = "CbMs_Durum"
        Me.CbMs_Durum.Size = New System.Drawing.Size(782, 25)
        Me.CbMs_Durum.TabIndex = 189
        'CbMs_IslemTur
        Me.CbMs_IslemTur.AllowDrop = True
        Me.CbMs_IslemTur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs_IslemTur.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs_IslemTur.BackColor = System.Drawing.Color.White
        Me.CbMs_IslemTur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs_IslemTur.Location = New System.Drawing.Point(112, 156)
        Me.CbMs_IslemTur.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs_IslemTur.Name = "CbMs_IslemTur"
        Me.CbMs_IslemTur.Size = New System.Drawing.Size(782, 25)
        Me.CbMs_IslemTur.TabIndex = 188
        'CbMs_BrdTur
        Me.CbMs_BrdTur.AllowDrop = True
        Me.CbMs_BrdTur.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs_BrdTur.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs_BrdTur.BackColor = System.Drawing.Color.White
        Me.CbMs_BrdTur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs_BrdTur.Location = New System.Drawing.Point(112, 128)
        Me.CbMs_BrdTur.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs_BrdTur.Name = "CbMs_BrdTur"
        Me.CbMs_BrdTur.Size = New System.Drawing.Size(782, 25)
        Me.CbMs_BrdTur.TabIndex = 187
        'HL_Cari1
        Me.HL_Cari1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari1.BackColor = System.Drawing.Color.White
        Me.HL_Cari1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.HL_Cari1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari1.Location = New System.Drawing.Point(37, 321)
        Me.HL_Cari1.Name = "HL_Cari1"
        Me.HL_Cari1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari1.Size = New System.Drawing.Size(858, 24)
        Me.HL_Cari1.TabIndex = 85
        'HL_Banka
        Me.HL_Banka.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Banka.BackColor = System.Drawing.Color.White
        Me.HL_Banka.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.HL_Banka.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Banka.Location = New System.Drawing.Point(37, 379)
        Me.HL_Banka.Name = "HL_Banka"
        Me.HL_Banka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Banka.Size = New System.Drawing.Size(858, 24)
        Me.HL_Banka.TabIndex = 82
        'T_P2
        Me.T_P2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T_P2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.T_P2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.T_P2.Location = New System.Drawing.Point(113, 297)
        Me.T_P2.MaxLength = 10
        Me.T_P2.Name = "T_P2"
        Me.T_P2.Size = New System.Drawing.Size(781, 21)
        Me.T_P2.TabIndex = 8
        'B_CIK
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(816, 532)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(82, 48)
        Me.B_CIK.TabIndex = 16
        Me.B_CIK.Text = "Ka&pat"
        'SimpleButton1
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(7, 532)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(147, 48)
        Me.SimpleButton1.TabIndex = 17
        Me.SimpleButton1.Text = "&Çek/Senet Envanteri"
        'rapor_ceksenet
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(907, 584)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.B_CIK)
        Me.Name = "rapor_ceksenet"
        Me.Text = "Çek / Senet Raporları (Yeni)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
