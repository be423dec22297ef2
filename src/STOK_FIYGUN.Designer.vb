<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class STOK_FIYGUN
    Inherits System.Windows.Forms.Form

    'Bileşen Tasarımcısını kullanarak değişiklik yapabilirsiniz.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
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

    'Windows Form Tasarımcısı için gerekli
    Private components As System.ComponentModel.IContainer

    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gereklidir.  
    'Bileşen Tasarımcısını kullanarak değişiklik yapabilirsiniz.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(STOK_FIYGUN))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button23 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button24 = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CB_KDV_DAHIL = New System.Windows.Forms.RadioButton()
        Me.CB_KDV_HARIC = New System.Windows.Forms.RadioButton()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.F_KAYNAK = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.F_FDEGER = New eyaz.TNsayi()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.F_FADI = New System.Windows.Forms.ComboBox()
        Me.F_FIYAT = New System.Windows.Forms.Label()
        Me.F_FKOSUL = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.F_GUNCELLE = New DevExpress.XtraEditors.SimpleButton()
        Me.F_KAPAT = New DevExpress.XtraEditors.SimpleButton()
        Me.XGrid1 = New eyaz.XGrid()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SimpleButton1)
        Me.Panel1.Controls.Add(Me.Button23)
        Me.Panel1.Controls.Add(Me.Button24)
        Me.Panel1.Controls.Add(Me.SimpleButton3)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.SimpleButton2)
        Me.Panel1.Controls.Add(Me.F_KAYNAK)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.F_FDEGER)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label46)
        Me.Panel1.Controls.Add(Me.F_FADI)
        Me.Panel1.Controls.Add(Me.F_FIYAT)
        Me.Panel1.Controls.Add(Me.F_FKOSUL)
        Me.Panel1.Controls.Add(Me.Label44)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1212, 150)
        Me.Panel1.TabIndex = 0
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(1079, 43)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(121, 69)
        Me.SimpleButton1.TabIndex = 147
        Me.SimpleButton1.Text = "Uygula"
        '
        'Button23
        '
        Me.Button23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button23.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button23.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button23.Appearance.Options.UseFont = True
        Me.Button23.Appearance.Options.UseForeColor = True
        Me.Button23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button23.Location = New System.Drawing.Point(969, 80)
        Me.Button23.LookAndFeel.SkinName = "Lilian"
        Me.Button23.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(105, 32)
        Me.Button23.TabIndex = 151
        Me.Button23.Text = "(-) Tümünü Bırak"
        '
        'Button24
        '
        Me.Button24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button24.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button24.Appearance.ForeColor = System.Drawing.Color.Black
        Me.Button24.Appearance.Options.UseFont = True
        Me.Button24.Appearance.Options.UseForeColor = True
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.Location = New System.Drawing.Point(969, 43)
        Me.Button24.LookAndFeel.SkinName = "Lilian"
        Me.Button24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(105, 32)
        Me.Button24.TabIndex = 150
        Me.Button24.Text = "(+)  Tümünü Seç"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Appearance.Options.UseTextOptions = True
        Me.SimpleButton3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton3.Location = New System.Drawing.Point(839, 43)
        Me.SimpleButton3.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(125, 69)
        Me.SimpleButton3.TabIndex = 158
        Me.SimpleButton3.Text = "Belgeyi Tekrar Yükle"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(522, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(678, 24)
        Me.Label4.TabIndex = 157
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(337, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(174, 24)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Evrak Türü"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CB_KDV_DAHIL)
        Me.GroupBox1.Controls.Add(Me.CB_KDV_HARIC)
        Me.GroupBox1.Location = New System.Drawing.Point(522, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(311, 70)
        Me.GroupBox1.TabIndex = 155
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fiyat Gösterim Şekli"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(145, 11)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(160, 55)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Maliyet / Kar / Son hareket fiyatlarını otomatik yansıt"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CB_KDV_DAHIL
        '
        Me.CB_KDV_DAHIL.AutoSize = True
        Me.CB_KDV_DAHIL.Location = New System.Drawing.Point(6, 45)
        Me.CB_KDV_DAHIL.Name = "CB_KDV_DAHIL"
        Me.CB_KDV_DAHIL.Size = New System.Drawing.Size(118, 17)
        Me.CB_KDV_DAHIL.TabIndex = 1
        Me.CB_KDV_DAHIL.Text = "KDV Dahil Gösterim"
        Me.CB_KDV_DAHIL.UseVisualStyleBackColor = True
        '
        'CB_KDV_HARIC
        '
        Me.CB_KDV_HARIC.AutoSize = True
        Me.CB_KDV_HARIC.Checked = True
        Me.CB_KDV_HARIC.Location = New System.Drawing.Point(6, 20)
        Me.CB_KDV_HARIC.Name = "CB_KDV_HARIC"
        Me.CB_KDV_HARIC.Size = New System.Drawing.Size(119, 17)
        Me.CB_KDV_HARIC.TabIndex = 0
        Me.CB_KDV_HARIC.TabStop = True
        Me.CB_KDV_HARIC.Text = "KDV Hariç Gösterim"
        Me.CB_KDV_HARIC.UseVisualStyleBackColor = True
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Appearance.Options.UseTextOptions = True
        Me.SimpleButton2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.SimpleButton2.Location = New System.Drawing.Point(336, 43)
        Me.SimpleButton2.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(175, 69)
        Me.SimpleButton2.TabIndex = 154
        Me.SimpleButton2.Text = "Maliyet, Kar ve Son Hareket Fiyatlarını  Hesapla"
        '
        'F_KAYNAK
        '
        Me.F_KAYNAK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.F_KAYNAK.Location = New System.Drawing.Point(142, 67)
        Me.F_KAYNAK.Name = "F_KAYNAK"
        Me.F_KAYNAK.Size = New System.Drawing.Size(168, 21)
        Me.F_KAYNAK.TabIndex = 153
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 152
        Me.Label2.Text = "Kaynak Fiyat"
        '
        'F_FDEGER
        '
        Me.F_FDEGER.BackColor = System.Drawing.Color.White
        Me.F_FDEGER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.F_FDEGER.Location = New System.Drawing.Point(142, 116)
        Me.F_FDEGER.Name = "F_FDEGER"
        Me.F_FDEGER.Size = New System.Drawing.Size(168, 24)
        Me.F_FDEGER.TabIndex = 145
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1212, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Stok Fiyat Güncellemesi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(12, 123)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(124, 17)
        Me.Label46.TabIndex = 64
        Me.Label46.Text = "Güncelleme Değeri"
        '
        'F_FADI
        '
        Me.F_FADI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.F_FADI.Location = New System.Drawing.Point(142, 43)
        Me.F_FADI.Name = "F_FADI"
        Me.F_FADI.Size = New System.Drawing.Size(168, 21)
        Me.F_FADI.TabIndex = 59
        '
        'F_FIYAT
        '
        Me.F_FIYAT.Location = New System.Drawing.Point(12, 46)
        Me.F_FIYAT.Name = "F_FIYAT"
        Me.F_FIYAT.Size = New System.Drawing.Size(124, 17)
        Me.F_FIYAT.TabIndex = 57
        Me.F_FIYAT.Text = "Güncellenecek Fiyat"
        '
        'F_FKOSUL
        '
        Me.F_FKOSUL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.F_FKOSUL.Location = New System.Drawing.Point(142, 92)
        Me.F_FKOSUL.Name = "F_FKOSUL"
        Me.F_FKOSUL.Size = New System.Drawing.Size(168, 21)
        Me.F_FKOSUL.TabIndex = 63
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(12, 95)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(113, 17)
        Me.Label44.TabIndex = 62
        Me.Label44.Text = "Güncelleme Koşulu"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.F_GUNCELLE)
        Me.Panel2.Controls.Add(Me.F_KAPAT)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 602)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1212, 60)
        Me.Panel2.TabIndex = 1
        '
        'F_GUNCELLE
        '
        Me.F_GUNCELLE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.F_GUNCELLE.Appearance.Options.UseForeColor = True
        Me.F_GUNCELLE.Location = New System.Drawing.Point(4, 6)
        Me.F_GUNCELLE.LookAndFeel.SkinName = "Lilian"
        Me.F_GUNCELLE.LookAndFeel.UseDefaultLookAndFeel = False
        Me.F_GUNCELLE.Name = "F_GUNCELLE"
        Me.F_GUNCELLE.Size = New System.Drawing.Size(78, 51)
        Me.F_GUNCELLE.TabIndex = 146
        Me.F_GUNCELLE.Text = "Kaydet"
        '
        'F_KAPAT
        '
        Me.F_KAPAT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.F_KAPAT.Appearance.ForeColor = System.Drawing.Color.Black
        Me.F_KAPAT.Appearance.Options.UseForeColor = True
        Me.F_KAPAT.Image = CType(resources.GetObject("F_KAPAT.Image"), System.Drawing.Image)
        Me.F_KAPAT.Location = New System.Drawing.Point(1128, 6)
        Me.F_KAPAT.LookAndFeel.SkinName = "Lilian"
        Me.F_KAPAT.LookAndFeel.UseDefaultLookAndFeel = False
        Me.F_KAPAT.Name = "F_KAPAT"
        Me.F_KAPAT.Size = New System.Drawing.Size(81, 51)
        Me.F_KAPAT.TabIndex = 145
        Me.F_KAPAT.Tag = "0"
        Me.F_KAPAT.Text = "&Kapat"
        '
        'XGrid1
        '
        Me.XGrid1.BackColor = System.Drawing.Color.White
        Me.XGrid1.DataSource = Nothing
        Me.XGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XGrid1.Location = New System.Drawing.Point(0, 150)
        Me.XGrid1.Name = "XGrid1"
        Me.XGrid1.RowCount = 0
        Me.XGrid1.Size = New System.Drawing.Size(1212, 452)
        Me.XGrid1.TabIndex = 2
        Me.XGrid1.X_RowCount = 0
        Me.XGrid1.X_Secili_Satir = 0
        Me.XGrid1.X_Secili_Sutun = ""
        '
        'STOK_FIYGUN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1212, 662)
        Me.Controls.Add(Me.XGrid1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "STOK_FIYGUN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stok Fiyat Güncelleme"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents XGrid1 As eyaz.XGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents F_GUNCELLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents F_KAPAT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents F_FADI As System.Windows.Forms.ComboBox
    Friend WithEvents F_FIYAT As System.Windows.Forms.Label
    Friend WithEvents F_FKOSUL As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents F_FDEGER As eyaz.TNsayi
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Button23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents F_KAYNAK As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_KDV_DAHIL As System.Windows.Forms.RadioButton
    Friend WithEvents CB_KDV_HARIC As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
