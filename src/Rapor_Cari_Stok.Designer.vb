<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rapor_Cari_Stok
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rapor_Cari_Stok))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TbTarih7 = New eyaz.TbTarih()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.SGruplar2 = New SGruplar()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.HL_LISTE4 = New HL_LISTE()
        Me.HL_LISTE5 = New HL_LISTE()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.HL_LISTE6 = New HL_LISTE()
        Me.CbMs1 = New eyaz.CbMs()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CbMs4 = New eyaz.CbMs()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.XGrid1 = New eyaz.XGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid2 = New eyaz.XGrid()
        Me.CbMs2 = New eyaz.CbMs()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CbMs3 = New eyaz.CbMs()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbTarih3 = New eyaz.TbTarih()
        Me.TbTarih4 = New eyaz.TbTarih()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SGruplar1 = New SGruplar()
        Me.HL_LISTE3 = New HL_LISTE()
        Me.HL_LISTE2 = New HL_LISTE()
        Me.HL_LISTE1 = New HL_LISTE()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.CbMs5 = New eyaz.CbMs()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CbMs6 = New eyaz.CbMs()
        Me.XGrid3 = New eyaz.XGrid()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.TbTarih6 = New eyaz.TbTarih()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.XGrid4 = New eyaz.XGrid()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.CbMs7 = New eyaz.CbMs()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CbMs8 = New eyaz.CbMs()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.TbTarih7)
        Me.Panel1.Controls.Add(Me.SimpleButton8)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 548)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1134, 41)
        Me.Panel1.TabIndex = 1
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(333, 5)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(340, 28)
        Me.ComboBox1.TabIndex = 225
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(229, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 21)
        Me.Label18.TabIndex = 224
        Me.Label18.Text = "Sipariş Deposu"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(29, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 21)
        Me.Label17.TabIndex = 222
        Me.Label17.Text = "Sipariş Tarihi"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbTarih7
        '
        Me.TbTarih7.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih7.BackColor = System.Drawing.Color.White
        Me.TbTarih7.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih7.Location = New System.Drawing.Point(115, 8)
        Me.TbTarih7.Name = "TbTarih7"
        Me.TbTarih7.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih7.TabIndex = 223
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Location = New System.Drawing.Point(689, 2)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(143, 35)
        Me.SimpleButton8.TabIndex = 216
        Me.SimpleButton8.Text = "Alınan Sipariş Oluştur"
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(1031, 2)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(98, 35)
        Me.Button6.TabIndex = 171
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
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
        Me.TabControl1.Size = New System.Drawing.Size(1134, 548)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CbMs7)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.SimpleButton5)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.SimpleButton6)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.SGruplar2)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.HL_LISTE4)
        Me.TabPage1.Controls.Add(Me.HL_LISTE5)
        Me.TabPage1.Controls.Add(Me.SimpleButton7)
        Me.TabPage1.Controls.Add(Me.HL_LISTE6)
        Me.TabPage1.Controls.Add(Me.CbMs1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.CbMs4)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TbTarih1)
        Me.TabPage1.Controls.Add(Me.TbTarih2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.XGrid1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1126, 522)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "1. Cari Hesap Tesbiti"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(709, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 20)
        Me.Label1.TabIndex = 238
        Me.Label1.Text = "Stok Grubu 6"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(709, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 20)
        Me.Label2.TabIndex = 237
        Me.Label2.Text = "Stok Grubu 5"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton5.Location = New System.Drawing.Point(1031, 146)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(26, 23)
        Me.SimpleButton5.TabIndex = 236
        Me.SimpleButton5.Text = "..."
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(810, 147)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(220, 22)
        Me.TextBox1.TabIndex = 235
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton6.Location = New System.Drawing.Point(1031, 121)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(26, 23)
        Me.SimpleButton6.TabIndex = 234
        Me.SimpleButton6.Text = "..."
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox2.Location = New System.Drawing.Point(810, 122)
        Me.TextBox2.MaxLength = 30
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(220, 22)
        Me.TextBox2.TabIndex = 233
        '
        'SGruplar2
        '
        Me.SGruplar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar2.BackColor = System.Drawing.Color.White
        Me.SGruplar2.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar2.Location = New System.Drawing.Point(702, 23)
        Me.SGruplar2.Name = "SGruplar2"
        Me.SGruplar2.Size = New System.Drawing.Size(355, 99)
        Me.SGruplar2.TabIndex = 232
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox1.Location = New System.Drawing.Point(702, 4)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(404, 16)
        Me.CheckBox1.TabIndex = 231
        Me.CheckBox1.Text = "Grupları Bağımsız Çalıştır"
        '
        'HL_LISTE4
        '
        Me.HL_LISTE4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE4.BackColor = System.Drawing.Color.White
        Me.HL_LISTE4.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE4.Location = New System.Drawing.Point(29, 73)
        Me.HL_LISTE4.Name = "HL_LISTE4"
        Me.HL_LISTE4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE4.Size = New System.Drawing.Size(667, 24)
        Me.HL_LISTE4.TabIndex = 230
        '
        'HL_LISTE5
        '
        Me.HL_LISTE5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE5.BackColor = System.Drawing.Color.White
        Me.HL_LISTE5.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE5.Location = New System.Drawing.Point(29, 49)
        Me.HL_LISTE5.Name = "HL_LISTE5"
        Me.HL_LISTE5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE5.Size = New System.Drawing.Size(667, 24)
        Me.HL_LISTE5.TabIndex = 229
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.Image = CType(resources.GetObject("SimpleButton7.Image"), System.Drawing.Image)
        Me.SimpleButton7.Location = New System.Drawing.Point(1062, 25)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(57, 95)
        Me.SimpleButton7.TabIndex = 228
        Me.SimpleButton7.Text = "&Bul"
        '
        'HL_LISTE6
        '
        Me.HL_LISTE6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE6.BackColor = System.Drawing.Color.White
        Me.HL_LISTE6.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE6.Location = New System.Drawing.Point(29, 26)
        Me.HL_LISTE6.Name = "HL_LISTE6"
        Me.HL_LISTE6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE6.Size = New System.Drawing.Size(667, 24)
        Me.HL_LISTE6.TabIndex = 227
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(347, 136)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(349, 25)
        Me.CbMs1.TabIndex = 225
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(258, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 23)
        Me.Label3.TabIndex = 226
        Me.Label3.Text = "İşlem Türleri"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(258, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 23)
        Me.Label13.TabIndex = 224
        Me.Label13.Text = "İşlem Deposu"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs4
        '
        Me.CbMs4.AllowDrop = True
        Me.CbMs4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs4.BackColor = System.Drawing.Color.White
        Me.CbMs4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs4.Location = New System.Drawing.Point(347, 105)
        Me.CbMs4.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs4.Name = "CbMs4"
        Me.CbMs4.Size = New System.Drawing.Size(349, 25)
        Me.CbMs4.TabIndex = 223
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(25, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 23)
        Me.Label14.TabIndex = 219
        Me.Label14.Text = "Başlangıç Tarihi"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(131, 134)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih1.TabIndex = 222
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(131, 106)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih2.TabIndex = 221
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(25, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 23)
        Me.Label16.TabIndex = 220
        Me.Label16.Text = "Bitiş Tarihi"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'XGrid1
        '
        Me.XGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Location = New System.Drawing.Point(6, 206)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1113, 310)
        Me.XGrid1.TabIndex = 196
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CbMs8)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.SimpleButton4)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.SimpleButton1)
        Me.TabPage2.Controls.Add(Me.XGrid2)
        Me.TabPage2.Controls.Add(Me.CbMs2)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.CbMs3)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.TbTarih3)
        Me.TabPage2.Controls.Add(Me.TbTarih4)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.SGruplar1)
        Me.TabPage2.Controls.Add(Me.HL_LISTE3)
        Me.TabPage2.Controls.Add(Me.HL_LISTE2)
        Me.TabPage2.Controls.Add(Me.HL_LISTE1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1126, 522)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "2. Stok Tesbiti"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(705, 149)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 20)
        Me.Label12.TabIndex = 218
        Me.Label12.Text = "Stok Grubu 6"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(705, 122)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 20)
        Me.Label15.TabIndex = 217
        Me.Label15.Text = "Stok Grubu 5"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SimpleButton4.Location = New System.Drawing.Point(1027, 147)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(26, 23)
        Me.SimpleButton4.TabIndex = 216
        Me.SimpleButton4.Text = "..."
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox9.Location = New System.Drawing.Point(804, 148)
        Me.TextBox9.MaxLength = 30
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(222, 22)
        Me.TextBox9.TabIndex = 215
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button3.Location = New System.Drawing.Point(1027, 122)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(26, 23)
        Me.Button3.TabIndex = 214
        Me.Button3.Text = "..."
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Courier New", 9.75!)
        Me.TextBox8.Location = New System.Drawing.Point(804, 123)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(222, 22)
        Me.TextBox8.TabIndex = 213
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CheckBox2.Location = New System.Drawing.Point(698, 5)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(404, 16)
        Me.CheckBox2.TabIndex = 211
        Me.CheckBox2.Text = "Grupları Bağımsız Çalıştır"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(1058, 26)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(57, 95)
        Me.SimpleButton1.TabIndex = 208
        Me.SimpleButton1.Text = "&Bul"
        '
        'XGrid2
        '
        Me.XGrid2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid2.BackColor = System.Drawing.Color.White
        Me.XGrid2.DataSource = Nothing
        Me.XGrid2.Location = New System.Drawing.Point(6, 206)
        Me.XGrid2.Name = "XGrid2"
        Me.XGrid2.RowCount = 0
        Me.XGrid2.Size = New System.Drawing.Size(1109, 310)
        Me.XGrid2.TabIndex = 207
        Me.XGrid2.X_RowCount = 0
        Me.XGrid2.X_Secili_Satir = 0
        Me.XGrid2.X_Secili_Sutun = ""
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(347, 136)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(345, 25)
        Me.CbMs2.TabIndex = 204
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(258, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 23)
        Me.Label4.TabIndex = 205
        Me.Label4.Text = "İşlem Türleri"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(258, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 23)
        Me.Label5.TabIndex = 203
        Me.Label5.Text = "İşlem Deposu"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs3
        '
        Me.CbMs3.AllowDrop = True
        Me.CbMs3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs3.BackColor = System.Drawing.Color.White
        Me.CbMs3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs3.Location = New System.Drawing.Point(347, 105)
        Me.CbMs3.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs3.Name = "CbMs3"
        Me.CbMs3.Size = New System.Drawing.Size(345, 25)
        Me.CbMs3.TabIndex = 202
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(25, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 198
        Me.Label6.Text = "Başlangıç Tarihi"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbTarih3
        '
        Me.TbTarih3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih3.BackColor = System.Drawing.Color.White
        Me.TbTarih3.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih3.Location = New System.Drawing.Point(131, 136)
        Me.TbTarih3.Name = "TbTarih3"
        Me.TbTarih3.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih3.TabIndex = 201
        '
        'TbTarih4
        '
        Me.TbTarih4.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih4.BackColor = System.Drawing.Color.White
        Me.TbTarih4.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih4.Location = New System.Drawing.Point(131, 107)
        Me.TbTarih4.Name = "TbTarih4"
        Me.TbTarih4.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih4.TabIndex = 200
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(25, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 199
        Me.Label7.Text = "Bitiş Tarihi"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SGruplar1
        '
        Me.SGruplar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SGruplar1.BackColor = System.Drawing.Color.White
        Me.SGruplar1.ForeColor = System.Drawing.Color.DimGray
        Me.SGruplar1.Location = New System.Drawing.Point(698, 24)
        Me.SGruplar1.Name = "SGruplar1"
        Me.SGruplar1.Size = New System.Drawing.Size(355, 99)
        Me.SGruplar1.TabIndex = 212
        '
        'HL_LISTE3
        '
        Me.HL_LISTE3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE3.BackColor = System.Drawing.Color.White
        Me.HL_LISTE3.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE3.Location = New System.Drawing.Point(29, 74)
        Me.HL_LISTE3.Name = "HL_LISTE3"
        Me.HL_LISTE3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE3.Size = New System.Drawing.Size(663, 24)
        Me.HL_LISTE3.TabIndex = 210
        '
        'HL_LISTE2
        '
        Me.HL_LISTE2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE2.BackColor = System.Drawing.Color.White
        Me.HL_LISTE2.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE2.Location = New System.Drawing.Point(29, 50)
        Me.HL_LISTE2.Name = "HL_LISTE2"
        Me.HL_LISTE2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE2.Size = New System.Drawing.Size(663, 24)
        Me.HL_LISTE2.TabIndex = 209
        '
        'HL_LISTE1
        '
        Me.HL_LISTE1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HL_LISTE1.BackColor = System.Drawing.Color.White
        Me.HL_LISTE1.ForeColor = System.Drawing.Color.DimGray
        Me.HL_LISTE1.Location = New System.Drawing.Point(29, 27)
        Me.HL_LISTE1.Name = "HL_LISTE1"
        Me.HL_LISTE1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HL_LISTE1.Size = New System.Drawing.Size(663, 24)
        Me.HL_LISTE1.TabIndex = 206
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CbMs5)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.CbMs6)
        Me.TabPage3.Controls.Add(Me.XGrid3)
        Me.TabPage3.Controls.Add(Me.SimpleButton2)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.TbTarih5)
        Me.TabPage3.Controls.Add(Me.TbTarih6)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1126, 522)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "3. Alanlar Listesi"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CbMs5
        '
        Me.CbMs5.AllowDrop = True
        Me.CbMs5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs5.BackColor = System.Drawing.Color.White
        Me.CbMs5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs5.Location = New System.Drawing.Point(337, 13)
        Me.CbMs5.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs5.Name = "CbMs5"
        Me.CbMs5.Size = New System.Drawing.Size(685, 25)
        Me.CbMs5.TabIndex = 229
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(248, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 23)
        Me.Label10.TabIndex = 230
        Me.Label10.Text = "İşlem Türleri"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(248, 11)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 23)
        Me.Label11.TabIndex = 228
        Me.Label11.Text = "İşlem Deposu"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs6
        '
        Me.CbMs6.AllowDrop = True
        Me.CbMs6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs6.BackColor = System.Drawing.Color.White
        Me.CbMs6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs6.Location = New System.Drawing.Point(337, 42)
        Me.CbMs6.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs6.Name = "CbMs6"
        Me.CbMs6.Size = New System.Drawing.Size(685, 25)
        Me.CbMs6.TabIndex = 227
        '
        'XGrid3
        '
        Me.XGrid3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid3.BackColor = System.Drawing.Color.White
        Me.XGrid3.DataSource = Nothing
        Me.XGrid3.Location = New System.Drawing.Point(24, 70)
        Me.XGrid3.Name = "XGrid3"
        Me.XGrid3.RowCount = 0
        Me.XGrid3.Size = New System.Drawing.Size(1094, 432)
        Me.XGrid3.TabIndex = 210
        Me.XGrid3.X_RowCount = 0
        Me.XGrid3.X_Secili_Satir = 0
        Me.XGrid3.X_Secili_Sutun = ""
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(1028, 13)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 51)
        Me.SimpleButton2.TabIndex = 209
        Me.SimpleButton2.Text = "&Bul"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(17, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 23)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Başlangıç Tarihi"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(123, 41)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih5.TabIndex = 29
        '
        'TbTarih6
        '
        Me.TbTarih6.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih6.BackColor = System.Drawing.Color.White
        Me.TbTarih6.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih6.Location = New System.Drawing.Point(123, 13)
        Me.TbTarih6.Name = "TbTarih6"
        Me.TbTarih6.Size = New System.Drawing.Size(108, 23)
        Me.TbTarih6.TabIndex = 28
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(17, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 23)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Bitiş Tarihi"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.XGrid4)
        Me.TabPage4.Controls.Add(Me.SimpleButton3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1126, 522)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "4. Almayanlar Listesi"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'XGrid4
        '
        Me.XGrid4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XGrid4.BackColor = System.Drawing.Color.White
        Me.XGrid4.DataSource = Nothing
        Me.XGrid4.Location = New System.Drawing.Point(24, 70)
        Me.XGrid4.Name = "XGrid4"
        Me.XGrid4.RowCount = 0
        Me.XGrid4.Size = New System.Drawing.Size(1098, 432)
        Me.XGrid4.TabIndex = 216
        Me.XGrid4.X_RowCount = 0
        Me.XGrid4.X_Secili_Satir = 0
        Me.XGrid4.X_Secili_Sutun = ""
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(1032, 13)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(90, 51)
        Me.SimpleButton3.TabIndex = 215
        Me.SimpleButton3.Text = "&Bul"
        '
        'CbMs7
        '
        Me.CbMs7.AllowDrop = True
        Me.CbMs7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs7.BackColor = System.Drawing.Color.White
        Me.CbMs7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs7.Location = New System.Drawing.Point(104, 174)
        Me.CbMs7.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs7.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs7.Name = "CbMs7"
        Me.CbMs7.Size = New System.Drawing.Size(953, 25)
        Me.CbMs7.TabIndex = 240
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(18, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 20)
        Me.Label20.TabIndex = 239
        Me.Label20.Text = "Öznitelik"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbMs8
        '
        Me.CbMs8.AllowDrop = True
        Me.CbMs8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs8.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs8.BackColor = System.Drawing.Color.White
        Me.CbMs8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs8.Location = New System.Drawing.Point(100, 174)
        Me.CbMs8.Margin = New System.Windows.Forms.Padding(4)
        Me.CbMs8.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs8.Name = "CbMs8"
        Me.CbMs8.Size = New System.Drawing.Size(953, 25)
        Me.CbMs8.TabIndex = 242
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(14, 174)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 25)
        Me.Label19.TabIndex = 241
        Me.Label19.Text = "Öznitelik"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Rapor_Cari_Stok
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1134, 589)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Rapor_Cari_Stok"
        Me.Text = "Toplu Cari Hareket Sorgulama"
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents HL_LISTE3 As HL_LISTE
    Friend WithEvents HL_LISTE2 As HL_LISTE
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid2 As eyaz.XGrid
    Friend WithEvents HL_LISTE1 As HL_LISTE
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CbMs3 As eyaz.CbMs
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbTarih3 As eyaz.TbTarih
    Friend WithEvents TbTarih4 As eyaz.TbTarih
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents XGrid3 As eyaz.XGrid
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TbTarih5 As eyaz.TbTarih
    Friend WithEvents TbTarih6 As eyaz.TbTarih
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents XGrid4 As eyaz.XGrid
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents SGruplar1 As SGruplar
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SGruplar2 As SGruplar
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents HL_LISTE4 As HL_LISTE
    Friend WithEvents HL_LISTE5 As HL_LISTE
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents HL_LISTE6 As HL_LISTE
    Friend WithEvents CbMs1 As eyaz.CbMs
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CbMs4 As eyaz.CbMs
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CbMs5 As eyaz.CbMs
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CbMs6 As eyaz.CbMs
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TbTarih7 As eyaz.TbTarih
    Friend WithEvents SimpleButton8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CbMs7 As eyaz.CbMs
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CbMs8 As eyaz.CbMs
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
