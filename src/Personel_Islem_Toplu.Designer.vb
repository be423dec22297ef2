<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Personel_Islem_Toplu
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Personel_Islem_Toplu))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIKIS = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeğeriYayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BelgeTürüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AçıklanaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖdemeTürüToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KasaBankaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ŞubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TutarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TB_TAR = New eyaz.TbTarih()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TbTarih2 = New eyaz.TbTarih()
        Me.Button16 = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Button16)
        Me.Panel3.Controls.Add(Me.Button11)
        Me.Panel3.Controls.Add(Me.B_CIKIS)
        Me.Panel3.Controls.Add(Me.B_EKLE)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 451)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(865, 54)
        Me.Panel3.TabIndex = 3
        '
        'Button11
        '
        Me.Button11.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button11.Appearance.Options.UseForeColor = True
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(107, 2)
        Me.Button11.LookAndFeel.SkinName = "Lilian"
        Me.Button11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(101, 49)
        Me.Button11.TabIndex = 174
        Me.Button11.Text = "&Yeni"
        '
        'B_CIKIS
        '
        Me.B_CIKIS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.B_CIKIS.Image = My.Resources.Resources.cikis
        Me.B_CIKIS.Location = New System.Drawing.Point(762, 1)
        Me.B_CIKIS.LookAndFeel.SkinName = "Lilian"
        Me.B_CIKIS.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_CIKIS.Name = "B_CIKIS"
        Me.B_CIKIS.Size = New System.Drawing.Size(101, 49)
        Me.B_CIKIS.TabIndex = 172
        Me.B_CIKIS.Text = "Çıkış"
        '
        'B_EKLE
        '
        Me.B_EKLE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_EKLE.Image = My.Resources.Resources.sec
        Me.B_EKLE.Location = New System.Drawing.Point(0, 1)
        Me.B_EKLE.LookAndFeel.SkinName = "Lilian"
        Me.B_EKLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(101, 49)
        Me.B_EKLE.TabIndex = 173
        Me.B_EKLE.Text = "&Kaydet"
        '
        'DGV1
        '
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(3, 85)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(865, 366)
        Me.DGV1.TabIndex = 172
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeğeriYayToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(131, 26)
        '
        'DeğeriYayToolStripMenuItem
        '
        Me.DeğeriYayToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BelgeTürüToolStripMenuItem, Me.AçıklanaToolStripMenuItem, Me.ÖdemeTürüToolStripMenuItem, Me.KasaBankaToolStripMenuItem, Me.ŞubeToolStripMenuItem, Me.TutarToolStripMenuItem})
        Me.DeğeriYayToolStripMenuItem.Name = "DeğeriYayToolStripMenuItem"
        Me.DeğeriYayToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.DeğeriYayToolStripMenuItem.Text = "Değeri Yay"
        '
        'BelgeTürüToolStripMenuItem
        '
        Me.BelgeTürüToolStripMenuItem.Name = "BelgeTürüToolStripMenuItem"
        Me.BelgeTürüToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.BelgeTürüToolStripMenuItem.Text = "Belge Türü"
        '
        'AçıklanaToolStripMenuItem
        '
        Me.AçıklanaToolStripMenuItem.Name = "AçıklanaToolStripMenuItem"
        Me.AçıklanaToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.AçıklanaToolStripMenuItem.Text = "Açıklama"
        '
        'ÖdemeTürüToolStripMenuItem
        '
        Me.ÖdemeTürüToolStripMenuItem.Name = "ÖdemeTürüToolStripMenuItem"
        Me.ÖdemeTürüToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ÖdemeTürüToolStripMenuItem.Text = "Ödeme Türü"
        '
        'KasaBankaToolStripMenuItem
        '
        Me.KasaBankaToolStripMenuItem.Name = "KasaBankaToolStripMenuItem"
        Me.KasaBankaToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.KasaBankaToolStripMenuItem.Text = "Kasa / Banka "
        '
        'ŞubeToolStripMenuItem
        '
        Me.ŞubeToolStripMenuItem.Name = "ŞubeToolStripMenuItem"
        Me.ŞubeToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.ŞubeToolStripMenuItem.Text = "Şube"
        '
        'TutarToolStripMenuItem
        '
        Me.TutarToolStripMenuItem.Name = "TutarToolStripMenuItem"
        Me.TutarToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.TutarToolStripMenuItem.Text = "Tutar"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(879, 534)
        Me.TabControl1.TabIndex = 173
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.XGrid1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(871, 508)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bulunan Kayıtlar"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(3, 66)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(865, 385)
        Me.XGrid1.TabIndex = 173
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 451)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(865, 54)
        Me.Panel2.TabIndex = 1
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button6.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button6.Appearance.Options.UseFont = True
        Me.Button6.Appearance.Options.UseForeColor = True
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(782, 3)
        Me.Button6.LookAndFeel.SkinName = "Lilian"
        Me.Button6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 46)
        Me.Button6.TabIndex = 65
        Me.Button6.Tag = "0"
        Me.Button6.Text = "&Cıkış"
        '
        'Button3
        '
        Me.Button3.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button3.Appearance.Options.UseFont = True
        Me.Button3.Appearance.Options.UseForeColor = True
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(3, 3)
        Me.Button3.LookAndFeel.SkinName = "Lilian"
        Me.Button3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(78, 46)
        Me.Button3.TabIndex = 62
        Me.Button3.Text = "&Ekle"
        '
        'Button5
        '
        Me.Button5.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button5.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button5.Appearance.Options.UseFont = True
        Me.Button5.Appearance.Options.UseForeColor = True
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(171, 3)
        Me.Button5.LookAndFeel.SkinName = "Lilian"
        Me.Button5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(78, 46)
        Me.Button5.TabIndex = 64
        Me.Button5.Text = "Sil"
        '
        'Button4
        '
        Me.Button4.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Button4.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button4.Appearance.Options.UseFont = True
        Me.Button4.Appearance.Options.UseForeColor = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(87, 3)
        Me.Button4.LookAndFeel.SkinName = "Lilian"
        Me.Button4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(78, 46)
        Me.Button4.TabIndex = 63
        Me.Button4.Text = "&Düzelt"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.TbTarih1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.TB_TAR)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(865, 63)
        Me.Panel1.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button2.Appearance.Options.UseForeColor = True
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(790, 3)
        Me.Button2.LookAndFeel.SkinName = "Lilian"
        Me.Button2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 54)
        Me.Button2.TabIndex = 60
        Me.Button2.Text = "&Bul"
        '
        'TbTarih1
        '
        Me.TbTarih1.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih1.BackColor = System.Drawing.Color.White
        Me.TbTarih1.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih1.Location = New System.Drawing.Point(319, 8)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(102, 23)
        Me.TbTarih1.TabIndex = 59
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(5, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 20)
        Me.Label7.TabIndex = 58
        Me.Label7.Text = "Açıklama"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(243, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "Bit.Tar."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 20)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Baş.Tar."
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(97, 35)
        Me.TextBox4.MaxLength = 10
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(661, 20)
        Me.TextBox4.TabIndex = 55
        '
        'TB_TAR
        '
        Me.TB_TAR.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TB_TAR.BackColor = System.Drawing.Color.White
        Me.TB_TAR.ForeColor = System.Drawing.Color.DimGray
        Me.TB_TAR.Location = New System.Drawing.Point(97, 9)
        Me.TB_TAR.Name = "TB_TAR"
        Me.TB_TAR.Size = New System.Drawing.Size(102, 23)
        Me.TB_TAR.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DGV1)
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(871, 508)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "İşlenen kayıtlar"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.KKON)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.TextBox1)
        Me.Panel4.Controls.Add(Me.TbTarih2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(865, 82)
        Me.Panel4.TabIndex = 4
        '
        'KKON
        '
        Me.KKON.Dock = System.Windows.Forms.DockStyle.Top
        Me.KKON.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.KKON.ForeColor = System.Drawing.Color.Green
        Me.KKON.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.KKON.Location = New System.Drawing.Point(0, 0)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(865, 24)
        Me.KKON.TabIndex = 88
        Me.KKON.Text = "YENİ KAYIT"
        Me.KKON.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Açıklama"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 20)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Tarih"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(97, 50)
        Me.TextBox1.MaxLength = 10
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(543, 20)
        Me.TextBox1.TabIndex = 60
        '
        'TbTarih2
        '
        Me.TbTarih2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.TbTarih2.BackColor = System.Drawing.Color.White
        Me.TbTarih2.ForeColor = System.Drawing.Color.DimGray
        Me.TbTarih2.Location = New System.Drawing.Point(97, 24)
        Me.TbTarih2.Name = "TbTarih2"
        Me.TbTarih2.Size = New System.Drawing.Size(102, 23)
        Me.TbTarih2.TabIndex = 59
        '
        'Button16
        '
        Me.Button16.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Button16.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button16.Appearance.Options.UseFont = True
        Me.Button16.Appearance.Options.UseForeColor = True
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button16.Location = New System.Drawing.Point(420, 2)
        Me.Button16.LookAndFeel.SkinName = "Lilian"
        Me.Button16.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(93, 48)
        Me.Button16.TabIndex = 175
        Me.Button16.Text = "Yedekle"
        '
        'Personel_Islem_Toplu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(879, 534)
        Me.Controls.Add(Me.TabControl1)
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.Name = "Personel_Islem_Toplu"
        Me.Text = "Toplu Personel İşlemleri"
        Me.Panel3.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents B_CIKIS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_EKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeğeriYayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BelgeTürüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AçıklanaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖdemeTürüToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KasaBankaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ŞubeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TutarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TB_TAR As eyaz.TbTarih
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TbTarih2 As eyaz.TbTarih
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Button16 As DevExpress.XtraEditors.SimpleButton
End Class
