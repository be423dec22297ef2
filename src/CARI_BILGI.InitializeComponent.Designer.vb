Partial Class CARI_BILGI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CARI_BILGI))
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.K_Combo = New System.Windows.Forms.ComboBox
        Me.K_Label = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CB_Cari = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CbMs2 = New eyaz.CbMs
        Me.Label35 = New System.Windows.Forms.Label
        Me.CbMs1 = New eyaz.CbMs
        Me.Label55 = New System.Windows.Forms.Label
        Me.TbTarih2 = New eyaz.TbTarih
        Me.TbTarih3 = New eyaz.TbTarih
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox
        Me.CbM_Sube = New eyaz.CbMs
        Me.Label98 = New System.Windows.Forms.Label
        Me.HL_Cari2 = New HL_LISTE
        Me.HL_Cari1 = New HL_LISTE
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Ttextbox1 = New eyaz.TbTarih
        Me.Ttextbox2 = New eyaz.TbTarih
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label128 = New System.Windows.Forms.Label
        Me.TextBox86 = New System.Windows.Forms.TextBox
        Me.SimpleButton10 = New DevExpress.XtraEditors.SimpleButton
        Me.Label127 = New System.Windows.Forms.Label
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.Tsayi1 = New eyaz.Tsayi
        Me.Label10 = New System.Windows.Forms.Label
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.Button13 = New DevExpress.XtraEditors.SimpleButton
        Me.Label66 = New System.Windows.Forms.Label
        Me.MUH_L2 = New System.Windows.Forms.Label
        Me.MUH_TEXT = New System.Windows.Forms.TextBox
        Me.MUH_BUT = New DevExpress.XtraEditors.SimpleButton
        Me.MUH_L1 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton
        Me.Button38 = New DevExpress.XtraEditors.SimpleButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.XGrid1 = New eyaz.XGrid
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(8, 18)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(112, 20)
        Me.CheckBox10.TabIndex = 101
        Me.CheckBox10.Text = "Kayıt tarih bilgisi"
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Enabled = False
        Me.ComboBox6.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox6.ItemHeight = 18
        Me.ComboBox6.Location = New System.Drawing.Point(128, 14)
        Me.ComboBox6.MaxLength = 10
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(457, 26)
        Me.ComboBox6.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(952, 96)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 52)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "&Bul"
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(963, 2)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(88, 41)
        Me.B_CIK.TabIndex = 106
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "Ka&pat"
        '
        'Button2
        '
        Me.Button2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseFont = True
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button2.Location = New System.Drawing.Point(369, 2)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 41)
        Me.Button2.TabIndex = 107
        Me.Button2.Text = "&Yazdır"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(606, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 23)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "Bulunan Kayıt Sayısı"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(724, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 23)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "0"
        '
        'K_Combo
        '
        Me.K_Combo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.K_Combo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.K_Combo.Enabled = False
        Me.K_Combo.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.K_Combo.Location = New System.Drawing.Point(128, 41)
        Me.K_Combo.Name = "K_Combo"
        Me.K_Combo.Size = New System.Drawing.Size(457, 26)
        Me.K_Combo.TabIndex = 1
        '
        'K_Label
        '
        Me.K_Label.Location = New System.Drawing.Point(10, 47)
        Me.K_Label.Name = "K_Label"
        Me.K_Label.Size = New System.Drawing.Size(112, 20)
        Me.K_Label.TabIndex = 154
        Me.K_Label.Text = "Kullanıcı"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 20)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Cari Hesap Türü"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox1.Location = New System.Drawing.Point(128, 68)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(457, 26)
        Me.ComboBox1.TabIndex = 2
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(180, 2)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(183, 41)
        Me.Button3.TabIndex = 158
        Me.Button3.Text = "Seçilenlere &SMS Oluştur"
        '
        'ComboBox2
        '
        Me.ComboBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBox2.Location = New System.Drawing.Point(128, 95)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(457, 26)
        Me.ComboBox2.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 20)
        Me.Label4.TabIndex = 160
        Me.Label4.Text = "Cari Hesap Grubu"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1060, 269)
        Me.TabControl1.TabIndex = 161
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.CB_Cari)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.CB_IS_SUBE)
        Me.TabPage1.Controls.Add(Me.CbM_Sube)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.HL_Cari2)
        Me.TabPage1.Controls.Add(Me.HL_Cari1)
        Me.TabPage1.Controls.Add(Me.Button16)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button15)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.K_Label)
        Me.TabPage1.Controls.Add(Me.K_Combo)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.TabPage1.Controls.Add(Me.Ttextbox1)
        Me.TabPage1.Controls.Add(Me.Ttextbox2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1052, 243)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Kayıt Arama Kriterleri"
        '
        'CB_Cari
        '
        Me.CB_Cari.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Cari.FormattingEnabled = True
        Me.CB_Cari.Location = New System.Drawing.Point(788, 16)
        Me.CB_Cari.Name = "CB_Cari"
        Me.CB_Cari.Size = New System.Drawing.Size(249, 21)
        Me.CB_Cari.TabIndex = 233
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.Controls.Add(Me.CbMs2)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.CbMs1)
        Me.Panel4.Controls.Add(Me.Label55)
        Me.Panel4.Controls.Add(Me.TbTarih2)
        Me.Panel4.Controls.Add(Me.TbTarih3)
        Me.Panel4.Enabled = False
        Me.Panel4.Location = New System.Drawing.Point(124, 174)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(916, 45)
        Me.Panel4.TabIndex = 232
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(483, 18)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(433, 25)
        Me.CbMs2.TabIndex = 235
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.Location = New System.Drawing.Point(480, 2)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(433, 15)
        Me.Label35.TabIndex = 234
        Me.Label35.Text = "Hareket Deposu"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(108, 18)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(357, 25)
        Me.CbMs1.TabIndex = 233
        '
        'Label55
        '
        Me.Label55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.Location = New System.Drawing.Point(108, 1)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(356, 15)
        Me.Label55.TabIndex = 232
        Me.Label55.Text = "Hareket Türü"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(4, 1)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(95, 20)
        Me.TbTarih2.TabIndex = 230
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(4, 24)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(95, 19)
        Me.TbTarih3.TabIndex = 231
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(6, 185)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(119, 20)
        Me.CheckBox1.TabIndex = 229
        Me.CheckBox1.Text = "İşlem Gören Cariler"
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(831, 116)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(17, 21)
        Me.CB_IS_SUBE.TabIndex = 228
        Me.CB_IS_SUBE.Visible = False
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(128, 148)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(912, 25)
        Me.CbM_Sube.TabIndex = 227
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ForeColor = System.Drawing.Color.DimGray
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(11, 154)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(114, 15)
        Me.Label98.TabIndex = 226
        Me.Label98.Text = "İşlem Şubesi"
        '
        'HL_Cari2
        '
        Me.HL_Cari2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari2.BackColor = System.Drawing.Color.White
        Me.HL_Cari2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari2.Location = New System.Drawing.Point(604, 73)
        Me.HL_Cari2.Name = "HL_Cari2"
        Me.HL_Cari2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari2.Size = New System.Drawing.Size(436, 23)
        Me.HL_Cari2.TabIndex = 8
        '
        'HL_Cari1
        '
        Me.HL_Cari1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari1.BackColor = System.Drawing.Color.White
        Me.HL_Cari1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari1.Location = New System.Drawing.Point(603, 47)
        Me.HL_Cari1.Name = "HL_Cari1"
        Me.HL_Cari1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari1.Size = New System.Drawing.Size(437, 23)
        Me.HL_Cari1.TabIndex = 7
        '
        'Button16
        '
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Location = New System.Drawing.Point(902, 96)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(44, 52)
        Me.Button16.TabIndex = 11
        Me.Button16.Text = "-"
        '
        'Button15
        '
        Me.Button15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button15.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button15.Appearance.Options.UseFont = True
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.Location = New System.Drawing.Point(854, 96)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(44, 52)
        Me.Button15.TabIndex = 10
        Me.Button15.Text = "+"
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(128, 122)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(457, 26)
        Me.ComboBox5.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 20)
        Me.Label7.TabIndex = 161
        Me.Label7.Text = "Satış Personeli"
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.Enabled = False
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(603, 16)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(87, 20)
        Me.Ttextbox1.TabIndex = 5
        '
        'Ttextbox2
        '
        Me.Ttextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.Enabled = False
        Me.Ttextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox2.Location = New System.Drawing.Point(695, 16)
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.Size = New System.Drawing.Size(87, 20)
        Me.Ttextbox2.TabIndex = 6
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.SimpleButton6)
        Me.TabPage2.Controls.Add(Me.Label128)
        Me.TabPage2.Controls.Add(Me.TextBox86)
        Me.TabPage2.Controls.Add(Me.SimpleButton10)
        Me.TabPage2.Controls.Add(Me.Label127)
        Me.TabPage2.Controls.Add(Me.SimpleButton5)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.ComboBox11)
        Me.TabPage2.Controls.Add(Me.SimpleButton4)
        Me.TabPage2.Controls.Add(Me.Tsayi1)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.SimpleButton3)
        Me.TabPage2.Controls.Add(Me.ComboBox10)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.ComboBox7)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1052, 243)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bilgi Değişikliği"
        '
        'Label128
        '
        Me.Label128.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label128.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label128.ForeColor = System.Drawing.Color.DimGray
        Me.Label128.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label128.Location = New System.Drawing.Point(332, 211)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(360, 24)
        Me.Label128.TabIndex = 180
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox86
        '
        Me.TextBox86.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox86.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TextBox86.Location = New System.Drawing.Point(140, 209)
        Me.TextBox86.MaxLength = 30
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Size = New System.Drawing.Size(150, 26)
        Me.TextBox86.TabIndex = 178
        '
        'SimpleButton10
        '
        Me.SimpleButton10.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.SimpleButton10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton10.Appearance.Options.UseFont = True
        Me.SimpleButton10.Appearance.Options.UseForeColor = True
        Me.SimpleButton10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton10.Location = New System.Drawing.Point(296, 209)
        Me.SimpleButton10.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton10.Name = "SimpleButton10"
        Me.SimpleButton10.Size = New System.Drawing.Size(29, 26)
        Me.SimpleButton10.TabIndex = 179
        Me.SimpleButton10.Text = "..."
        '
        'Label127
        '
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label127.ForeColor = System.Drawing.Color.DimGray
        Me.Label127.Location = New System.Drawing.Point(8, 211)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(105, 20)
        Me.Label127.TabIndex = 177
        Me.Label127.Text = "Referans Carisi"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Image = CType(resources.GetObject("SimpleButton5.Image"), System.Drawing.Image)
        Me.SimpleButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton5.Location = New System.Drawing.Point(698, 144)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(346, 29)
        Me.SimpleButton5.TabIndex = 176
        Me.SimpleButton5.Text = "Risk Aşımında Yapılacağı Güncelle"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 20)
        Me.Label11.TabIndex = 175
        Me.Label11.Text = "Risk Aşımında"
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Courier New", 14.25!)
        Me.ComboBox11.ForeColor = System.Drawing.Color.DimGray
        Me.ComboBox11.Items.AddRange(New Object() {"Mümkün", "Uyar", "Durdur"})
        Me.ComboBox11.Location = New System.Drawing.Point(139, 144)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(553, 29)
        Me.ComboBox11.TabIndex = 174
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseFont = True
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton4.Location = New System.Drawing.Point(332, 176)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(360, 29)
        Me.SimpleButton4.TabIndex = 173
        Me.SimpleButton4.Text = "Risk Limiti Güncelle"
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Location = New System.Drawing.Point(139, 179)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(186, 24)
        Me.Tsayi1.TabIndex = 172
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(125, 20)
        Me.Label10.TabIndex = 171
        Me.Label10.Text = "Risk Limiti"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(698, 111)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(346, 29)
        Me.SimpleButton3.TabIndex = 170
        Me.SimpleButton3.Text = "Durum  Güncelle"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox10.Location = New System.Drawing.Point(139, 111)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(553, 29)
        Me.ComboBox10.TabIndex = 169
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 20)
        Me.Label9.TabIndex = 168
        Me.Label9.Text = "Aktif / Pasif"
        '
        'Button6
        '
        Me.Button6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(698, 79)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(346, 29)
        Me.Button6.TabIndex = 167
        Me.Button6.Text = "Satış Personelini  Güncelle"
        '
        'Button5
        '
        Me.Button5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button5.Location = New System.Drawing.Point(698, 47)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(346, 29)
        Me.Button5.TabIndex = 166
        Me.Button5.Text = "Hesap Grubunu Güncelle"
        '
        'Button4
        '
        Me.Button4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(698, 15)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(346, 29)
        Me.Button4.TabIndex = 165
        Me.Button4.Text = "Hesap Türünü Güncelle"
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.Location = New System.Drawing.Point(139, 79)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(553, 29)
        Me.ComboBox7.TabIndex = 164
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 20)
        Me.Label8.TabIndex = 163
        Me.Label8.Text = "Yeni Satış Personeli"
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.Location = New System.Drawing.Point(139, 47)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(553, 29)
        Me.ComboBox4.TabIndex = 161
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 20)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Yeni Cari Hesap Grubu"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Font = New System.Drawing.Font("Courier New", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.Location = New System.Drawing.Point(139, 15)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(553, 29)
        Me.ComboBox3.TabIndex = 159
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(125, 20)
        Me.Label5.TabIndex = 158
        Me.Label5.Text = "Yeni Cari Hesap Türü"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.SimpleButton1)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.TextBox57)
        Me.TabPage3.Controls.Add(Me.Button13)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.MUH_L2)
        Me.TabPage3.Controls.Add(Me.MUH_TEXT)
        Me.TabPage3.Controls.Add(Me.MUH_BUT)
        Me.TabPage3.Controls.Add(Me.MUH_L1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1052, 243)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Muhasebe Kodları"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(780, 56)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(194, 51)
        Me.SimpleButton1.TabIndex = 168
        Me.SimpleButton1.Text = "Güncelle"
        '
        'Label67
        '
        Me.Label67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label67.ForeColor = System.Drawing.Color.DimGray
        Me.Label67.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label67.Location = New System.Drawing.Point(285, 83)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(489, 24)
        Me.Label67.TabIndex = 114
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox57
        '
        Me.TextBox57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox57.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.TextBox57.Location = New System.Drawing.Point(154, 83)
        Me.TextBox57.MaxLength = 30
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(101, 26)
        Me.TextBox57.TabIndex = 109
        '
        'Button13
        '
        Me.Button13.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button13.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button13.Appearance.Options.UseFont = True
        Me.Button13.Appearance.Options.UseForeColor = True
        Me.Button13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button13.Location = New System.Drawing.Point(255, 83)
        Me.Button13.LookAndFeel.SkinName = "Lilian"
        Me.Button13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(29, 26)
        Me.Button13.TabIndex = 110
        Me.Button13.Text = "..."
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.DimGray
        Me.Label66.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label66.Location = New System.Drawing.Point(33, 83)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(116, 27)
        Me.Label66.TabIndex = 113
        Me.Label66.Text = "Muh.Satıcılar (320)"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MUH_L2
        '
        Me.MUH_L2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MUH_L2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MUH_L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.MUH_L2.ForeColor = System.Drawing.Color.DimGray
        Me.MUH_L2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MUH_L2.Location = New System.Drawing.Point(285, 56)
        Me.MUH_L2.Name = "MUH_L2"
        Me.MUH_L2.Size = New System.Drawing.Size(489, 24)
        Me.MUH_L2.TabIndex = 112
        Me.MUH_L2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MUH_TEXT
        '
        Me.MUH_TEXT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MUH_TEXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.MUH_TEXT.Location = New System.Drawing.Point(154, 56)
        Me.MUH_TEXT.MaxLength = 30
        Me.MUH_TEXT.Name = "MUH_TEXT"
        Me.MUH_TEXT.Size = New System.Drawing.Size(101, 26)
        Me.MUH_TEXT.TabIndex = 107
        '
        'MUH_BUT
        '
        Me.MUH_BUT.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MUH_BUT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.MUH_BUT.Appearance.Options.UseFont = True
        Me.MUH_BUT.Appearance.Options.UseForeColor = True
        Me.MUH_BUT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MUH_BUT.Location = New System.Drawing.Point(255, 56)
        Me.MUH_BUT.LookAndFeel.SkinName = "Lilian"
        Me.MUH_BUT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.MUH_BUT.Name = "MUH_BUT"
        Me.MUH_BUT.Size = New System.Drawing.Size(29, 26)
        Me.MUH_BUT.TabIndex = 108
        Me.MUH_BUT.Text = "..."
        '
        'MUH_L1
        '
        Me.MUH_L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.MUH_L1.ForeColor = System.Drawing.Color.DimGray
        Me.MUH_L1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MUH_L1.Location = New System.Drawing.Point(33, 56)
        Me.MUH_L1.Name = "MUH_L1"
        Me.MUH_L1.Size = New System.Drawing.Size(116, 27)
        Me.MUH_L1.TabIndex = 111
        Me.MUH_L1.Text = "Muh.Alıcılar   (120)"
        Me.MUH_L1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.SimpleButton2)
        Me.TabPage4.Controls.Add(Me.CheckBox13)
        Me.TabPage4.Controls.Add(Me.CheckBox12)
        Me.TabPage4.Controls.Add(Me.ComboBox8)
        Me.TabPage4.Controls.Add(Me.ComboBox9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1052, 243)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Fiyat Politikası"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(674, 61)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(194, 51)
        Me.SimpleButton2.TabIndex = 169
        Me.SimpleButton2.Text = "Güncelle"
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBox13.Location = New System.Drawing.Point(113, 89)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(99, 19)
        Me.CheckBox13.TabIndex = 103
        Me.CheckBox13.Text = "Alış Öndeğeri"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.CheckBox12.Location = New System.Drawing.Point(113, 64)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(107, 19)
        Me.CheckBox12.TabIndex = 102
        Me.CheckBox12.Text = "Satış Öndeğeri"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ComboBox8.ItemHeight = 14
        Me.ComboBox8.Location = New System.Drawing.Point(231, 62)
        Me.ComboBox8.MaxLength = 10
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(436, 22)
        Me.ComboBox8.TabIndex = 101
        '
        'ComboBox9
        '
        Me.ComboBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.ComboBox9.ItemHeight = 14
        Me.ComboBox9.Location = New System.Drawing.Point(231, 87)
        Me.ComboBox9.MaxLength = 10
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(436, 22)
        Me.ComboBox9.TabIndex = 100
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button38)
        Me.Panel1.Controls.Add(Me.B_CIK)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 596)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1060, 45)
        Me.Panel1.TabIndex = 162
        '
        'Button7
        '
        Me.Button7.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseFont = True
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(4, 2)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(86, 41)
        Me.Button7.TabIndex = 178
        Me.Button7.Text = "&Kaydet"
        '
        'Button38
        '
        Me.Button38.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button38.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button38.Appearance.Options.UseFont = True
        Me.Button38.Appearance.Options.UseForeColor = True
        Me.Button38.Image = CType(resources.GetObject("Button38.Image"), System.Drawing.Image)
        Me.Button38.Location = New System.Drawing.Point(93, 2)
        Me.Button38.LookAndFeel.SkinName = "Lilian"
        Me.Button38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(79, 41)
        Me.Button38.TabIndex = 177
        Me.Button38.Text = "&Tablo"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1060, 269)
        Me.Panel2.TabIndex = 163
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.XGrid1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 269)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1060, 327)
        Me.Panel3.TabIndex = 165
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1060, 327)
        Me.XGrid1.TabIndex = 191
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Image = CType(resources.GetObject("SimpleButton6.Image"), System.Drawing.Image)
        Me.SimpleButton6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton6.Location = New System.Drawing.Point(698, 209)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(346, 29)
        Me.SimpleButton6.TabIndex = 181
        Me.SimpleButton6.Text = "Referans Cari Güncelle"
        '
        'CARI_BILGI
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1060, 641)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "CARI_BILGI"
        Me.Text = "Cari Hesap Hızlı Bilgi Değişikliği"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
