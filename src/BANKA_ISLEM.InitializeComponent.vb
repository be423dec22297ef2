Partial Public Class BANKA_ISLEM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BANKA_ISLEM))
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CB_OHK6 = New System.Windows.Forms.ComboBox()
        Me.CB_OHK5 = New System.Windows.Forms.ComboBox()
        Me.CB_OHK4 = New System.Windows.Forms.ComboBox()
        Me.CB_OHK3 = New System.Windows.Forms.ComboBox()
        Me.CB_OHK2 = New System.Windows.Forms.ComboBox()
        Me.CB_OHK1 = New System.Windows.Forms.ComboBox()
        Me.CbMs2 = New eyaz.CbMs()
        Me.CbMs1 = New eyaz.CbMs()
        Me.CbM_Sube = New eyaz.CbMs()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.V_SQL = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.SimpleButton8 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DGV1 = New eyaz.XGrid()
        Me.L_BASLIK = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.B_BLOKE = New DevExpress.XtraEditors.SimpleButton()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button14 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button12 = New DevExpress.XtraEditors.SimpleButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.a_kkt_mas = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TNsayi1 = New eyaz.Tsayi()
        Me.TbTarih5 = New eyaz.TbTarih()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Btn_BnkY = New DevExpress.XtraEditors.SimpleButton()
        Me.Lbl_BnkAdi = New System.Windows.Forms.Label()
        Me.Txt_BnkKod = New System.Windows.Forms.TextBox()
        Me.CB_IS_SUBE = New System.Windows.Forms.ComboBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtut = New System.Windows.Forms.Label()
        Me.dtur = New System.Windows.Forms.Label()
        Me.dkur = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button15 = New DevExpress.XtraEditors.SimpleButton()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.CMS1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VadeTarihiGüncelleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.CMS1.SuspendLayout()
        Me.CMS2.SuspendLayout()
        Me.CMS3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.CausesValidation = False
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1000, 592)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan İşlemler Listesi"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SplitContainer1)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1000, 592)
        Me.GroupBox2.TabIndex = 55
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "İşlem Listesi"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer1.Size = New System.Drawing.Size(994, 525)
        Me.SplitContainer1.SplitterDistance = 153
        Me.SplitContainer1.SplitterWidth = 8
        Me.SplitContainer1.TabIndex = 71
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.CB_OHK6)
        Me.Panel2.Controls.Add(Me.CB_OHK5)
        Me.Panel2.Controls.Add(Me.CB_OHK4)
        Me.Panel2.Controls.Add(Me.CB_OHK3)
        Me.Panel2.Controls.Add(Me.CB_OHK2)
        Me.Panel2.Controls.Add(Me.CB_OHK1)
        Me.Panel2.Controls.Add(Me.CbMs2)
        Me.Panel2.Controls.Add(Me.CbMs1)
        Me.Panel2.Controls.Add(Me.CbM_Sube)
        Me.Panel2.Controls.Add(Me.Label78)
        Me.Panel2.Controls.Add(Me.ComboBox14)
        Me.Panel2.Controls.Add(Me.ComboBox10)
        Me.Panel2.Controls.Add(Me.ComboBox11)
        Me.Panel2.Controls.Add(Me.ComboBox12)
        Me.Panel2.Controls.Add(Me.ComboBox13)
        Me.Panel2.Controls.Add(Me.ComboBox15)
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Controls.Add(Me.SimpleButton2)
        Me.Panel2.Controls.Add(Me.SimpleButton1)
        Me.Panel2.Controls.Add(Me.ComboBox9)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.B_BUL)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.V_SQL)
        Me.Panel2.Controls.Add(Me.TextBox11)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.TextBox4)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.TextBox3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(994, 153)
        Me.Panel2.TabIndex = 68
        '
        'CB_OHK6
        '
        Me.CB_OHK6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_OHK6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_OHK6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_OHK6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OHK6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_OHK6.FormattingEnabled = True
        Me.CB_OHK6.Location = New System.Drawing.Point(439, 231)
        Me.CB_OHK6.Name = "CB_OHK6"
        Me.CB_OHK6.Size = New System.Drawing.Size(123, 24)
        Me.CB_OHK6.TabIndex = 207
        '
        'CB_OHK5
        '
        Me.CB_OHK5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_OHK5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_OHK5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_OHK5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OHK5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_OHK5.FormattingEnabled = True
        Me.CB_OHK5.Location = New System.Drawing.Point(439, 199)
        Me.CB_OHK5.Name = "CB_OHK5"
        Me.CB_OHK5.Size = New System.Drawing.Size(123, 24)
        Me.CB_OHK5.TabIndex = 206
        '
        'CB_OHK4
        '
        Me.CB_OHK4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CB_OHK4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_OHK4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_OHK4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OHK4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_OHK4.FormattingEnabled = True
        Me.CB_OHK4.Location = New System.Drawing.Point(439, 168)
        Me.CB_OHK4.Name = "CB_OHK4"
        Me.CB_OHK4.Size = New System.Drawing.Size(123, 24)
        Me.CB_OHK4.TabIndex = 205
        '
        'CB_OHK3
        '
        Me.CB_OHK3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_OHK3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_OHK3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OHK3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_OHK3.FormattingEnabled = True
        Me.CB_OHK3.Location = New System.Drawing.Point(3, 231)
        Me.CB_OHK3.Name = "CB_OHK3"
        Me.CB_OHK3.Size = New System.Drawing.Size(123, 24)
        Me.CB_OHK3.TabIndex = 204
        '
        'CB_OHK2
        '
        Me.CB_OHK2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_OHK2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_OHK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OHK2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_OHK2.FormattingEnabled = True
        Me.CB_OHK2.Location = New System.Drawing.Point(3, 199)
        Me.CB_OHK2.Name = "CB_OHK2"
        Me.CB_OHK2.Size = New System.Drawing.Size(123, 24)
        Me.CB_OHK2.TabIndex = 203
        '
        'CB_OHK1
        '
        Me.CB_OHK1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CB_OHK1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CB_OHK1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_OHK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.CB_OHK1.FormattingEnabled = True
        Me.CB_OHK1.Location = New System.Drawing.Point(3, 168)
        Me.CB_OHK1.Name = "CB_OHK1"
        Me.CB_OHK1.Size = New System.Drawing.Size(123, 24)
        Me.CB_OHK1.TabIndex = 202
        '
        'CbMs2
        '
        Me.CbMs2.AllowDrop = True
        Me.CbMs2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs2.BackColor = System.Drawing.Color.White
        Me.CbMs2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs2.Location = New System.Drawing.Point(91, 38)
        Me.CbMs2.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(666, 25)
        Me.CbMs2.TabIndex = 196
        '
        'CbMs1
        '
        Me.CbMs1.AllowDrop = True
        Me.CbMs1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbMs1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbMs1.BackColor = System.Drawing.Color.White
        Me.CbMs1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbMs1.Location = New System.Drawing.Point(91, 9)
        Me.CbMs1.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbMs1.Name = "CbMs1"
        Me.CbMs1.Size = New System.Drawing.Size(666, 25)
        Me.CbMs1.TabIndex = 0
        '
        'CbM_Sube
        '
        Me.CbM_Sube.AllowDrop = True
        Me.CbM_Sube.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CbM_Sube.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CbM_Sube.BackColor = System.Drawing.Color.White
        Me.CbM_Sube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CbM_Sube.Location = New System.Drawing.Point(91, 118)
        Me.CbM_Sube.MinimumSize = New System.Drawing.Size(100, 25)
        Me.CbM_Sube.Name = "CbM_Sube"
        Me.CbM_Sube.Size = New System.Drawing.Size(896, 25)
        Me.CbM_Sube.TabIndex = 195
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label78.Location = New System.Drawing.Point(3, 121)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(91, 20)
        Me.Label78.TabIndex = 194
        Me.Label78.Text = "İşlem Şubesi"
        '
        'ComboBox14
        '
        Me.ComboBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(568, 200)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(419, 24)
        Me.ComboBox14.TabIndex = 187
        '
        'ComboBox10
        '
        Me.ComboBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Location = New System.Drawing.Point(568, 170)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(419, 24)
        Me.ComboBox10.TabIndex = 185
        '
        'ComboBox11
        '
        Me.ComboBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(132, 230)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(302, 24)
        Me.ComboBox11.TabIndex = 184
        '
        'ComboBox12
        '
        Me.ComboBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(132, 200)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(302, 24)
        Me.ComboBox12.TabIndex = 183
        '
        'ComboBox13
        '
        Me.ComboBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(132, 170)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(302, 24)
        Me.ComboBox13.TabIndex = 182
        '
        'ComboBox15
        '
        Me.ComboBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.ComboBox15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(568, 230)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(419, 24)
        Me.ComboBox15.TabIndex = 181
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(898, 90)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox3.TabIndex = 175
        Me.CheckBox3.Text = "Filtre Genişlet"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(810, 90)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(44, 27)
        Me.SimpleButton2.TabIndex = 70
        Me.SimpleButton2.Text = "-"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(763, 90)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(44, 27)
        Me.SimpleButton1.TabIndex = 69
        Me.SimpleButton1.Text = "+"
        '
        'ComboBox9
        '
        Me.ComboBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.DropDownWidth = 250
        Me.ComboBox9.Location = New System.Drawing.Point(328, 95)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(429, 21)
        Me.ComboBox9.TabIndex = 67
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(252, 100)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(68, 17)
        Me.Label29.TabIndex = 68
        Me.Label29.Text = "Durum"
        '
        'B_BUL
        '
        Me.B_BUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_BUL.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_BUL.Appearance.Options.UseForeColor = True
        Me.B_BUL.Image = CType(resources.GetObject("B_BUL.Image"), System.Drawing.Image)
        Me.B_BUL.Location = New System.Drawing.Point(917, 9)
        Me.B_BUL.LookAndFeel.SkinName = "Lilian"
        Me.B_BUL.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(70, 73)
        Me.B_BUL.TabIndex = 8
        Me.B_BUL.Text = "&Bul"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 20)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Banka Seçimi"
        '
        'V_SQL
        '
        Me.V_SQL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.V_SQL.Location = New System.Drawing.Point(921, 59)
        Me.V_SQL.Name = "V_SQL"
        Me.V_SQL.Size = New System.Drawing.Size(60, 20)
        Me.V_SQL.TabIndex = 66
        Me.V_SQL.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(91, 96)
        Me.TextBox11.MaxLength = 10
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(155, 20)
        Me.TextBox11.TabIndex = 7
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(819, 37)
        Me.TextBox2.MaxLength = 10
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 22)
        Me.TextBox2.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(3, 97)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 20)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Belge No"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(761, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 20)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "İşlem No"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 20)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Müşteri Nosu"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(761, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 20)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Baş.Tar."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(761, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Bit.Tar."
        '
        'Button1
        '
        Me.Button1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button1.Appearance.Options.UseForeColor = True
        Me.Button1.Location = New System.Drawing.Point(248, 71)
        Me.Button1.LookAndFeel.SkinName = "Lilian"
        Me.Button1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 22)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "..."
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(819, 61)
        Me.TextBox4.MaxLength = 10
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(92, 20)
        Me.TextBox4.TabIndex = 6
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(819, 13)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 22)
        Me.TextBox1.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(91, 71)
        Me.TextBox3.MaxLength = 30
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(155, 20)
        Me.TextBox3.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 20)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "İşlem Türü"
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(279, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(478, 22)
        Me.Label6.TabIndex = 47
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.DGV1)
        Me.Panel3.Controls.Add(Me.L_BASLIK)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(994, 364)
        Me.Panel3.TabIndex = 70
        '
        'Panel6
        '
        Me.Panel6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.SimpleButton8)
        Me.Panel6.Controls.Add(Me.SimpleButton7)
        Me.Panel6.Controls.Add(Me.TbTarih1)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Location = New System.Drawing.Point(364, 99)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(217, 100)
        Me.Panel6.TabIndex = 171
        Me.Panel6.Visible = False
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton8.Appearance.Options.UseForeColor = True
        Me.SimpleButton8.Image = CType(resources.GetObject("SimpleButton8.Image"), System.Drawing.Image)
        Me.SimpleButton8.Location = New System.Drawing.Point(113, 55)
        Me.SimpleButton8.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton8.Name = "SimpleButton8"
        Me.SimpleButton8.Size = New System.Drawing.Size(101, 42)
        Me.SimpleButton8.TabIndex = 207
        Me.SimpleButton8.Tag = "0"
        Me.SimpleButton8.Text = "&Vazgeç"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton7.Appearance.Options.UseForeColor = True
        Me.SimpleButton7.Image = CType(resources.GetObject("SimpleButton7.Image"), System.Drawing.Image)
        Me.SimpleButton7.Location = New System.Drawing.Point(3, 55)
        Me.SimpleButton7.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(92, 42)
        Me.SimpleButton7.TabIndex = 206
        Me.SimpleButton7.Text = "&Güncelle"
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(113, 11)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(92, 23)
        Me.TbTarih1.TabIndex = 204
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label31.Location = New System.Drawing.Point(3, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(76, 20)
        Me.Label31.TabIndex = 205
        Me.Label31.Text = "Vade Tarihi"
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 20)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(994, 344)
        Me.DGV1.TabIndex = 170
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'L_BASLIK
        '
        Me.L_BASLIK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.L_BASLIK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L_BASLIK.Dock = System.Windows.Forms.DockStyle.Top
        Me.L_BASLIK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_BASLIK.ForeColor = System.Drawing.Color.Black
        Me.L_BASLIK.Location = New System.Drawing.Point(0, 0)
        Me.L_BASLIK.Name = "L_BASLIK"
        Me.L_BASLIK.Size = New System.Drawing.Size(994, 20)
        Me.L_BASLIK.TabIndex = 169
        Me.L_BASLIK.Text = "Banka İşlemleri"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.B_BLOKE)
        Me.Panel1.Controls.Add(Me.Button16)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button14)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.Button12)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 542)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 47)
        Me.Panel1.TabIndex = 67
        '
        'B_BLOKE
        '
        Me.B_BLOKE.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.B_BLOKE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_BLOKE.Appearance.Options.UseFont = True
        Me.B_BLOKE.Appearance.Options.UseForeColor = True
        Me.B_BLOKE.Appearance.Options.UseTextOptions = True
        Me.B_BLOKE.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.B_BLOKE.Image = CType(resources.GetObject("B_BLOKE.Image"), System.Drawing.Image)
        Me.B_BLOKE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_BLOKE.Location = New System.Drawing.Point(375, 3)
        Me.B_BLOKE.LookAndFeel.SkinName = "Lilian"
        Me.B_BLOKE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_BLOKE.Name = "B_BLOKE"
        Me.B_BLOKE.Size = New System.Drawing.Size(234, 42)
        Me.B_BLOKE.TabIndex = 165
        Me.B_BLOKE.Text = "Seçilenlerin Tahsil Durumunu Değiştir."
        '
        'Button16
        '
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button16.Location = New System.Drawing.Point(293, 3)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(76, 42)
        Me.Button16.TabIndex = 164
        Me.Button16.Text = "Yedekle"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(789, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(199, 22)
        Me.Label18.TabIndex = 56
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(789, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(199, 22)
        Me.Label10.TabIndex = 57
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(715, 3)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(68, 42)
        Me.Button6.TabIndex = 12
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Button3
        '
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(3, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(69, 42)
        Me.Button3.TabIndex = 9
        Me.Button3.Text = "&Ekle"
        '
        'Button5
        '
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(629, 3)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 42)
        Me.Button5.TabIndex = 11
        Me.Button5.Text = "Sil"
        '
        'Button14
        '
        Me.Button14.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button14.Appearance.Options.UseForeColor = True
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.Location = New System.Drawing.Point(220, 3)
        Me.Button14.LookAndFeel.SkinName = "Lilian"
        Me.Button14.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 42)
        Me.Button14.TabIndex = 65
        Me.Button14.Text = "Yazdır"
        '
        'Button4
        '
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(74, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(69, 42)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "&Düzelt"
        '
        'Button12
        '
        Me.Button12.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button12.Appearance.Options.UseForeColor = True
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(145, 3)
        Me.Button12.LookAndFeel.SkinName = "Lilian"
        Me.Button12.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(74, 42)
        Me.Button12.TabIndex = 58
        Me.Button12.Text = "&Makbuz"
        '
        'TabPage2
        '
        Me.TabPage2.AllowDrop = True
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.CausesValidation = False
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.TabPage2.ForeColor = System.Drawing.Color.DimGray
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1000, 592)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlem"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.a_kkt_mas)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.TNsayi1)
        Me.GroupBox1.Controls.Add(Me.TbTarih5)
        Me.GroupBox1.Controls.Add(Me.TbTarih2)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.SimpleButton4)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.Btn_BnkY)
        Me.GroupBox1.Controls.Add(Me.Lbl_BnkAdi)
        Me.GroupBox1.Controls.Add(Me.Txt_BnkKod)
        Me.GroupBox1.Controls.Add(Me.CB_IS_SUBE)
        Me.GroupBox1.Controls.Add(Me.Label79)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.ComboBox6)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.ComboBox5)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.ComboBox7)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.ComboBox8)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Controls.Add(Me.K_ID)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.ComboBox4)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1000, 592)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "İşlem"
        Me.GroupBox1.Visible = False
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label30.Location = New System.Drawing.Point(432, 225)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(147, 20)
        Me.Label30.TabIndex = 205
        Me.Label30.Text = "K.K.S Grup No"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'a_kkt_mas
        '
        Me.a_kkt_mas.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.a_kkt_mas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.a_kkt_mas.Location = New System.Drawing.Point(432, 245)
        Me.a_kkt_mas.Name = "a_kkt_mas"
        Me.a_kkt_mas.Size = New System.Drawing.Size(147, 22)
        Me.a_kkt_mas.TabIndex = 204
        Me.a_kkt_mas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.SimpleButton6)
        Me.Panel4.Controls.Add(Me.SimpleButton5)
        Me.Panel4.Controls.Add(Me.SimpleButton3)
        Me.Panel4.Controls.Add(Me.Button8)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Controls.Add(Me.CheckBox1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(3, 537)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(994, 52)
        Me.Panel4.TabIndex = 88
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.SimpleButton6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton6.Appearance.Options.UseFont = True
        Me.SimpleButton6.Appearance.Options.UseForeColor = True
        Me.SimpleButton6.Image = My.Resources.Resources.services
        Me.SimpleButton6.Location = New System.Drawing.Point(450, 3)
        Me.SimpleButton6.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(134, 44)
        Me.SimpleButton6.TabIndex = 141
        Me.SimpleButton6.Text = "M&uhasebe Fişi Yazdır"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.SimpleButton5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton5.Appearance.Options.UseFont = True
        Me.SimpleButton5.Appearance.Options.UseForeColor = True
        Me.SimpleButton5.Image = My.Resources.Resources.services
        Me.SimpleButton5.Location = New System.Drawing.Point(334, 3)
        Me.SimpleButton5.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(110, 44)
        Me.SimpleButton5.TabIndex = 3
        Me.SimpleButton5.Text = "M&uhasebeleştir"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Image = CType(resources.GetObject("SimpleButton3.Image"), System.Drawing.Image)
        Me.SimpleButton3.Location = New System.Drawing.Point(184, 3)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(82, 44)
        Me.SimpleButton3.TabIndex = 2
        Me.SimpleButton3.Text = "&Makbuz"
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button8.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button8.Appearance.Options.UseFont = True
        Me.Button8.Appearance.Options.UseForeColor = True
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(905, 3)
        Me.Button8.LookAndFeel.SkinName = "Lilian"
        Me.Button8.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(82, 44)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Ka&pat"
        '
        'Button11
        '
        Me.Button11.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseFont = True
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(6, 3)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(82, 44)
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "&Yeni"
        '
        'Button9
        '
        Me.Button9.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button9.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button9.Appearance.Options.UseFont = True
        Me.Button9.Appearance.Options.UseForeColor = True
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(94, 3)
        Me.Button9.LookAndFeel.SkinName = "Lilian"
        Me.Button9.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(82, 44)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "&Kaydet"
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.Location = New System.Drawing.Point(799, 16)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 18)
        Me.CheckBox1.TabIndex = 66
        Me.CheckBox1.Text = "Sürekli &Giriş"
        '
        'TNsayi1
        '
        Me.TNsayi1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TNsayi1.BackColor = System.Drawing.Color.White
        Me.TNsayi1.Location = New System.Drawing.Point(301, 361)
        Me.TNsayi1.Name = "TNsayi1"
        Me.TNsayi1.Size = New System.Drawing.Size(127, 24)
        Me.TNsayi1.TabIndex = 18
        '
        'TbTarih5
        '
        Me.TbTarih5.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TbTarih5.BackColor = System.Drawing.Color.White
        Me.TbTarih5.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih5.Location = New System.Drawing.Point(303, 218)
        Me.TbTarih5.Name = "TbTarih5"
        Me.TbTarih5.Size = New System.Drawing.Size(92, 23)
        Me.TbTarih5.TabIndex = 8
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(303, 242)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(92, 23)
        Me.TbTarih2.TabIndex = 10
        '
        'Label39
        '
        Me.Label39.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label39.Location = New System.Drawing.Point(178, 242)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(76, 20)
        Me.Label39.TabIndex = 203
        Me.Label39.Text = "Vade Tarihi"
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label36.Location = New System.Drawing.Point(177, 405)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(119, 20)
        Me.Label36.TabIndex = 201
        Me.Label36.Text = "Muhasebe Kodu"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SimpleButton4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton4.Appearance.Options.UseForeColor = True
        Me.SimpleButton4.Location = New System.Drawing.Point(397, 402)
        Me.SimpleButton4.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(30, 22)
        Me.SimpleButton4.TabIndex = 20
        Me.SimpleButton4.Text = "..."
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Location = New System.Drawing.Point(431, 402)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(359, 22)
        Me.Label37.TabIndex = 21
        '
        'TextBox12
        '
        Me.TextBox12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Location = New System.Drawing.Point(302, 402)
        Me.TextBox12.MaxLength = 30
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(92, 21)
        Me.TextBox12.TabIndex = 19
        '
        'Btn_BnkY
        '
        Me.Btn_BnkY.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Btn_BnkY.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Btn_BnkY.Appearance.Options.UseForeColor = True
        Me.Btn_BnkY.Location = New System.Drawing.Point(398, 191)
        Me.Btn_BnkY.LookAndFeel.SkinName = "Lilian"
        Me.Btn_BnkY.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Btn_BnkY.Name = "Btn_BnkY"
        Me.Btn_BnkY.Size = New System.Drawing.Size(30, 22)
        Me.Btn_BnkY.TabIndex = 6
        Me.Btn_BnkY.Text = "..."
        '
        'Lbl_BnkAdi
        '
        Me.Lbl_BnkAdi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_BnkAdi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_BnkAdi.Location = New System.Drawing.Point(432, 191)
        Me.Lbl_BnkAdi.Name = "Lbl_BnkAdi"
        Me.Lbl_BnkAdi.Size = New System.Drawing.Size(360, 22)
        Me.Lbl_BnkAdi.TabIndex = 7
        '
        'Txt_BnkKod
        '
        Me.Txt_BnkKod.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt_BnkKod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_BnkKod.Location = New System.Drawing.Point(303, 191)
        Me.Txt_BnkKod.MaxLength = 30
        Me.Txt_BnkKod.Name = "Txt_BnkKod"
        Me.Txt_BnkKod.Size = New System.Drawing.Size(92, 21)
        Me.Txt_BnkKod.TabIndex = 5
        '
        'CB_IS_SUBE
        '
        Me.CB_IS_SUBE.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CB_IS_SUBE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_IS_SUBE.Location = New System.Drawing.Point(302, 318)
        Me.CB_IS_SUBE.Name = "CB_IS_SUBE"
        Me.CB_IS_SUBE.Size = New System.Drawing.Size(488, 23)
        Me.CB_IS_SUBE.TabIndex = 17
        '
        'Label79
        '
        Me.Label79.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label79.Location = New System.Drawing.Point(178, 325)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(119, 20)
        Me.Label79.TabIndex = 194
        Me.Label79.Text = "İşlem Şubesi"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(586, 245)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(206, 22)
        Me.Label28.TabIndex = 11
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label27.Location = New System.Drawing.Point(586, 220)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(206, 20)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Tahsilat Durumu"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox6
        '
        Me.ComboBox6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox6.Location = New System.Drawing.Point(597, 442)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(193, 24)
        Me.ComboBox6.TabIndex = 23
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.Location = New System.Drawing.Point(505, 444)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(86, 20)
        Me.Label25.TabIndex = 150
        Me.Label25.Text = "Taksit Sayısı"
        '
        'ComboBox5
        '
        Me.ComboBox5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox5.Location = New System.Drawing.Point(299, 442)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(203, 24)
        Me.ComboBox5.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label21.Location = New System.Drawing.Point(175, 447)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(119, 20)
        Me.Label21.TabIndex = 148
        Me.Label21.Text = "Tek / Taksit"
        '
        'ComboBox7
        '
        Me.ComboBox7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox7.Location = New System.Drawing.Point(597, 482)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(193, 24)
        Me.ComboBox7.TabIndex = 25
        '
        'Label22
        '
        Me.Label22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label22.Location = New System.Drawing.Point(505, 485)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 20)
        Me.Label22.TabIndex = 146
        Me.Label22.Text = "Masraf Yeri"
        '
        'ComboBox8
        '
        Me.ComboBox8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox8.Location = New System.Drawing.Point(299, 483)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(203, 24)
        Me.ComboBox8.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label23.Location = New System.Drawing.Point(175, 488)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 20)
        Me.Label23.TabIndex = 145
        Me.Label23.Text = "Masraf Merkezi"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(796, 191)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(81, 103)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 143
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.LinkLabel3)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.LinkLabel1)
        Me.Panel5.Controls.Add(Me.KKON)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 17)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(994, 39)
        Me.Panel5.TabIndex = 142
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel3.Location = New System.Drawing.Point(745, 8)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(106, 16)
        Me.LinkLabel3.TabIndex = 175
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Hareket Kodları"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(955, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 30)
        Me.PictureBox1.TabIndex = 86
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel1.Location = New System.Drawing.Point(872, 8)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(77, 16)
        Me.LinkLabel1.TabIndex = 70
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Kayıt Bilgisi"
        '
        'KKON
        '
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(992, 24)
        Me.KKON.TabIndex = 63
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox4.Controls.Add(Me.dtut)
        Me.GroupBox4.Controls.Add(Me.dtur)
        Me.GroupBox4.Controls.Add(Me.dkur)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Location = New System.Drawing.Point(431, 339)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(361, 60)
        Me.GroupBox4.TabIndex = 141
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Döviz Bilgileri"
        Me.GroupBox4.Visible = False
        '
        'dtut
        '
        Me.dtut.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dtut.Location = New System.Drawing.Point(91, 37)
        Me.dtut.Name = "dtut"
        Me.dtut.Size = New System.Drawing.Size(141, 19)
        Me.dtut.TabIndex = 64
        '
        'dtur
        '
        Me.dtur.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dtur.Location = New System.Drawing.Point(238, 37)
        Me.dtur.Name = "dtur"
        Me.dtur.Size = New System.Drawing.Size(120, 20)
        Me.dtur.TabIndex = 62
        '
        'dkur
        '
        Me.dkur.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dkur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dkur.Location = New System.Drawing.Point(91, 14)
        Me.dkur.Name = "dkur"
        Me.dkur.Size = New System.Drawing.Size(141, 20)
        Me.dkur.TabIndex = 66
        '
        'Label26
        '
        Me.Label26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label26.Location = New System.Drawing.Point(8, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(81, 20)
        Me.Label26.TabIndex = 65
        Me.Label26.Text = "Döviz Kuru"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(8, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(81, 19)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = "Döviz Tutarı"
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.Location = New System.Drawing.Point(241, 14)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(114, 20)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Döviz Türü"
        '
        'Button15
        '
        Me.Button15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button15.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button15.Appearance.Options.UseForeColor = True
        Me.Button15.Location = New System.Drawing.Point(760, 292)
        Me.Button15.LookAndFeel.SkinName = "Lilian"
        Me.Button15.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(30, 22)
        Me.Button15.TabIndex = 16
        Me.Button15.Text = "(*)"
        '
        'K_ID
        '
        Me.K_ID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(522, 166)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(270, 22)
        Me.K_ID.TabIndex = 4
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button10
        '
        Me.Button10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button10.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button10.Appearance.Options.UseForeColor = True
        Me.Button10.Location = New System.Drawing.Point(522, 142)
        Me.Button10.LookAndFeel.SkinName = "Lilian"
        Me.Button10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(270, 22)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "F5 Otomatik No,    Bul"
        '
        'ComboBox4
        '
        Me.ComboBox4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.ComboBox4.Location = New System.Drawing.Point(304, 109)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(488, 28)
        Me.ComboBox4.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label17.Location = New System.Drawing.Point(177, 365)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(119, 20)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Tutar"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Location = New System.Drawing.Point(302, 293)
        Me.TextBox9.MaxLength = 512
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(456, 21)
        Me.TextBox9.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label16.Location = New System.Drawing.Point(178, 296)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "Açıklama"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(304, 166)
        Me.TextBox8.MaxLength = 20
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(214, 21)
        Me.TextBox8.TabIndex = 3
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label15.Location = New System.Drawing.Point(178, 169)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(119, 20)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Belge No"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(304, 142)
        Me.TextBox7.MaxLength = 20
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(214, 21)
        Me.TextBox7.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.Location = New System.Drawing.Point(178, 143)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 20)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "İşlem No"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.Location = New System.Drawing.Point(178, 272)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(119, 20)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Müşteri Nosu"
        '
        'Button7
        '
        Me.Button7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button7.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button7.Appearance.Options.UseForeColor = True
        Me.Button7.Location = New System.Drawing.Point(398, 269)
        Me.Button7.LookAndFeel.SkinName = "Lilian"
        Me.Button7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 22)
        Me.Button7.TabIndex = 13
        Me.Button7.Text = "..."
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(432, 269)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(360, 22)
        Me.Label13.TabIndex = 14
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(301, 269)
        Me.TextBox6.MaxLength = 30
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(94, 21)
        Me.TextBox6.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.Location = New System.Drawing.Point(178, 219)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 20)
        Me.Label11.TabIndex = 46
        Me.Label11.Text = "Belge Tarihi"
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.Location = New System.Drawing.Point(178, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 20)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "İşlem Türü"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.Location = New System.Drawing.Point(178, 192)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Banka Seçimi"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(0, 18)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1008, 618)
        Me.TabControl1.TabIndex = 0
        '
        'CMS1
        '
        Me.CMS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.CMS1.Name = "CMS1"
        Me.CMS1.Size = New System.Drawing.Size(181, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem1.Text = "Nokta Vuruşlu (Dos)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem2.Text = "Grafik (Windows)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem3.Text = "Çıkış"
        '
        'CMS2
        '
        Me.CMS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.CMS2.Name = "CMS1"
        Me.CMS2.Size = New System.Drawing.Size(181, 70)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem4.Text = "Nokta Vuruşlu (Dos)"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem5.Text = "Grafik (Windows)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem6.Text = "Çıkış"
        '
        'CMS3
        '
        Me.CMS3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.VadeTarihiGüncelleToolStripMenuItem})
        Me.CMS3.Name = "CMS1"
        Me.CMS3.Size = New System.Drawing.Size(183, 92)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem7.Text = "Ekle"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem8.Text = "Düzelt"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem9.Text = "Sil"
        '
        'VadeTarihiGüncelleToolStripMenuItem
        '
        Me.VadeTarihiGüncelleToolStripMenuItem.Name = "VadeTarihiGüncelleToolStripMenuItem"
        Me.VadeTarihiGüncelleToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.VadeTarihiGüncelleToolStripMenuItem.Text = "Vade Tarihi Güncelle"
        '
        'BANKA_ISLEM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 618)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "BANKA_ISLEM"
        Me.ShowIcon = False
        Me.Text = "Banka İşlemleri"
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.CMS1.ResumeLayout(False)
        Me.CMS2.ResumeLayout(False)
        Me.CMS3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
