<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BaBsBey
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BaBsBey))
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.DuzSM = New System.Windows.Forms.RadioButton()
        Me.DuzMukellef = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.BilYMM = New System.Windows.Forms.RadioButton()
        Me.BilSMM = New System.Windows.Forms.RadioButton()
        Me.BilSM = New System.Windows.Forms.RadioButton()
        Me.BilMukellef = New System.Windows.Forms.RadioButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.İdari = New System.Windows.Forms.GroupBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CmbAY = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Svfl = New System.Windows.Forms.SaveFileDialog()
        Me.XGBA = New eyaz.XGrid()
        Me.XGBS = New eyaz.XGrid()
        Me.FTel7 = New eyaz.Tmetin()
        Me.FBKod = New eyaz.Tmetin()
        Me.FTCKimlik = New eyaz.Tmetin()
        Me.FVN = New eyaz.Tmetin()
        Me.FMail = New eyaz.Tmetin()
        Me.FUnvan1 = New eyaz.Tmetin()
        Me.FTSicil = New eyaz.Tmetin()
        Me.FUnvan2 = New eyaz.Tmetin()
        Me.DuzTC = New eyaz.Tmetin()
        Me.DuzTel = New eyaz.Tmetin()
        Me.DuzUnv2 = New eyaz.Tmetin()
        Me.DuzTKod = New eyaz.Tmetin()
        Me.DuzTsic = New eyaz.Tmetin()
        Me.DuzVn = New eyaz.Tmetin()
        Me.DuzUnv = New eyaz.Tmetin()
        Me.DuzEposta = New eyaz.Tmetin()
        Me.GonTC = New eyaz.Tmetin()
        Me.GonTel = New eyaz.Tmetin()
        Me.GonUnv2 = New eyaz.Tmetin()
        Me.GonTKod = New eyaz.Tmetin()
        Me.GonTSic = New eyaz.Tmetin()
        Me.GonVn = New eyaz.Tmetin()
        Me.GonUnv = New eyaz.Tmetin()
        Me.GonEposta = New eyaz.Tmetin()
        Me.YMMTC = New eyaz.Tmetin()
        Me.YMMTel = New eyaz.Tmetin()
        Me.YMMUnv2 = New eyaz.Tmetin()
        Me.YMMTKod = New eyaz.Tmetin()
        Me.YMMTSic = New eyaz.Tmetin()
        Me.YMMVn = New eyaz.Tmetin()
        Me.YMMUnv = New eyaz.Tmetin()
        Me.YMMEPosta = New eyaz.Tmetin()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Tyil = New eyaz.Tsayi()
        Me.VDKod = New eyaz.Tmetin()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.İdari.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1023, 6)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 36)
        Me.Button6.TabIndex = 10
        Me.Button6.Tag = "0"
        Me.Button6.Text = "Kapat"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseFont = True
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(696, 6)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 36)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "&Yazdır"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(1046, 83)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 116)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "&Bul"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 552)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1130, 46)
        Me.Panel1.TabIndex = 175
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton2.Location = New System.Drawing.Point(805, 6)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(100, 36)
        Me.SimpleButton2.TabIndex = 9
        Me.SimpleButton2.Text = "E&xcel Aktar"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton1.Location = New System.Drawing.Point(914, 6)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(100, 36)
        Me.SimpleButton1.TabIndex = 9
        Me.SimpleButton1.Text = "XML Kaydet"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton3.Location = New System.Drawing.Point(8, 6)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(100, 32)
        Me.SimpleButton3.TabIndex = 9
        Me.SimpleButton3.Text = "&Kaydet"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(16, 154)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(284, 17)
        Me.CheckBox3.TabIndex = 5
        Me.CheckBox3.Text = "BA bildiriminde beyan edilecek bilgim bulunmamaktadır."
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.TabControl2)
        Me.Panel2.Controls.Add(Me.İdari)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1130, 202)
        Me.Panel2.TabIndex = 176
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Location = New System.Drawing.Point(330, 2)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(662, 196)
        Me.TabControl2.TabIndex = 220
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.FTel7)
        Me.TabPage3.Controls.Add(Me.FBKod)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.FTCKimlik)
        Me.TabPage3.Controls.Add(Me.FVN)
        Me.TabPage3.Controls.Add(Me.FMail)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.FUnvan1)
        Me.TabPage3.Controls.Add(Me.FTSicil)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.FUnvan2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(654, 170)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Mükellef Bilgileri"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(335, 12)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "T.C. Kimlik No"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Vergi Numarası"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(335, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "İrtibat Telefonu"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Ünvanı (Soaydı)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(335, 66)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "E-posta Adresi"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Ünvanı (Adı)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(335, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Ticaret Sicil No"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label30)
        Me.TabPage4.Controls.Add(Me.DuzSM)
        Me.TabPage4.Controls.Add(Me.DuzMukellef)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.DuzTC)
        Me.TabPage4.Controls.Add(Me.DuzTel)
        Me.TabPage4.Controls.Add(Me.DuzUnv2)
        Me.TabPage4.Controls.Add(Me.DuzTKod)
        Me.TabPage4.Controls.Add(Me.DuzTsic)
        Me.TabPage4.Controls.Add(Me.DuzVn)
        Me.TabPage4.Controls.Add(Me.DuzUnv)
        Me.TabPage4.Controls.Add(Me.DuzEposta)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(654, 170)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Bildirimi Düzenleyen Mükellef /SM/SMM"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(335, 12)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(74, 13)
        Me.Label30.TabIndex = 174
        Me.Label30.Text = "T.C. Kimlik No"
        '
        'DuzSM
        '
        Me.DuzSM.AutoSize = True
        Me.DuzSM.Location = New System.Drawing.Point(437, 114)
        Me.DuzSM.Name = "DuzSM"
        Me.DuzSM.Size = New System.Drawing.Size(63, 17)
        Me.DuzSM.TabIndex = 173
        Me.DuzSM.Text = "Temsilci"
        Me.DuzSM.UseVisualStyleBackColor = True
        '
        'DuzMukellef
        '
        Me.DuzMukellef.AutoSize = True
        Me.DuzMukellef.Location = New System.Drawing.Point(338, 114)
        Me.DuzMukellef.Name = "DuzMukellef"
        Me.DuzMukellef.Size = New System.Drawing.Size(59, 17)
        Me.DuzMukellef.TabIndex = 173
        Me.DuzMukellef.Text = "Kendisi"
        Me.DuzMukellef.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Vergi Numarası"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(335, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Ticaret Sicil No"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 66)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(65, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Ünvanı (Adı)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(335, 93)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "İrtibat Telefonu"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(335, 66)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "E-posta Adresi"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(82, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Ünvanı (Soaydı)"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label31)
        Me.TabPage6.Controls.Add(Me.BilYMM)
        Me.TabPage6.Controls.Add(Me.BilSMM)
        Me.TabPage6.Controls.Add(Me.BilSM)
        Me.TabPage6.Controls.Add(Me.BilMukellef)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label24)
        Me.TabPage6.Controls.Add(Me.Label25)
        Me.TabPage6.Controls.Add(Me.Label26)
        Me.TabPage6.Controls.Add(Me.Label27)
        Me.TabPage6.Controls.Add(Me.Label28)
        Me.TabPage6.Controls.Add(Me.GonTC)
        Me.TabPage6.Controls.Add(Me.GonTel)
        Me.TabPage6.Controls.Add(Me.GonUnv2)
        Me.TabPage6.Controls.Add(Me.GonTKod)
        Me.TabPage6.Controls.Add(Me.GonTSic)
        Me.TabPage6.Controls.Add(Me.GonVn)
        Me.TabPage6.Controls.Add(Me.GonUnv)
        Me.TabPage6.Controls.Add(Me.GonEposta)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(654, 170)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Bildirmi Gönderden Mükellef / SM/SMM/YMM"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(335, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(74, 13)
        Me.Label31.TabIndex = 191
        Me.Label31.Text = "T.C. Kimlik No"
        '
        'BilYMM
        '
        Me.BilYMM.AutoSize = True
        Me.BilYMM.Location = New System.Drawing.Point(596, 112)
        Me.BilYMM.Name = "BilYMM"
        Me.BilYMM.Size = New System.Drawing.Size(50, 17)
        Me.BilYMM.TabIndex = 190
        Me.BilYMM.Text = "YMM"
        Me.BilYMM.UseVisualStyleBackColor = True
        '
        'BilSMM
        '
        Me.BilSMM.AutoSize = True
        Me.BilSMM.Location = New System.Drawing.Point(512, 112)
        Me.BilSMM.Name = "BilSMM"
        Me.BilSMM.Size = New System.Drawing.Size(50, 17)
        Me.BilSMM.TabIndex = 190
        Me.BilSMM.Text = "SMM"
        Me.BilSMM.UseVisualStyleBackColor = True
        '
        'BilSM
        '
        Me.BilSM.AutoSize = True
        Me.BilSM.Location = New System.Drawing.Point(437, 114)
        Me.BilSM.Name = "BilSM"
        Me.BilSM.Size = New System.Drawing.Size(41, 17)
        Me.BilSM.TabIndex = 189
        Me.BilSM.Text = "SM"
        Me.BilSM.UseVisualStyleBackColor = True
        '
        'BilMukellef
        '
        Me.BilMukellef.AutoSize = True
        Me.BilMukellef.Location = New System.Drawing.Point(338, 114)
        Me.BilMukellef.Name = "BilMukellef"
        Me.BilMukellef.Size = New System.Drawing.Size(65, 17)
        Me.BilMukellef.TabIndex = 188
        Me.BilMukellef.Text = "Mükellef"
        Me.BilMukellef.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(78, 13)
        Me.Label23.TabIndex = 180
        Me.Label23.Text = "Vergi Numarası"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(335, 39)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 13)
        Me.Label24.TabIndex = 178
        Me.Label24.Text = "Ticaret Sicil No"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 13)
        Me.Label25.TabIndex = 174
        Me.Label25.Text = "Ünvanı (Adı)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(335, 93)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 177
        Me.Label26.Text = "İrtibat Telefonu"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(335, 66)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 13)
        Me.Label27.TabIndex = 175
        Me.Label27.Text = "E-posta Adresi"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 39)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(82, 13)
        Me.Label28.TabIndex = 179
        Me.Label28.Text = "Ünvanı (Soaydı)"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label32)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.Label22)
        Me.TabPage5.Controls.Add(Me.YMMTC)
        Me.TabPage5.Controls.Add(Me.YMMTel)
        Me.TabPage5.Controls.Add(Me.YMMUnv2)
        Me.TabPage5.Controls.Add(Me.YMMTKod)
        Me.TabPage5.Controls.Add(Me.YMMTSic)
        Me.TabPage5.Controls.Add(Me.YMMVn)
        Me.TabPage5.Controls.Add(Me.YMMUnv)
        Me.TabPage5.Controls.Add(Me.YMMEPosta)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(654, 170)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Yeminli Mali Müşavir"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(335, 12)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(74, 13)
        Me.Label32.TabIndex = 186
        Me.Label32.Text = "T.C. Kimlik No"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 173
        Me.Label7.Text = "Vergi Numarası"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(335, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "Ticaret Sicil No"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 66)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 13)
        Me.Label9.TabIndex = 175
        Me.Label9.Text = "Ünvanı (Adı)"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(335, 93)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 176
        Me.Label20.Text = "İrtibat Telefonu"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(335, 66)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(75, 13)
        Me.Label21.TabIndex = 178
        Me.Label21.Text = "E-posta Adresi"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 39)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 13)
        Me.Label22.TabIndex = 179
        Me.Label22.Text = "Ünvanı (Soaydı)"
        '
        'İdari
        '
        Me.İdari.Controls.Add(Me.CheckBox4)
        Me.İdari.Controls.Add(Me.CheckBox3)
        Me.İdari.Controls.Add(Me.TbTarih2)
        Me.İdari.Controls.Add(Me.TbTarih1)
        Me.İdari.Controls.Add(Me.Tsayi1)
        Me.İdari.Controls.Add(Me.Tyil)
        Me.İdari.Controls.Add(Me.CmbAY)
        Me.İdari.Controls.Add(Me.VDKod)
        Me.İdari.Controls.Add(Me.Label3)
        Me.İdari.Controls.Add(Me.Label13)
        Me.İdari.Controls.Add(Me.Label2)
        Me.İdari.Controls.Add(Me.Label1)
        Me.İdari.ForeColor = System.Drawing.Color.Black
        Me.İdari.Location = New System.Drawing.Point(0, 0)
        Me.İdari.Name = "İdari"
        Me.İdari.Size = New System.Drawing.Size(326, 199)
        Me.İdari.TabIndex = 0
        Me.İdari.TabStop = False
        Me.İdari.Text = "İdari Bilgiler "
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(16, 174)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(284, 17)
        Me.CheckBox4.TabIndex = 6
        Me.CheckBox4.Text = "BS bildiriminde beyan edilecek bilgim bulunmamaktadır."
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CmbAY
        '
        Me.CmbAY.FormattingEnabled = True
        Me.CmbAY.Location = New System.Drawing.Point(101, 47)
        Me.CmbAY.Name = "CmbAY"
        Me.CmbAY.Size = New System.Drawing.Size(107, 21)
        Me.CmbAY.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "KDV Hariç tutar alt sınırı"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "İşlem Tarihi"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Ay  /  Yıl "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vergi Dairesi"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.gib_logo
        Me.PictureBox1.Location = New System.Drawing.Point(992, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(135, 81)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 219
        Me.PictureBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(-1, 205)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1131, 348)
        Me.TabControl1.TabIndex = 177
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGBA)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1123, 322)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "BA Listesi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.XGBS)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1123, 322)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "BS Listesi"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'XGBA
        '
        Me.XGBA.BackColor = System.Drawing.Color.White
        Me.XGBA.DataSource = Nothing
        Me.XGBA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGBA.Location = New System.Drawing.Point(3, 3)
        Me.XGBA.Name = "XGBA"
        Me.XGBA.RowCount = 0
        Me.XGBA.Size = New System.Drawing.Size(1117, 316)
        Me.XGBA.TabIndex = 168
        Me.XGBA.X_RowCount = 0
        Me.XGBA.X_Secili_Satir = 0
        Me.XGBA.X_Secili_Sutun = ""
        '
        'XGBS
        '
        Me.XGBS.BackColor = System.Drawing.Color.White
        Me.XGBS.DataSource = Nothing
        Me.XGBS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGBS.Location = New System.Drawing.Point(3, 3)
        Me.XGBS.Name = "XGBS"
        Me.XGBS.RowCount = 0
        Me.XGBS.Size = New System.Drawing.Size(1117, 316)
        Me.XGBS.TabIndex = 169
        Me.XGBS.X_RowCount = 0
        Me.XGBS.X_Secili_Satir = 0
        Me.XGBS.X_Secili_Sutun = ""
        '
        'FTel7
        '
        Me.FTel7.BackColor = System.Drawing.Color.White
        Me.FTel7.Location = New System.Drawing.Point(479, 86)
        Me.FTel7.Name = "FTel7"
        Me.FTel7.Size = New System.Drawing.Size(167, 22)
        Me.FTel7.TabIndex = 6
        '
        'FBKod
        '
        Me.FBKod.BackColor = System.Drawing.Color.White
        Me.FBKod.Location = New System.Drawing.Point(434, 86)
        Me.FBKod.Name = "FBKod"
        Me.FBKod.Size = New System.Drawing.Size(43, 22)
        Me.FBKod.TabIndex = 5
        '
        'FTCKimlik
        '
        Me.FTCKimlik.BackColor = System.Drawing.Color.White
        Me.FTCKimlik.Location = New System.Drawing.Point(434, 5)
        Me.FTCKimlik.Name = "FTCKimlik"
        Me.FTCKimlik.Size = New System.Drawing.Size(212, 22)
        Me.FTCKimlik.TabIndex = 0
        '
        'FVN
        '
        Me.FVN.BackColor = System.Drawing.Color.White
        Me.FVN.Location = New System.Drawing.Point(105, 5)
        Me.FVN.Name = "FVN"
        Me.FVN.Size = New System.Drawing.Size(212, 22)
        Me.FVN.TabIndex = 0
        '
        'FMail
        '
        Me.FMail.BackColor = System.Drawing.Color.White
        Me.FMail.Location = New System.Drawing.Point(434, 59)
        Me.FMail.Name = "FMail"
        Me.FMail.Size = New System.Drawing.Size(212, 22)
        Me.FMail.TabIndex = 4
        '
        'FUnvan1
        '
        Me.FUnvan1.BackColor = System.Drawing.Color.White
        Me.FUnvan1.Location = New System.Drawing.Point(105, 32)
        Me.FUnvan1.Name = "FUnvan1"
        Me.FUnvan1.Size = New System.Drawing.Size(212, 22)
        Me.FUnvan1.TabIndex = 1
        '
        'FTSicil
        '
        Me.FTSicil.BackColor = System.Drawing.Color.White
        Me.FTSicil.Location = New System.Drawing.Point(434, 32)
        Me.FTSicil.Name = "FTSicil"
        Me.FTSicil.Size = New System.Drawing.Size(212, 22)
        Me.FTSicil.TabIndex = 3
        '
        'FUnvan2
        '
        Me.FUnvan2.BackColor = System.Drawing.Color.White
        Me.FUnvan2.Location = New System.Drawing.Point(105, 59)
        Me.FUnvan2.Name = "FUnvan2"
        Me.FUnvan2.Size = New System.Drawing.Size(212, 22)
        Me.FUnvan2.TabIndex = 2
        '
        'DuzTC
        '
        Me.DuzTC.BackColor = System.Drawing.Color.White
        Me.DuzTC.Location = New System.Drawing.Point(434, 5)
        Me.DuzTC.Name = "DuzTC"
        Me.DuzTC.Size = New System.Drawing.Size(212, 22)
        Me.DuzTC.TabIndex = 175
        '
        'DuzTel
        '
        Me.DuzTel.BackColor = System.Drawing.Color.White
        Me.DuzTel.Location = New System.Drawing.Point(479, 86)
        Me.DuzTel.Name = "DuzTel"
        Me.DuzTel.Size = New System.Drawing.Size(167, 22)
        Me.DuzTel.TabIndex = 6
        '
        'DuzUnv2
        '
        Me.DuzUnv2.BackColor = System.Drawing.Color.White
        Me.DuzUnv2.Location = New System.Drawing.Point(105, 59)
        Me.DuzUnv2.Name = "DuzUnv2"
        Me.DuzUnv2.Size = New System.Drawing.Size(212, 22)
        Me.DuzUnv2.TabIndex = 2
        '
        'DuzTKod
        '
        Me.DuzTKod.BackColor = System.Drawing.Color.White
        Me.DuzTKod.Location = New System.Drawing.Point(434, 86)
        Me.DuzTKod.Name = "DuzTKod"
        Me.DuzTKod.Size = New System.Drawing.Size(43, 22)
        Me.DuzTKod.TabIndex = 5
        '
        'DuzTsic
        '
        Me.DuzTsic.BackColor = System.Drawing.Color.White
        Me.DuzTsic.Location = New System.Drawing.Point(434, 32)
        Me.DuzTsic.Name = "DuzTsic"
        Me.DuzTsic.Size = New System.Drawing.Size(212, 22)
        Me.DuzTsic.TabIndex = 3
        '
        'DuzVn
        '
        Me.DuzVn.BackColor = System.Drawing.Color.White
        Me.DuzVn.Location = New System.Drawing.Point(105, 5)
        Me.DuzVn.Name = "DuzVn"
        Me.DuzVn.Size = New System.Drawing.Size(212, 22)
        Me.DuzVn.TabIndex = 0
        '
        'DuzUnv
        '
        Me.DuzUnv.BackColor = System.Drawing.Color.White
        Me.DuzUnv.Location = New System.Drawing.Point(105, 32)
        Me.DuzUnv.Name = "DuzUnv"
        Me.DuzUnv.Size = New System.Drawing.Size(212, 22)
        Me.DuzUnv.TabIndex = 1
        '
        'DuzEposta
        '
        Me.DuzEposta.BackColor = System.Drawing.Color.White
        Me.DuzEposta.Location = New System.Drawing.Point(434, 59)
        Me.DuzEposta.Name = "DuzEposta"
        Me.DuzEposta.Size = New System.Drawing.Size(212, 22)
        Me.DuzEposta.TabIndex = 4
        '
        'GonTC
        '
        Me.GonTC.BackColor = System.Drawing.Color.White
        Me.GonTC.Location = New System.Drawing.Point(434, 5)
        Me.GonTC.Name = "GonTC"
        Me.GonTC.Size = New System.Drawing.Size(212, 22)
        Me.GonTC.TabIndex = 192
        '
        'GonTel
        '
        Me.GonTel.BackColor = System.Drawing.Color.White
        Me.GonTel.Location = New System.Drawing.Point(479, 86)
        Me.GonTel.Name = "GonTel"
        Me.GonTel.Size = New System.Drawing.Size(167, 22)
        Me.GonTel.TabIndex = 186
        '
        'GonUnv2
        '
        Me.GonUnv2.BackColor = System.Drawing.Color.White
        Me.GonUnv2.Location = New System.Drawing.Point(105, 59)
        Me.GonUnv2.Name = "GonUnv2"
        Me.GonUnv2.Size = New System.Drawing.Size(212, 22)
        Me.GonUnv2.TabIndex = 182
        '
        'GonTKod
        '
        Me.GonTKod.BackColor = System.Drawing.Color.White
        Me.GonTKod.Location = New System.Drawing.Point(434, 86)
        Me.GonTKod.Name = "GonTKod"
        Me.GonTKod.Size = New System.Drawing.Size(43, 22)
        Me.GonTKod.TabIndex = 185
        '
        'GonTSic
        '
        Me.GonTSic.BackColor = System.Drawing.Color.White
        Me.GonTSic.Location = New System.Drawing.Point(434, 32)
        Me.GonTSic.Name = "GonTSic"
        Me.GonTSic.Size = New System.Drawing.Size(212, 22)
        Me.GonTSic.TabIndex = 183
        '
        'GonVn
        '
        Me.GonVn.BackColor = System.Drawing.Color.White
        Me.GonVn.Location = New System.Drawing.Point(105, 5)
        Me.GonVn.Name = "GonVn"
        Me.GonVn.Size = New System.Drawing.Size(212, 22)
        Me.GonVn.TabIndex = 176
        '
        'GonUnv
        '
        Me.GonUnv.BackColor = System.Drawing.Color.White
        Me.GonUnv.Location = New System.Drawing.Point(105, 32)
        Me.GonUnv.Name = "GonUnv"
        Me.GonUnv.Size = New System.Drawing.Size(212, 22)
        Me.GonUnv.TabIndex = 181
        '
        'GonEposta
        '
        Me.GonEposta.BackColor = System.Drawing.Color.White
        Me.GonEposta.Location = New System.Drawing.Point(434, 59)
        Me.GonEposta.Name = "GonEposta"
        Me.GonEposta.Size = New System.Drawing.Size(212, 22)
        Me.GonEposta.TabIndex = 184
        '
        'YMMTC
        '
        Me.YMMTC.BackColor = System.Drawing.Color.White
        Me.YMMTC.Location = New System.Drawing.Point(434, 5)
        Me.YMMTC.Name = "YMMTC"
        Me.YMMTC.Size = New System.Drawing.Size(212, 22)
        Me.YMMTC.TabIndex = 187
        '
        'YMMTel
        '
        Me.YMMTel.BackColor = System.Drawing.Color.White
        Me.YMMTel.Location = New System.Drawing.Point(479, 86)
        Me.YMMTel.Name = "YMMTel"
        Me.YMMTel.Size = New System.Drawing.Size(167, 22)
        Me.YMMTel.TabIndex = 185
        '
        'YMMUnv2
        '
        Me.YMMUnv2.BackColor = System.Drawing.Color.White
        Me.YMMUnv2.Location = New System.Drawing.Point(105, 59)
        Me.YMMUnv2.Name = "YMMUnv2"
        Me.YMMUnv2.Size = New System.Drawing.Size(212, 22)
        Me.YMMUnv2.TabIndex = 181
        '
        'YMMTKod
        '
        Me.YMMTKod.BackColor = System.Drawing.Color.White
        Me.YMMTKod.Location = New System.Drawing.Point(434, 86)
        Me.YMMTKod.Name = "YMMTKod"
        Me.YMMTKod.Size = New System.Drawing.Size(43, 22)
        Me.YMMTKod.TabIndex = 184
        '
        'YMMTSic
        '
        Me.YMMTSic.BackColor = System.Drawing.Color.White
        Me.YMMTSic.Location = New System.Drawing.Point(434, 32)
        Me.YMMTSic.Name = "YMMTSic"
        Me.YMMTSic.Size = New System.Drawing.Size(212, 22)
        Me.YMMTSic.TabIndex = 182
        '
        'YMMVn
        '
        Me.YMMVn.BackColor = System.Drawing.Color.White
        Me.YMMVn.Location = New System.Drawing.Point(105, 5)
        Me.YMMVn.Name = "YMMVn"
        Me.YMMVn.Size = New System.Drawing.Size(212, 22)
        Me.YMMVn.TabIndex = 177
        '
        'YMMUnv
        '
        Me.YMMUnv.BackColor = System.Drawing.Color.White
        Me.YMMUnv.Location = New System.Drawing.Point(105, 32)
        Me.YMMUnv.Name = "YMMUnv"
        Me.YMMUnv.Size = New System.Drawing.Size(212, 22)
        Me.YMMUnv.TabIndex = 180
        '
        'YMMEPosta
        '
        Me.YMMEPosta.BackColor = System.Drawing.Color.White
        Me.YMMEPosta.Location = New System.Drawing.Point(434, 59)
        Me.YMMEPosta.Name = "YMMEPosta"
        Me.YMMEPosta.Size = New System.Drawing.Size(212, 22)
        Me.YMMEPosta.TabIndex = 183
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.Black
        Me.TbTarih2.Location = New System.Drawing.Point(213, 75)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(107, 23)
        Me.TbTarih2.TabIndex = 4
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.Black
        Me.TbTarih1.Location = New System.Drawing.Point(101, 74)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(107, 23)
        Me.TbTarih1.TabIndex = 3
        '
        'Tsayi1
        '
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Location = New System.Drawing.Point(213, 101)
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.Size = New System.Drawing.Size(107, 22)
        Me.Tsayi1.TabIndex = 2
        '
        'Tyil
        '
        Me.Tyil.BackColor = System.Drawing.Color.White
        Me.Tyil.Location = New System.Drawing.Point(213, 47)
        Me.Tyil.Name = "Tyil"
        Me.Tyil.Size = New System.Drawing.Size(107, 22)
        Me.Tyil.TabIndex = 2
        '
        'VDKod
        '
        Me.VDKod.BackColor = System.Drawing.Color.White
        Me.VDKod.Location = New System.Drawing.Point(101, 19)
        Me.VDKod.Name = "VDKod"
        Me.VDKod.Size = New System.Drawing.Size(219, 22)
        Me.VDKod.TabIndex = 0
        '
        'BaBsBey
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1130, 598)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "BaBsBey"
        Me.Text = "BA - BS  Beyanı"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.İdari.ResumeLayout(False)
        Me.İdari.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents İdari As System.Windows.Forms.GroupBox
    Friend WithEvents VDKod As eyaz.Tmetin
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbAY As System.Windows.Forms.ComboBox
    Friend WithEvents Tyil As eyaz.Tsayi
    Friend WithEvents FBKod As eyaz.Tmetin
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents FMail As eyaz.Tmetin
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents FTSicil As eyaz.Tmetin
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FUnvan2 As eyaz.Tmetin
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FUnvan1 As eyaz.Tmetin
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FVN As eyaz.Tmetin
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents FTel7 As eyaz.Tmetin
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents XGBA As eyaz.XGrid
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents XGBS As eyaz.XGrid
    Friend WithEvents DuzTel As eyaz.Tmetin
    Friend WithEvents DuzUnv2 As eyaz.Tmetin
    Friend WithEvents DuzTKod As eyaz.Tmetin
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DuzVn As eyaz.Tmetin
    Friend WithEvents DuzEposta As eyaz.Tmetin
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DuzUnv As eyaz.Tmetin
    Friend WithEvents DuzTsic As eyaz.Tmetin
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents YMMTel As eyaz.Tmetin
    Friend WithEvents YMMUnv2 As eyaz.Tmetin
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents YMMTKod As eyaz.Tmetin
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents YMMTSic As eyaz.Tmetin
    Friend WithEvents YMMVn As eyaz.Tmetin
    Friend WithEvents YMMUnv As eyaz.Tmetin
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents YMMEPosta As eyaz.Tmetin
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents DuzSM As System.Windows.Forms.RadioButton
    Friend WithEvents DuzMukellef As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents BilYMM As System.Windows.Forms.RadioButton
    Friend WithEvents BilSMM As System.Windows.Forms.RadioButton
    Friend WithEvents BilSM As System.Windows.Forms.RadioButton
    Friend WithEvents BilMukellef As System.Windows.Forms.RadioButton
    Friend WithEvents GonTel As eyaz.Tmetin
    Friend WithEvents GonUnv2 As eyaz.Tmetin
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GonTKod As eyaz.Tmetin
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GonTSic As eyaz.Tmetin
    Friend WithEvents GonVn As eyaz.Tmetin
    Friend WithEvents GonUnv As eyaz.Tmetin
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GonEposta As eyaz.Tmetin
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents FTCKimlik As eyaz.Tmetin
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents DuzTC As eyaz.Tmetin
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GonTC As eyaz.Tmetin
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents YMMTC As eyaz.Tmetin
    Friend WithEvents Svfl As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
