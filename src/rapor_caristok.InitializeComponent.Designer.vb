Partial Class rapor_caristok
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure Is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rapor_caristok))
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Ttextbox4 = New eyaz.TbTarih()
        Me.Ttextbox3 = New eyaz.TbTarih()
        Me.Ttextbox2 = New eyaz.TbTarih()
        Me.Ttextbox1 = New eyaz.TbTarih()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Pnl_yazarYayin = New System.Windows.Forms.Panel()
        Me.YAYINCI = New GALBEREX.HL_LISTE()
        Me.YAZAR = New GALBEREX.HL_LISTE()
        Me.XGrid1 = New eyaz.XGrid()
        Me.CbM_Sat = New eyaz.CbMs()
        Me.CbM_Al = New eyaz.CbMs()
        Me.CbM_Depo = New eyaz.CbMs()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CB_GDepo = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CB_CDepo = New System.Windows.Forms.ComboBox()
        Me.CbMs1 = New eyaz.CbMs()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.BT_Sip1 = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_Sip1 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CbM_Sat2 = New eyaz.CbMs()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.XGrid2 = New eyaz.XGrid()
        Me.HL_Cari2 = New GALBEREX.HL_LISTE()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BT_Sip2 = New DevExpress.XtraEditors.SimpleButton()
        Me.CB_Sip2 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CbM_Sat3 = New eyaz.CbMs()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.XGrid3 = New eyaz.XGrid()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.HL_Cari3 = New GALBEREX.HL_LISTE()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.CbMs3 = New eyaz.CbMs()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CbMs4 = New eyaz.CbMs()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.XGrid4 = New eyaz.XGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid5 = New eyaz.XGrid()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.CbMs5 = New eyaz.CbMs()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CbMs6 = New eyaz.CbMs()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.TbTarih6 = New eyaz.TbTarih()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.XGrid6 = New eyaz.XGrid()
        Me.CbMs10 = New eyaz.CbMs()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CbMs9 = New eyaz.CbMs()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.ContextMenu2 = New System.Windows.Forms.ContextMenu()
        Me.SU_MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.SU_MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.SGruplar1 = New GALBEREX.SGruplar()
        Me.HL_Cari1 = New GALBEREX.HL_LISTE()
        Me.CbM_Depo_Cik = New eyaz.CbMs()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CbMs7 = New eyaz.CbMs()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Pnl_yazarYayin.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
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
        Me.B_CIK.Location = New System.Drawing.Point(1134, 4)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(88, 32)
        Me.B_CIK.TabIndex = 13
        Me.B_CIK.Text = "Ka&pat"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(1047, 4)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 32)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "&Yazdır"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Başlangıç Tarihi"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Bitiş Tarihi"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1147, 4)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 56)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "&Bul"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(204, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "İşlem Türü"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(280, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(136, 21)
        Me.ComboBox1.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(422, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 23)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "İşlem Deposu"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(8, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 23)
        Me.Label5.TabIndex = 157
        Me.Label5.Text = "Kayıt Sayısı"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(140, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 23)
        Me.Label6.TabIndex = 158
        Me.Label6.Text = "Miktar Toplamı"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(288, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 23)
        Me.Label7.TabIndex = 159
        Me.Label7.Text = "Tutar Toplamı"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(76, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 23)
        Me.Label8.TabIndex = 160
        Me.Label8.Text = "0"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(224, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 23)
        Me.Label9.TabIndex = 161
        Me.Label9.Text = "0"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(368, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 23)
        Me.Label10.TabIndex = 162
        Me.Label10.Text = "0"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(935, 4)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(108, 32)
        Me.Button3.TabIndex = 166
        Me.Button3.Text = "&SMS Oluştur"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Location = New System.Drawing.Point(109, 95)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(307, 21)
        Me.ComboBox3.TabIndex = 174
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(1, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 16)
        Me.Label11.TabIndex = 173
        Me.Label11.Text = "Cari Hesap Grubu"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(109, 68)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(307, 21)
        Me.ComboBox2.TabIndex = 172
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(1, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 16)
        Me.Label12.TabIndex = 171
        Me.Label12.Text = "Cari Hesap Türü"
        '
        'CheckBox5
        '
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox5.Location = New System.Drawing.Point(113, 117)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(169, 24)
        Me.CheckBox5.TabIndex = 179
        Me.CheckBox5.Text = "Grupları Bağımsız Çalıştır"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(808, 200)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 20)
        Me.Label13.TabIndex = 188
        Me.Label13.Text = "Stok Grubu 6"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(408, 199)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 20)
        Me.Label14.TabIndex = 187
        Me.Label14.Text = "Stok Grubu 5"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button6.Location = New System.Drawing.Point(1187, 197)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(35, 23)
        Me.Button6.TabIndex = 186
        Me.Button6.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox9.Location = New System.Drawing.Point(886, 198)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(300, 21)
        Me.TextBox9.TabIndex = 185
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button4.Location = New System.Drawing.Point(772, 196)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 23)
        Me.Button4.TabIndex = 184
        Me.Button4.Text = "..."
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.TextBox8.Location = New System.Drawing.Point(490, 198)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(281, 21)
        Me.TextBox8.TabIndex = 183
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(7, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 23)
        Me.Label16.TabIndex = 194
        Me.Label16.Text = "Tarih Aralığı"
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(913, 6)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 60)
        Me.Button5.TabIndex = 196
        Me.Button5.Text = "Hareketleri Bul"
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(897, 4)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(115, 50)
        Me.Button7.TabIndex = 197
        Me.Button7.Text = "Hareketleri Bul"
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = My.Resources.Resources.rapor1
        Me.Button8.Location = New System.Drawing.Point(800, 4)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(132, 32)
        Me.Button8.TabIndex = 198
        Me.Button8.Text = "Tümünü Yazdır"
        '
        'Ttextbox4
        '
        Me.Ttextbox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox4.BackColor = System.Drawing.Color.White
        Me.Ttextbox4.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox4.Location = New System.Drawing.Point(290, 8)
        Me.Ttextbox4.Name = "Ttextbox4"
        Me.Ttextbox4.Size = New System.Drawing.Size(98, 20)
        Me.Ttextbox4.TabIndex = 192
        '
        'Ttextbox3
        '
        Me.Ttextbox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox3.BackColor = System.Drawing.Color.White
        Me.Ttextbox3.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox3.Location = New System.Drawing.Point(113, 8)
        Me.Ttextbox3.Name = "Ttextbox3"
        Me.Ttextbox3.Size = New System.Drawing.Size(98, 20)
        Me.Ttextbox3.TabIndex = 193
        '
        'Ttextbox2
        '
        Me.Ttextbox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox2.BackColor = System.Drawing.Color.White
        Me.Ttextbox2.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox2.Location = New System.Drawing.Point(109, 36)
        Me.Ttextbox2.Name = "Ttextbox2"
        Me.Ttextbox2.Size = New System.Drawing.Size(89, 20)
        Me.Ttextbox2.TabIndex = 15
        '
        'Ttextbox1
        '
        Me.Ttextbox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.Ttextbox1.BackColor = System.Drawing.Color.White
        Me.Ttextbox1.ForeColor = System.Drawing.Color.DimGray
        Me.Ttextbox1.Location = New System.Drawing.Point(109, 8)
        Me.Ttextbox1.Name = "Ttextbox1"
        Me.Ttextbox1.Size = New System.Drawing.Size(89, 20)
        Me.Ttextbox1.TabIndex = 14
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(432, 37)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(57, 21)
        Me.CB_IS_SUBE.TabIndex = 206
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
        Me.CbM_Sube.Location = New System.Drawing.Point(508, 96)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(714, 25)
        Me.CbM_Sube.TabIndex = 205
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label98.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label98.Location = New System.Drawing.Point(427, 101)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(78, 20)
        Me.Label98.TabIndex = 204
        Me.Label98.Text = "İşlem Şubesi"
        '
        'Pnl_yazarYayin
        '
        Me.Pnl_yazarYayin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pnl_yazarYayin.Controls.Add(Me.YAYINCI)
        Me.Pnl_yazarYayin.Controls.Add(Me.YAZAR)
        Me.Pnl_yazarYayin.Location = New System.Drawing.Point(409, 134)
        Me.Pnl_yazarYayin.Name = "Pnl_yazarYayin"
        Me.Pnl_yazarYayin.Size = New System.Drawing.Size(813, 56)
        Me.Pnl_yazarYayin.TabIndex = 207
        Me.Pnl_yazarYayin.Visible = False
        '
        'YAYINCI
        '
        Me.YAYINCI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YAYINCI.BackColor = System.Drawing.Color.White
        Me.YAYINCI.ForeColor = System.Drawing.Color.DimGray
        Me.YAYINCI.Location = New System.Drawing.Point(1, 2)
        Me.YAYINCI.Name = "YAYINCI"
        Me.YAYINCI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YAYINCI.Size = New System.Drawing.Size(807, 24)
        Me.YAYINCI.TabIndex = 189
        '
        'YAZAR
        '
        Me.YAZAR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YAZAR.BackColor = System.Drawing.Color.White
        Me.YAZAR.ForeColor = System.Drawing.Color.DimGray
        Me.YAZAR.Location = New System.Drawing.Point(1, 30)
        Me.YAZAR.Name = "YAZAR"
        Me.YAZAR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YAZAR.Size = New System.Drawing.Size(807, 25)
        Me.YAZAR.TabIndex = 190
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Location = New System.Drawing.Point(10, 6)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1206, 313)
        Me.XGrid1.TabIndex = 208
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'CbM_Sat
        '
        Me.CbM_Sat.AllowDrop = True
        Me.CbM_Sat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sat.BackColor = System.Drawing.Color.White
        Me.CbM_Sat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sat.Location = New System.Drawing.Point(508, 34)
        Me.CbM_Sat.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sat.Name = "CbM_Sat"
        Me.CbM_Sat.Size = New System.Drawing.Size(282, 25)
        Me.CbM_Sat.TabIndex = 233
        '
        'CbM_Al
        '
        Me.CbM_Al.AllowDrop = True
        Me.CbM_Al.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Al.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Al.BackColor = System.Drawing.Color.White
        Me.CbM_Al.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Al.Location = New System.Drawing.Point(791, 34)
        Me.CbM_Al.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Al.Name = "CbM_Al"
        Me.CbM_Al.Size = New System.Drawing.Size(349, 25)
        Me.CbM_Al.TabIndex = 234
        '
        'CbM_Depo
        '
        Me.CbM_Depo.AllowDrop = True
        Me.CbM_Depo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo.BackColor = System.Drawing.Color.White
        Me.CbM_Depo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo.Location = New System.Drawing.Point(508, 65)
        Me.CbM_Depo.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo.Name = "CbM_Depo"
        Me.CbM_Depo.Size = New System.Drawing.Size(282, 25)
        Me.CbM_Depo.TabIndex = 235
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1230, 351)
        Me.TabControl1.TabIndex = 236
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1222, 325)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Genel Liste"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.CbMs1)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.BT_Sip1)
        Me.TabPage2.Controls.Add(Me.CB_Sip1)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.CbM_Sat2)
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.XGrid2)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Ttextbox4)
        Me.TabPage2.Controls.Add(Me.Ttextbox3)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.HL_Cari2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1221, 325)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Satılanlar / Alınanlar"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SimpleButton7)
        Me.Panel4.Controls.Add(Me.SimpleButton6)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.CB_GDepo)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.CB_CDepo)
        Me.Panel4.Location = New System.Drawing.Point(957, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(265, 95)
        Me.Panel4.TabIndex = 241
        Me.Panel4.Visible = False
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.Location = New System.Drawing.Point(190, 58)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(69, 30)
        Me.SimpleButton7.TabIndex = 240
        Me.SimpleButton7.Text = "Vazgeç"
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Location = New System.Drawing.Point(85, 58)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(69, 30)
        Me.SimpleButton6.TabIndex = 239
        Me.SimpleButton6.Text = "Ekle"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(2, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 16)
        Me.Label15.TabIndex = 175
        Me.Label15.Text = "Giriş Deposu"
        '
        'CB_GDepo
        '
        Me.CB_GDepo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GDepo.Location = New System.Drawing.Point(85, 4)
        Me.CB_GDepo.Name = "CB_GDepo"
        Me.CB_GDepo.Size = New System.Drawing.Size(174, 21)
        Me.CB_GDepo.TabIndex = 176
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(2, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 16)
        Me.Label18.TabIndex = 177
        Me.Label18.Text = "Çıkış Deposu"
        '
        'CB_CDepo
        '
        Me.CB_CDepo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_CDepo.Location = New System.Drawing.Point(85, 31)
        Me.CB_CDepo.Name = "CB_CDepo"
        Me.CB_CDepo.Size = New System.Drawing.Size(174, 21)
        Me.CB_CDepo.TabIndex = 178
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(479, 36)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(428, 25)
        Me.CbMs1.TabIndex = 240
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(394, 38)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 25)
        Me.Label21.TabIndex = 239
        Me.Label21.Text = "İşlem Deposu"
        '
        'BT_Sip1
        '
        Me.BT_Sip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Sip1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BT_Sip1.Appearance.Options.UseForeColor = True
        Me.BT_Sip1.Location = New System.Drawing.Point(1095, 36)
        Me.BT_Sip1.LookAndFeel.SkinName = "Lilian"
        Me.BT_Sip1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_Sip1.Name = "BT_Sip1"
        Me.BT_Sip1.Size = New System.Drawing.Size(120, 30)
        Me.BT_Sip1.TabIndex = 238
        Me.BT_Sip1.Text = "Oluştur"
        '
        'CB_Sip1
        '
        Me.CB_Sip1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Sip1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Sip1.Location = New System.Drawing.Point(1095, 8)
        Me.CB_Sip1.Name = "CB_Sip1"
        Me.CB_Sip1.Size = New System.Drawing.Size(120, 21)
        Me.CB_Sip1.TabIndex = 237
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(7, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(100, 23)
        Me.Label19.TabIndex = 235
        Me.Label19.Text = "Hareket Türleri"
        '
        'CbM_Sat2
        '
        Me.CbM_Sat2.AllowDrop = True
        Me.CbM_Sat2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sat2.BackColor = System.Drawing.Color.White
        Me.CbM_Sat2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sat2.Location = New System.Drawing.Point(113, 38)
        Me.CbM_Sat2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sat2.Name = "CbM_Sat2"
        Me.CbM_Sat2.Size = New System.Drawing.Size(275, 25)
        Me.CbM_Sat2.TabIndex = 234
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(1029, 6)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(60, 24)
        Me.CheckBox1.TabIndex = 217
        Me.CheckBox1.Text = "Yazdır"
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(10, 72)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1205, 247)
        Me.XGrid2.TabIndex = 216
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'HL_Cari2
        '
        Me.HL_Cari2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari2.BackColor = System.Drawing.Color.White
        Me.HL_Cari2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari2.Location = New System.Drawing.Point(403, 9)
        Me.HL_Cari2.Name = "HL_Cari2"
        Me.HL_Cari2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari2.Size = New System.Drawing.Size(504, 23)
        Me.HL_Cari2.TabIndex = 236
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CbMs2)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.BT_Sip2)
        Me.TabPage3.Controls.Add(Me.CB_Sip2)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.CbM_Sat3)
        Me.TabPage3.Controls.Add(Me.CheckBox2)
        Me.TabPage3.Controls.Add(Me.XGrid3)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.TbTarih1)
        Me.TabPage3.Controls.Add(Me.TbTarih2)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.HL_Cari3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1221, 325)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Satılmayanlar / Alınmayanlar"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(479, 33)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(411, 25)
        Me.CbMs2.TabIndex = 242
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(380, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 23)
        Me.Label22.TabIndex = 241
        Me.Label22.Text = "İşlem Deposu"
        '
        'BT_Sip2
        '
        Me.BT_Sip2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Sip2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.BT_Sip2.Appearance.Options.UseForeColor = True
        Me.BT_Sip2.Location = New System.Drawing.Point(1094, 30)
        Me.BT_Sip2.LookAndFeel.SkinName = "Lilian"
        Me.BT_Sip2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.BT_Sip2.Name = "BT_Sip2"
        Me.BT_Sip2.Size = New System.Drawing.Size(120, 30)
        Me.BT_Sip2.TabIndex = 240
        Me.BT_Sip2.Text = "Oluştur"
        '
        'CB_Sip2
        '
        Me.CB_Sip2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_Sip2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Sip2.Location = New System.Drawing.Point(1094, 3)
        Me.CB_Sip2.Name = "CB_Sip2"
        Me.CB_Sip2.Size = New System.Drawing.Size(120, 21)
        Me.CB_Sip2.TabIndex = 239
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 23)
        Me.Label20.TabIndex = 237
        Me.Label20.Text = "Hareket Türleri"
        '
        'CbM_Sat3
        '
        Me.CbM_Sat3.AllowDrop = True
        Me.CbM_Sat3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sat3.BackColor = System.Drawing.Color.White
        Me.CbM_Sat3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sat3.Location = New System.Drawing.Point(112, 31)
        Me.CbM_Sat3.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sat3.Name = "CbM_Sat3"
        Me.CbM_Sat3.Size = New System.Drawing.Size(262, 25)
        Me.CbM_Sat3.TabIndex = 236
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(1018, 4)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(60, 24)
        Me.CheckBox2.TabIndex = 218
        Me.CheckBox2.Text = "Yazdır"
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Location = New System.Drawing.Point(9, 66)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(1205, 250)
        Me.XGrid3.TabIndex = 216
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(7, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 23)
        Me.Label17.TabIndex = 213
        Me.Label17.Text = "Tarih Aralığı"
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(112, 5)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(98, 20)
        Me.TbTarih1.TabIndex = 212
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(216, 5)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(98, 20)
        Me.TbTarih2.TabIndex = 211
        '
        'HL_Cari3
        '
        Me.HL_Cari3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari3.BackColor = System.Drawing.Color.White
        Me.HL_Cari3.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari3.Location = New System.Drawing.Point(401, 5)
        Me.HL_Cari3.Name = "HL_Cari3"
        Me.HL_Cari3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari3.Size = New System.Drawing.Size(489, 23)
        Me.HL_Cari3.TabIndex = 210
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.SimpleButton1)
        Me.TabPage4.Controls.Add(Me.CbMs3)
        Me.TabPage4.Controls.Add(Me.Label23)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.CbMs4)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.TbTarih3)
        Me.TabPage4.Controls.Add(Me.TbTarih4)
        Me.TabPage4.Controls.Add(Me.XGrid4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1221, 325)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Sipariş Bilgileri"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(1102, 3)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(115, 34)
        Me.SimpleButton1.TabIndex = 250
        Me.SimpleButton1.Text = "Siparişleriı Bul"
        '
        'CbMs3
        '
        Me.CbMs3.AllowDrop = True
        Me.CbMs3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs3.BackColor = System.Drawing.Color.White
        Me.CbMs3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs3.Location = New System.Drawing.Point(637, 7)
        Me.CbMs3.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs3.Name = "CbMs3"
        Me.CbMs3.Size = New System.Drawing.Size(217, 25)
        Me.CbMs3.TabIndex = 249
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(556, 7)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 23)
        Me.Label23.TabIndex = 248
        Me.Label23.Text = "İşlem Deposu"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(251, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(78, 23)
        Me.Label24.TabIndex = 247
        Me.Label24.Text = "Sipariş Türleri"
        '
        'CbMs4
        '
        Me.CbMs4.AllowDrop = True
        Me.CbMs4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs4.BackColor = System.Drawing.Color.White
        Me.CbMs4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs4.Location = New System.Drawing.Point(333, 9)
        Me.CbMs4.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs4.Name = "CbMs4"
        Me.CbMs4.Size = New System.Drawing.Size(218, 25)
        Me.CbMs4.TabIndex = 246
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(7, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(66, 23)
        Me.Label25.TabIndex = 245
        Me.Label25.Text = "Tarih Aralığı"
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(75, 9)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(82, 20)
        Me.TbTarih3.TabIndex = 244
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(163, 9)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(82, 20)
        Me.TbTarih4.TabIndex = 243
        '
        'XGrid4
        '
        Me.XGrid4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Location = New System.Drawing.Point(3, 40)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(1215, 282)
        Me.XGrid4.TabIndex = 217
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.SimpleButton3)
        Me.TabPage5.Controls.Add(Me.XGrid5)
        Me.TabPage5.Controls.Add(Me.SimpleButton2)
        Me.TabPage5.Controls.Add(Me.CbMs5)
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.Label27)
        Me.TabPage5.Controls.Add(Me.CbMs6)
        Me.TabPage5.Controls.Add(Me.Label28)
        Me.TabPage5.Controls.Add(Me.TbTarih5)
        Me.TabPage5.Controls.Add(Me.TbTarih6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1221, 325)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Depo Transfer Bilgileri"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(1113, 3)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(104, 36)
        Me.SimpleButton3.TabIndex = 260
        Me.SimpleButton3.Text = "Gitmeyen Transferleri Bul"
        '
        'XGrid5
        '
        Me.XGrid5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid5.BackColor = System.Drawing.Color.White
        Me.XGrid5.DataSource = Nothing
        Me.XGrid5.Location = New System.Drawing.Point(3, 40)
        Me.XGrid5.Name = "XGrid5"
        Me.XGrid5.RowCount = 0
        Me.XGrid5.Size = New System.Drawing.Size(1215, 282)
        Me.XGrid5.TabIndex = 259
        Me.XGrid5.X_RowCount = 0
        Me.XGrid5.X_Secili_Satir = 0
        Me.XGrid5.X_Secili_Sutun = ""
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(1003, 3)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(104, 36)
        Me.SimpleButton2.TabIndex = 258
        Me.SimpleButton2.Text = "Giden Transferleri Bul"
        '
        'CbMs5
        '
        Me.CbMs5.AllowDrop = True
        Me.CbMs5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs5.BackColor = System.Drawing.Color.White
        Me.CbMs5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs5.Location = New System.Drawing.Point(650, 9)
        Me.CbMs5.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs5.Name = "CbMs5"
        Me.CbMs5.Size = New System.Drawing.Size(233, 25)
        Me.CbMs5.TabIndex = 257
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(564, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(80, 23)
        Me.Label26.TabIndex = 256
        Me.Label26.Text = "Çıkış Deposu"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(260, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(74, 23)
        Me.Label27.TabIndex = 255
        Me.Label27.Text = "Giriş Deposu"
        '
        'CbMs6
        '
        Me.CbMs6.AllowDrop = True
        Me.CbMs6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs6.BackColor = System.Drawing.Color.White
        Me.CbMs6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs6.Location = New System.Drawing.Point(339, 9)
        Me.CbMs6.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs6.Name = "CbMs6"
        Me.CbMs6.Size = New System.Drawing.Size(219, 25)
        Me.CbMs6.TabIndex = 254
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(7, 9)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 19)
        Me.Label28.TabIndex = 253
        Me.Label28.Text = "Tarih Aralığı"
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(78, 9)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(85, 20)
        Me.TbTarih5.TabIndex = 252
        '
        'TbTarih6
        '
        Me.TbTarih6.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih6.BackColor = System.Drawing.Color.White
        Me.TbTarih6.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih6.Location = New System.Drawing.Point(169, 9)
        Me.TbTarih6.Name = "TbTarih6"
        Me.TbTarih6.Size = New System.Drawing.Size(85, 20)
        Me.TbTarih6.TabIndex = 251
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.XGrid6)
        Me.TabPage6.Controls.Add(Me.CbMs10)
        Me.TabPage6.Controls.Add(Me.Label34)
        Me.TabPage6.Controls.Add(Me.Label33)
        Me.TabPage6.Controls.Add(Me.CbMs9)
        Me.TabPage6.Controls.Add(Me.SimpleButton4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1221, 325)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Alış ve İadeler"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'XGrid6
        '
        Me.XGrid6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid6.BackColor = System.Drawing.Color.White
        Me.XGrid6.DataSource = Nothing
        Me.XGrid6.Location = New System.Drawing.Point(8, 37)
        Me.XGrid6.Name = "XGrid6"
        Me.XGrid6.RowCount = 0
        Me.XGrid6.Size = New System.Drawing.Size(1205, 283)
        Me.XGrid6.TabIndex = 255
        Me.XGrid6.X_RowCount = 0
        Me.XGrid6.X_Secili_Satir = 0
        Me.XGrid6.X_Secili_Sutun = ""
        '
        'CbMs10
        '
        Me.CbMs10.AllowDrop = True
        Me.CbMs10.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs10.BackColor = System.Drawing.Color.White
        Me.CbMs10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs10.Location = New System.Drawing.Point(578, 7)
        Me.CbMs10.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs10.Name = "CbMs10"
        Me.CbMs10.Size = New System.Drawing.Size(349, 25)
        Me.CbMs10.TabIndex = 254
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(472, 7)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(80, 25)
        Me.Label34.TabIndex = 253
        Me.Label34.Text = "Alış Deposu"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(11, 7)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 23)
        Me.Label33.TabIndex = 252
        Me.Label33.Text = "Alış Türleri"
        '
        'CbMs9
        '
        Me.CbMs9.AllowDrop = True
        Me.CbMs9.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs9.BackColor = System.Drawing.Color.White
        Me.CbMs9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs9.Location = New System.Drawing.Point(117, 7)
        Me.CbMs9.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs9.Name = "CbMs9"
        Me.CbMs9.Size = New System.Drawing.Size(349, 25)
        Me.CbMs9.TabIndex = 251
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Image = CType(resources.GetObject("SimpleButton4.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(1098, 3)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(110, 31)
        Me.SimpleButton4.TabIndex = 245
        Me.SimpleButton4.Text = "Hareketleri Bul"
        '
        'ContextMenu2
        '
        Me.ContextMenu2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SU_MenuItem7, Me.SU_MenuItem8, Me.SU_MenuItem9})
        '
        'SU_MenuItem7
        '
        Me.SU_MenuItem7.Index = 0
        Me.SU_MenuItem7.Text = "Stok Hareket Listesi"
        '
        'SU_MenuItem8
        '
        Me.SU_MenuItem8.Index = 1
        Me.SU_MenuItem8.Text = "Sipariş Hareket Listesi"
        '
        'SU_MenuItem9
        '
        Me.SU_MenuItem9.Index = 2
        Me.SU_MenuItem9.Text = "Sorulan Ürünler Listesi"
        '
        'SGruplar1
        '
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(18, 146)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(385, 100)
        Me.SGruplar1.TabIndex = 178
        '
        'HL_Cari1
        '
        Me.HL_Cari1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_Cari1.BackColor = System.Drawing.Color.White
        Me.HL_Cari1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_Cari1.Location = New System.Drawing.Point(204, 8)
        Me.HL_Cari1.Name = "HL_Cari1"
        Me.HL_Cari1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_Cari1.Size = New System.Drawing.Size(936, 23)
        Me.HL_Cari1.TabIndex = 20
        '
        'CbM_Depo_Cik
        '
        Me.CbM_Depo_Cik.AllowDrop = True
        Me.CbM_Depo_Cik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Depo_Cik.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Depo_Cik.BackColor = System.Drawing.Color.White
        Me.CbM_Depo_Cik.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Depo_Cik.Location = New System.Drawing.Point(941, 65)
        Me.CbM_Depo_Cik.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Depo_Cik.Name = "CbM_Depo_Cik"
        Me.CbM_Depo_Cik.Size = New System.Drawing.Size(281, 25)
        Me.CbM_Depo_Cik.TabIndex = 237
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(796, 66)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(139, 23)
        Me.Label29.TabIndex = 238
        Me.Label29.Text = "Transfer Giriş Deposu"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CbMs7)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Ttextbox1)
        Me.Panel1.Controls.Add(Me.CbM_Depo_Cik)
        Me.Panel1.Controls.Add(Me.Ttextbox2)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.CbM_Depo)
        Me.Panel1.Controls.Add(Me.HL_Cari1)
        Me.Panel1.Controls.Add(Me.CbM_Al)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.CbM_Sat)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Pnl_yazarYayin)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.CB_IS_SUBE)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.CbM_Sube)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.SGruplar1)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1230, 250)
        Me.Panel1.TabIndex = 239
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SimpleButton5)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button8)
        Me.Panel2.Controls.Add(Me.B_CIK)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 611)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1230, 41)
        Me.Panel2.TabIndex = 240
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Image = My.Resources.Resources.ekle
        Me.SimpleButton5.Location = New System.Drawing.Point(662, 4)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(132, 32)
        Me.SimpleButton5.TabIndex = 199
        Me.SimpleButton5.Text = "Sorulan Ürünler"
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Gray
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 250)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1230, 10)
        Me.Splitter1.TabIndex = 242
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TabControl1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 260)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1230, 351)
        Me.Panel3.TabIndex = 243
        '
        'CbMs7
        '
        Me.CbMs7.AllowDrop = True
        Me.CbMs7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs7.BackColor = System.Drawing.Color.White
        Me.CbMs7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs7.Location = New System.Drawing.Point(490, 221)
        Me.CbMs7.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs7.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs7.Name = "CbMs7"
        Me.CbMs7.Size = New System.Drawing.Size(732, 25)
        Me.CbMs7.TabIndex = 240
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label30.Location = New System.Drawing.Point(408, 221)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(79, 20)
        Me.Label30.TabIndex = 239
        Me.Label30.Text = "Öznitelik"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rapor_caristok
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1230, 652)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "rapor_caristok"
        Me.Text = "Cari Stok Hareket Detayları"
        Me.Pnl_yazarYayin.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
