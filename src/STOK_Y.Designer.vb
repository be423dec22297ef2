<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_Y
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SMI_DetayBilgi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMI_KampanyaListesi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMI_SubeDetay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StokDepoMiktarlarıToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StokYeterlilikToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsayi1 As eyaz.Tsayi
    Friend WithEvents Tsayi2 As eyaz.Tsayi
    Friend WithEvents Tsayi3 As eyaz.Tsayi
    Friend WithEvents XBUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XCIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XSEC As DevExpress.XtraEditors.SimpleButton
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.TV1 = New System.Windows.Forms.TreeView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SMI_DetayBilgi = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMI_KampanyaListesi = New System.Windows.Forms.ToolStripMenuItem()
        Me.SMI_SubeDetay = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.StokDepoMiktarlarıToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StokYeterlilikToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tsayi1 = New eyaz.Tsayi()
        Me.Tsayi2 = New eyaz.Tsayi()
        Me.Tsayi3 = New eyaz.Tsayi()
        Me.XBUL = New DevExpress.XtraEditors.SimpleButton()
        Me.XCIK = New DevExpress.XtraEditors.SimpleButton()
        Me.XSEC = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New eyaz.XGrid()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Size = New System.Drawing.Size(220, 28)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Grupları Listele"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(560, 62)
        Me.ComboBox7.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.TabIndex = 21
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'TV1
        '
        Me.TV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV1.Location = New System.Drawing.Point(0, 0)
        Me.TV1.Size = New System.Drawing.Size(220, 372)
        Me.TV1.Name = "TV1"
        Me.TV1.TabIndex = 0
        Me.TV1.HideSelection = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.DGV1)
        Me.SplitContainer1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 116)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 524)
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.TabIndex = 30
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TV1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Size = New System.Drawing.Size(220, 524)
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.SplitterDistance = 400
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.TabIndex = 0
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(560, 35)
        Me.ComboBox19.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.TabIndex = 12
        '
        'ComboBox18
        '
        Me.ComboBox18.Location = New System.Drawing.Point(560, 8)
        Me.ComboBox18.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.TabIndex = 5
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(162, 8)
        Me.ComboBox4.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.TabIndex = 3
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(266, 8)
        Me.TextBox1.Size = New System.Drawing.Size(230, 21)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.TabIndex = 4
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(8, 8)
        Me.ComboBox1.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.TabIndex = 2
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(8, 35)
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.TabIndex = 9
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(162, 35)
        Me.ComboBox3.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.TabIndex = 10
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(8, 62)
        Me.ComboBox5.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.TabIndex = 18
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(162, 62)
        Me.ComboBox6.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.TabIndex = 19
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(130, 89)
        Me.CheckBox1.Size = New System.Drawing.Size(130, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 28
        Me.CheckBox1.Text = "İçinde Ara"
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(820, 40)
        Me.Button4.Size = New System.Drawing.Size(86, 30)
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 16
        Me.Button4.Text = "Kriter Düzeni"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(266, 93)
        Me.Label1.Size = New System.Drawing.Size(240, 13)
        Me.Label1.AutoSize = True
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Kolon ayarları (sıfırlamak için çift tıklayın)"
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        '
        'SMI_DetayBilgi
        '
        Me.SMI_DetayBilgi.Name = "SMI_DetayBilgi"
        Me.SMI_DetayBilgi.Text = "Detay Bilgi"
        '
        'SMI_KampanyaListesi
        '
        Me.SMI_KampanyaListesi.Name = "SMI_KampanyaListesi"
        Me.SMI_KampanyaListesi.Text = "Kampanya Listesine Aktar"
        '
        'SMI_SubeDetay
        '
        Me.SMI_SubeDetay.Name = "SMI_SubeDetay"
        Me.SMI_SubeDetay.Text = "Şube Detay"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton2.Location = New System.Drawing.Point(910, 40)
        Me.SimpleButton2.Size = New System.Drawing.Size(86, 30)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.TabIndex = 17
        Me.SimpleButton2.Text = "Stok Kartı"
        '
        'StokDepoMiktarlarıToolStripMenuItem
        '
        Me.StokDepoMiktarlarıToolStripMenuItem.Name = "StokDepoMiktarlarıToolStripMenuItem"
        Me.StokDepoMiktarlarıToolStripMenuItem.Text = "Stok Depo Miktarları"
        '
        'StokYeterlilikToolStripMenuItem
        '
        Me.StokYeterlilikToolStripMenuItem.Name = "StokYeterlilikToolStripMenuItem"
        Me.StokYeterlilikToolStripMenuItem.Text = "Stok Yeterlilik"
        '
        'Tsayi1
        '
        Me.Tsayi1.Location = New System.Drawing.Point(746, 8)
        Me.Tsayi1.Size = New System.Drawing.Size(66, 21)
        Me.Tsayi1.BackColor = System.Drawing.Color.White
        Me.Tsayi1.Name = "Tsayi1"
        Me.Tsayi1.TabIndex = 6
        '
        'Tsayi2
        '
        Me.Tsayi2.Location = New System.Drawing.Point(746, 35)
        Me.Tsayi2.Size = New System.Drawing.Size(66, 21)
        Me.Tsayi2.BackColor = System.Drawing.Color.White
        Me.Tsayi2.Name = "Tsayi2"
        Me.Tsayi2.TabIndex = 13
        '
        'Tsayi3
        '
        Me.Tsayi3.Location = New System.Drawing.Point(746, 62)
        Me.Tsayi3.Size = New System.Drawing.Size(66, 21)
        Me.Tsayi3.BackColor = System.Drawing.Color.White
        Me.Tsayi3.Name = "Tsayi3"
        Me.Tsayi3.TabIndex = 22
        '
        'XBUL
        '
        Me.XBUL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XBUL.Location = New System.Drawing.Point(820, 6)
        Me.XBUL.Size = New System.Drawing.Size(86, 30)
        Me.XBUL.Name = "XBUL"
        Me.XBUL.TabIndex = 0
        Me.XBUL.Text = "Bul"
        '
        'XCIK
        '
        Me.XCIK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XCIK.Location = New System.Drawing.Point(910, 74)
        Me.XCIK.Size = New System.Drawing.Size(86, 30)
        Me.XCIK.Name = "XCIK"
        Me.XCIK.TabIndex = 25
        Me.XCIK.Text = "Çıkış"
        '
        'XSEC
        '
        Me.XSEC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XSEC.Location = New System.Drawing.Point(910, 6)
        Me.XSEC.Size = New System.Drawing.Size(86, 30)
        Me.XSEC.Name = "XSEC"
        Me.XSEC.TabIndex = 1
        Me.XSEC.Text = "Seç"
        '
        'DGV1
        '
        Me.DGV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Size = New System.Drawing.Size(776, 524)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.Name = "DGV1"
        Me.DGV1.TabIndex = 0
        Me.DGV1.ContextMenuStrip = Me.ContextMenuStrip1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(266, 35)
        Me.TextBox2.Size = New System.Drawing.Size(230, 21)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.TabIndex = 11
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(266, 62)
        Me.TextBox3.Size = New System.Drawing.Size(230, 21)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.TabIndex = 20
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 89)
        Me.RadioButton1.Size = New System.Drawing.Size(50, 21)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 26
        Me.RadioButton1.Text = "Ve"
        Me.RadioButton1.Checked = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(62, 89)
        Me.RadioButton2.Size = New System.Drawing.Size(60, 21)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 27
        Me.RadioButton2.Text = "Veya"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SMI_DetayBilgi, Me.SMI_KampanyaListesi, Me.SMI_SubeDetay, Me.StokDepoMiktarlarıToolStripMenuItem, Me.StokYeterlilikToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(510, 12)
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.AutoSize = True
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Marka"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(510, 39)
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.AutoSize = True
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Model"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(510, 66)
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.AutoSize = True
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Durum"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(716, 12)
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.AutoSize = True
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "En"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(716, 39)
        Me.Label6.Size = New System.Drawing.Size(30, 13)
        Me.Label6.AutoSize = True
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Boy"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(716, 66)
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.AutoSize = True
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Yük."
        '
        'STOK_Y
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.XSEC)
        Me.Controls.Add(Me.XCIK)
        Me.Controls.Add(Me.XBUL)
        Me.Controls.Add(Me.Tsayi3)
        Me.Controls.Add(Me.Tsayi2)
        Me.Controls.Add(Me.Tsayi1)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox18)
        Me.Controls.Add(Me.ComboBox19)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ComboBox7)
        Me.KeyPreview = True
        Me.Name = "STOK_Y"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Listesi"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
