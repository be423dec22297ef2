<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dokuman_Takip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dokuman_Takip))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Button37 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button35 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button33 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button34 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button61 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button62 = New DevExpress.XtraEditors.SimpleButton()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Button49 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button48 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button36 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ADI = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Button41 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ARSIV = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Button39 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button40 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_ACIKLAMA = New System.Windows.Forms.TextBox()
        Me.D_ORJINAL = New System.Windows.Forms.TextBox()
        Me.D_TARIH = New eyaz.TbTarih()
        Me.D_BELGENO = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Button38 = New DevExpress.XtraEditors.SimpleButton()
        Me.D_GRUP = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.XGrid1 = New eyaz.XGrid()
        Me.FTUR = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.DOK_TUR = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DOK_TUR)
        Me.Panel1.Controls.Add(Me.K_ID)
        Me.Panel1.Controls.Add(Me.FTUR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(969, 50)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.B_CIK)
        Me.Panel3.Controls.Add(Me.Button37)
        Me.Panel3.Controls.Add(Me.Button35)
        Me.Panel3.Controls.Add(Me.Button33)
        Me.Panel3.Controls.Add(Me.Button34)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 451)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(969, 59)
        Me.Panel3.TabIndex = 2
        '
        'B_CIK
        '
        Me.B_CIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIK.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.B_CIK.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_CIK.Appearance.Options.UseFont = True
        Me.B_CIK.Appearance.Options.UseForeColor = True
        Me.B_CIK.Image = CType(resources.GetObject("B_CIK.Image"), System.Drawing.Image)
        Me.B_CIK.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.B_CIK.Location = New System.Drawing.Point(876, 6)
        Me.B_CIK.LookAndFeel.SkinName = "Lilian"
        Me.B_CIK.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(88, 46)
        Me.B_CIK.TabIndex = 154
        Me.B_CIK.Tag = "0"
        Me.B_CIK.Text = "&Cıkış"
        '
        'Button37
        '
        Me.Button37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button37.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button37.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button37.Appearance.Options.UseFont = True
        Me.Button37.Appearance.Options.UseForeColor = True
        Me.Button37.Image = CType(resources.GetObject("Button37.Image"), System.Drawing.Image)
        Me.Button37.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button37.Location = New System.Drawing.Point(152, 5)
        Me.Button37.LookAndFeel.SkinName = "Lilian"
        Me.Button37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(141, 47)
        Me.Button37.TabIndex = 153
        Me.Button37.Text = "Dökümanı Düzelt"
        '
        'Button35
        '
        Me.Button35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button35.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button35.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button35.Appearance.Options.UseFont = True
        Me.Button35.Appearance.Options.UseForeColor = True
        Me.Button35.Image = CType(resources.GetObject("Button35.Image"), System.Drawing.Image)
        Me.Button35.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button35.Location = New System.Drawing.Point(441, 6)
        Me.Button35.LookAndFeel.SkinName = "Lilian"
        Me.Button35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(289, 46)
        Me.Button35.TabIndex = 152
        Me.Button35.Text = "Dökümanın Arşiv Kopyasını Aç"
        '
        'Button33
        '
        Me.Button33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button33.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button33.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button33.Appearance.Options.UseFont = True
        Me.Button33.Appearance.Options.UseForeColor = True
        Me.Button33.Image = CType(resources.GetObject("Button33.Image"), System.Drawing.Image)
        Me.Button33.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button33.Location = New System.Drawing.Point(5, 5)
        Me.Button33.LookAndFeel.SkinName = "Lilian"
        Me.Button33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(141, 47)
        Me.Button33.TabIndex = 150
        Me.Button33.Text = "Döküman Ekle"
        '
        'Button34
        '
        Me.Button34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button34.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button34.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button34.Appearance.Options.UseFont = True
        Me.Button34.Appearance.Options.UseForeColor = True
        Me.Button34.Image = CType(resources.GetObject("Button34.Image"), System.Drawing.Image)
        Me.Button34.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button34.Location = New System.Drawing.Point(297, 6)
        Me.Button34.LookAndFeel.SkinName = "Lilian"
        Me.Button34.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(139, 46)
        Me.Button34.TabIndex = 151
        Me.Button34.Text = "Seçilen Dökümanı Sil"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.XGrid1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(969, 401)
        Me.Panel2.TabIndex = 3
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox3.Controls.Add(Me.Button61)
        Me.GroupBox3.Controls.Add(Me.Button62)
        Me.GroupBox3.Controls.Add(Me.LinkLabel3)
        Me.GroupBox3.Controls.Add(Me.Button49)
        Me.GroupBox3.Controls.Add(Me.Button48)
        Me.GroupBox3.Controls.Add(Me.Button36)
        Me.GroupBox3.Controls.Add(Me.D_ADI)
        Me.GroupBox3.Controls.Add(Me.Label96)
        Me.GroupBox3.Controls.Add(Me.Button41)
        Me.GroupBox3.Controls.Add(Me.D_ARSIV)
        Me.GroupBox3.Controls.Add(Me.Label95)
        Me.GroupBox3.Controls.Add(Me.Button39)
        Me.GroupBox3.Controls.Add(Me.Button40)
        Me.GroupBox3.Controls.Add(Me.D_ACIKLAMA)
        Me.GroupBox3.Controls.Add(Me.D_ORJINAL)
        Me.GroupBox3.Controls.Add(Me.D_TARIH)
        Me.GroupBox3.Controls.Add(Me.D_BELGENO)
        Me.GroupBox3.Controls.Add(Me.Label94)
        Me.GroupBox3.Controls.Add(Me.Label93)
        Me.GroupBox3.Controls.Add(Me.Label92)
        Me.GroupBox3.Controls.Add(Me.Label91)
        Me.GroupBox3.Controls.Add(Me.Button38)
        Me.GroupBox3.Controls.Add(Me.D_GRUP)
        Me.GroupBox3.Controls.Add(Me.Label90)
        Me.GroupBox3.Location = New System.Drawing.Point(25, 66)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(877, 274)
        Me.GroupBox3.TabIndex = 152
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Döküman Bilgisi"
        Me.GroupBox3.Visible = False
        '
        'Button61
        '
        Me.Button61.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button61.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button61.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button61.Appearance.Options.UseFont = True
        Me.Button61.Appearance.Options.UseForeColor = True
        Me.Button61.Appearance.Options.UseTextOptions = True
        Me.Button61.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button61.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button61.Location = New System.Drawing.Point(629, 234)
        Me.Button61.LookAndFeel.SkinName = "Lilian"
        Me.Button61.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(133, 37)
        Me.Button61.TabIndex = 112
        Me.Button61.Text = "Dökümanı FTP den Oku"
        '
        'Button62
        '
        Me.Button62.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button62.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button62.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button62.Appearance.Options.UseFont = True
        Me.Button62.Appearance.Options.UseForeColor = True
        Me.Button62.Appearance.Options.UseTextOptions = True
        Me.Button62.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button62.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button62.Location = New System.Drawing.Point(629, 191)
        Me.Button62.LookAndFeel.SkinName = "Lilian"
        Me.Button62.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(133, 37)
        Me.Button62.TabIndex = 111
        Me.Button62.Text = "Dökümanı FTP de Sakla"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LinkLabel3.LinkArea = New System.Windows.Forms.LinkArea(0, 13)
        Me.LinkLabel3.Location = New System.Drawing.Point(726, 21)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(86, 16)
        Me.LinkLabel3.TabIndex = 110
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Kayıt Bilgisi"
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button49
        '
        Me.Button49.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button49.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button49.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button49.Appearance.Options.UseFont = True
        Me.Button49.Appearance.Options.UseForeColor = True
        Me.Button49.Appearance.Options.UseTextOptions = True
        Me.Button49.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button49.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button49.Location = New System.Drawing.Point(493, 234)
        Me.Button49.LookAndFeel.SkinName = "Lilian"
        Me.Button49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(129, 37)
        Me.Button49.TabIndex = 109
        Me.Button49.Text = "Dökümanı Veri Tabanından Oku"
        '
        'Button48
        '
        Me.Button48.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button48.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button48.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button48.Appearance.Options.UseFont = True
        Me.Button48.Appearance.Options.UseForeColor = True
        Me.Button48.Appearance.Options.UseTextOptions = True
        Me.Button48.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.Button48.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button48.Location = New System.Drawing.Point(491, 191)
        Me.Button48.LookAndFeel.SkinName = "Lilian"
        Me.Button48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(131, 37)
        Me.Button48.TabIndex = 108
        Me.Button48.Text = "Dökümanı Veri Tabanında Sakla"
        '
        'Button36
        '
        Me.Button36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button36.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button36.Appearance.Options.UseForeColor = True
        Me.Button36.Image = CType(resources.GetObject("Button36.Image"), System.Drawing.Image)
        Me.Button36.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button36.Location = New System.Drawing.Point(813, 104)
        Me.Button36.LookAndFeel.SkinName = "Lilian"
        Me.Button36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(33, 28)
        Me.Button36.TabIndex = 107
        '
        'D_ADI
        '
        Me.D_ADI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ADI.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ADI.Location = New System.Drawing.Point(188, 44)
        Me.D_ADI.MaxLength = 50
        Me.D_ADI.Name = "D_ADI"
        Me.D_ADI.Size = New System.Drawing.Size(624, 26)
        Me.D_ADI.TabIndex = 2
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.DimGray
        Me.Label96.Location = New System.Drawing.Point(39, 50)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(142, 20)
        Me.Label96.TabIndex = 41
        Me.Label96.Text = "Döküman Adı"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button41
        '
        Me.Button41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button41.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button41.Appearance.Options.UseForeColor = True
        Me.Button41.Location = New System.Drawing.Point(813, 73)
        Me.Button41.LookAndFeel.SkinName = "Lilian"
        Me.Button41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(33, 28)
        Me.Button41.TabIndex = 4
        Me.Button41.Text = "..."
        '
        'D_ARSIV
        '
        Me.D_ARSIV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ARSIV.BackColor = System.Drawing.Color.White
        Me.D_ARSIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ARSIV.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ARSIV.Location = New System.Drawing.Point(188, 105)
        Me.D_ARSIV.MaxLength = 500
        Me.D_ARSIV.Name = "D_ARSIV"
        Me.D_ARSIV.ReadOnly = True
        Me.D_ARSIV.Size = New System.Drawing.Size(624, 26)
        Me.D_ARSIV.TabIndex = 5
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.DimGray
        Me.Label95.Location = New System.Drawing.Point(40, 108)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(142, 20)
        Me.Label95.TabIndex = 38
        Me.Label95.Text = "Arşiv Kopyası"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button39
        '
        Me.Button39.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button39.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button39.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button39.Appearance.Options.UseFont = True
        Me.Button39.Appearance.Options.UseForeColor = True
        Me.Button39.Image = CType(resources.GetObject("Button39.Image"), System.Drawing.Image)
        Me.Button39.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button39.Location = New System.Drawing.Point(766, 234)
        Me.Button39.LookAndFeel.SkinName = "Lilian"
        Me.Button39.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(85, 37)
        Me.Button39.TabIndex = 10
        Me.Button39.Tag = "0"
        Me.Button39.Text = "&Kapat"
        '
        'Button40
        '
        Me.Button40.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button40.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button40.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button40.Appearance.Options.UseFont = True
        Me.Button40.Appearance.Options.UseForeColor = True
        Me.Button40.Image = CType(resources.GetObject("Button40.Image"), System.Drawing.Image)
        Me.Button40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button40.Location = New System.Drawing.Point(90, 232)
        Me.Button40.LookAndFeel.SkinName = "Lilian"
        Me.Button40.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(91, 34)
        Me.Button40.TabIndex = 9
        Me.Button40.Text = "Ekle"
        '
        'D_ACIKLAMA
        '
        Me.D_ACIKLAMA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ACIKLAMA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ACIKLAMA.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ACIKLAMA.Location = New System.Drawing.Point(188, 167)
        Me.D_ACIKLAMA.MaxLength = 2000
        Me.D_ACIKLAMA.Multiline = True
        Me.D_ACIKLAMA.Name = "D_ACIKLAMA"
        Me.D_ACIKLAMA.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.D_ACIKLAMA.Size = New System.Drawing.Size(275, 99)
        Me.D_ACIKLAMA.TabIndex = 8
        '
        'D_ORJINAL
        '
        Me.D_ORJINAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_ORJINAL.BackColor = System.Drawing.Color.White
        Me.D_ORJINAL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_ORJINAL.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_ORJINAL.Location = New System.Drawing.Point(188, 75)
        Me.D_ORJINAL.MaxLength = 500
        Me.D_ORJINAL.Name = "D_ORJINAL"
        Me.D_ORJINAL.ReadOnly = True
        Me.D_ORJINAL.Size = New System.Drawing.Size(624, 26)
        Me.D_ORJINAL.TabIndex = 3
        '
        'D_TARIH
        '
        Me.D_TARIH.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.D_TARIH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_TARIH.BackColor = System.Drawing.Color.White
        Me.D_TARIH.ForeColor = System.Drawing.Color.DimGray
        Me.D_TARIH.Location = New System.Drawing.Point(617, 16)
        Me.D_TARIH.Name = "D_TARIH"
        Me.D_TARIH.Size = New System.Drawing.Size(93, 23)
        Me.D_TARIH.TabIndex = 1
        '
        'D_BELGENO
        '
        Me.D_BELGENO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_BELGENO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_BELGENO.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_BELGENO.Location = New System.Drawing.Point(188, 15)
        Me.D_BELGENO.MaxLength = 50
        Me.D_BELGENO.Name = "D_BELGENO"
        Me.D_BELGENO.Size = New System.Drawing.Size(275, 26)
        Me.D_BELGENO.TabIndex = 0
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.DimGray
        Me.Label94.Location = New System.Drawing.Point(39, 164)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(142, 20)
        Me.Label94.TabIndex = 32
        Me.Label94.Text = "Döküman Açıklaması"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.DimGray
        Me.Label93.Location = New System.Drawing.Point(40, 136)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(142, 20)
        Me.Label93.TabIndex = 31
        Me.Label93.Text = "Döküman Grubu"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.DimGray
        Me.Label92.Location = New System.Drawing.Point(40, 79)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(142, 20)
        Me.Label92.TabIndex = 30
        Me.Label92.Text = "Orjinal Döküman"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.DimGray
        Me.Label91.Location = New System.Drawing.Point(469, 14)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(142, 20)
        Me.Label91.TabIndex = 29
        Me.Label91.Text = "Döküman Tarihi"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button38
        '
        Me.Button38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button38.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button38.Appearance.Options.UseForeColor = True
        Me.Button38.Location = New System.Drawing.Point(813, 134)
        Me.Button38.LookAndFeel.SkinName = "Lilian"
        Me.Button38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(33, 28)
        Me.Button38.TabIndex = 7
        Me.Button38.Text = "..."
        '
        'D_GRUP
        '
        Me.D_GRUP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.D_GRUP.BackColor = System.Drawing.Color.White
        Me.D_GRUP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.D_GRUP.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.D_GRUP.Location = New System.Drawing.Point(188, 135)
        Me.D_GRUP.MaxLength = 100
        Me.D_GRUP.Name = "D_GRUP"
        Me.D_GRUP.ReadOnly = True
        Me.D_GRUP.Size = New System.Drawing.Size(624, 26)
        Me.D_GRUP.TabIndex = 6
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.DimGray
        Me.Label90.Location = New System.Drawing.Point(39, 19)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(142, 20)
        Me.Label90.TabIndex = 24
        Me.Label90.Text = "Döküman Belge Nosu"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 0)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(967, 399)
        Me.XGrid1.TabIndex = 0
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'FTUR
        '
        Me.FTUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FTUR.Dock = System.Windows.Forms.DockStyle.Top
        Me.FTUR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.FTUR.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.FTUR.Location = New System.Drawing.Point(0, 0)
        Me.FTUR.Name = "FTUR"
        Me.FTUR.Size = New System.Drawing.Size(967, 24)
        Me.FTUR.TabIndex = 83
        Me.FTUR.Text = "< Teklif Türü >"
        Me.FTUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'K_ID
        '
        Me.K_ID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.K_ID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.K_ID.Location = New System.Drawing.Point(2, 26)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(62, 21)
        Me.K_ID.TabIndex = 84
        Me.K_ID.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.K_ID.Visible = False
        '
        'DOK_TUR
        '
        Me.DOK_TUR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DOK_TUR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DOK_TUR.Location = New System.Drawing.Point(70, 27)
        Me.DOK_TUR.Name = "DOK_TUR"
        Me.DOK_TUR.Size = New System.Drawing.Size(62, 21)
        Me.DOK_TUR.TabIndex = 85
        Me.DOK_TUR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DOK_TUR.Visible = False
        '
        'Dokuman_Takip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(969, 510)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Dokuman_Takip"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Belge Döküman Takibi"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button37 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button35 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button33 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button61 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button62 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button49 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button48 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button36 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_ADI As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Button41 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_ARSIV As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Button39 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button40 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_ACIKLAMA As System.Windows.Forms.TextBox
    Friend WithEvents D_ORJINAL As System.Windows.Forms.TextBox
    Friend WithEvents D_TARIH As eyaz.TbTarih
    Friend WithEvents D_BELGENO As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Button38 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents D_GRUP As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents DOK_TUR As System.Windows.Forms.Label
End Class
