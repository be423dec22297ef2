<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dizayn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents C1 As System.Windows.Forms.Label
    Friend WithEvents C2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents L_OZELLIK As System.Windows.Forms.Label
    Friend WithEvents L_ALANLAR As System.Windows.Forms.Label
    Friend WithEvents P_ADI As System.Windows.Forms.TextBox
    Friend WithEvents P_SATIR As System.Windows.Forms.TextBox
    Friend WithEvents P_SUTUN As System.Windows.Forms.TextBox
    Friend WithEvents P_UZUNLUK As System.Windows.Forms.TextBox
    Friend WithEvents P_HIZA As System.Windows.Forms.ComboBox
    Friend WithEvents P_TUR As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Dizayn))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.C1 = New System.Windows.Forms.Label()
        Me.C2 = New System.Windows.Forms.Label()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.P_TUR = New System.Windows.Forms.ComboBox()
        Me.P_HIZA = New System.Windows.Forms.ComboBox()
        Me.P_UZUNLUK = New System.Windows.Forms.TextBox()
        Me.P_SUTUN = New System.Windows.Forms.TextBox()
        Me.P_SATIR = New System.Windows.Forms.TextBox()
        Me.P_ADI = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.L_OZELLIK = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.L_ALANLAR = New System.Windows.Forms.Label()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem10, Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem15})
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem4, Me.MenuItem9})
        Me.MenuItem5.Text = "Dosya"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "Yeni Tasarım"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Tasarım Aç"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "Kaydet"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "Yeni Adla Kaydet"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.Text = "Çıkış"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14})
        Me.MenuItem10.Text = "Düzen"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "Sayfa Ayarı"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "Belge Bilgisi"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "Alanlar"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 3
        Me.MenuItem14.Text = "Özellikler"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "X:"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "Y:"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 4
        Me.MenuItem3.Text = "Alan Ekle"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 5
        Me.MenuItem15.Text = "[]"
        '
        'C1
        '
        Me.C1.BackColor = System.Drawing.Color.Black
        Me.C1.Location = New System.Drawing.Point(2, 112)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(480, 14)
        Me.C1.TabIndex = 0
        '
        'C2
        '
        Me.C2.BackColor = System.Drawing.Color.Black
        Me.C2.Location = New System.Drawing.Point(2, 146)
        Me.C2.Name = "C2"
        Me.C2.Size = New System.Drawing.Size(480, 14)
        Me.C2.TabIndex = 1
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.P_TUR)
        Me.GB1.Controls.Add(Me.P_HIZA)
        Me.GB1.Controls.Add(Me.P_UZUNLUK)
        Me.GB1.Controls.Add(Me.P_SUTUN)
        Me.GB1.Controls.Add(Me.P_SATIR)
        Me.GB1.Controls.Add(Me.P_ADI)
        Me.GB1.Controls.Add(Me.Button1)
        Me.GB1.Controls.Add(Me.Label12)
        Me.GB1.Controls.Add(Me.Label13)
        Me.GB1.Controls.Add(Me.Label10)
        Me.GB1.Controls.Add(Me.Label11)
        Me.GB1.Controls.Add(Me.Label8)
        Me.GB1.Controls.Add(Me.Label9)
        Me.GB1.Controls.Add(Me.L_OZELLIK)
        Me.GB1.Controls.Add(Me.Label6)
        Me.GB1.Controls.Add(Me.Label5)
        Me.GB1.Controls.Add(Me.Label4)
        Me.GB1.Controls.Add(Me.Label3)
        Me.GB1.Controls.Add(Me.Label2)
        Me.GB1.Controls.Add(Me.Label1)
        Me.GB1.ForeColor = System.Drawing.Color.Black
        Me.GB1.Location = New System.Drawing.Point(308, 52)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(276, 182)
        Me.GB1.TabIndex = 2
        Me.GB1.TabStop = False
        Me.GB1.Visible = False
        '
        'P_TUR
        '
        Me.P_TUR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.P_TUR.Location = New System.Drawing.Point(112, 152)
        Me.P_TUR.Name = "P_TUR"
        Me.P_TUR.Size = New System.Drawing.Size(152, 21)
        Me.P_TUR.TabIndex = 33
        '
        'P_HIZA
        '
        Me.P_HIZA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.P_HIZA.Location = New System.Drawing.Point(112, 128)
        Me.P_HIZA.Name = "P_HIZA"
        Me.P_HIZA.Size = New System.Drawing.Size(152, 21)
        Me.P_HIZA.TabIndex = 32
        '
        'P_UZUNLUK
        '
        Me.P_UZUNLUK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_UZUNLUK.Location = New System.Drawing.Point(112, 104)
        Me.P_UZUNLUK.Name = "P_UZUNLUK"
        Me.P_UZUNLUK.Size = New System.Drawing.Size(152, 20)
        Me.P_UZUNLUK.TabIndex = 31
        Me.P_UZUNLUK.Text = ""
        '
        'P_SUTUN
        '
        Me.P_SUTUN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_SUTUN.Location = New System.Drawing.Point(112, 80)
        Me.P_SUTUN.Name = "P_SUTUN"
        Me.P_SUTUN.Size = New System.Drawing.Size(152, 20)
        Me.P_SUTUN.TabIndex = 30
        Me.P_SUTUN.Text = ""
        '
        'P_SATIR
        '
        Me.P_SATIR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_SATIR.Location = New System.Drawing.Point(112, 56)
        Me.P_SATIR.Name = "P_SATIR"
        Me.P_SATIR.Size = New System.Drawing.Size(152, 20)
        Me.P_SATIR.TabIndex = 29
        Me.P_SATIR.Text = ""
        '
        'P_ADI
        '
        Me.P_ADI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P_ADI.Location = New System.Drawing.Point(112, 32)
        Me.P_ADI.Name = "P_ADI"
        Me.P_ADI.Size = New System.Drawing.Size(152, 20)
        Me.P_ADI.TabIndex = 28
        Me.P_ADI.Text = ""
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DimGray
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(243, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 16)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "X"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(80, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 18)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = ":"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 18)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Türü"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(80, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 18)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = ":"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 128)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 18)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Hizalama"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(80, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 18)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = ":"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 18)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Adı"
        '
        'L_OZELLIK
        '
        Me.L_OZELLIK.BackColor = System.Drawing.Color.DimGray
        Me.L_OZELLIK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_OZELLIK.ForeColor = System.Drawing.Color.White
        Me.L_OZELLIK.Location = New System.Drawing.Point(-2, 1)
        Me.L_OZELLIK.Name = "L_OZELLIK"
        Me.L_OZELLIK.Size = New System.Drawing.Size(282, 16)
        Me.L_OZELLIK.TabIndex = 20
        Me.L_OZELLIK.Text = "Alan Özellikleri"
        Me.L_OZELLIK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(80, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 18)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = ":"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 18)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Uzunluk"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(80, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 18)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = ":"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(80, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 18)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = ":"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 18)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Sütün"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 18)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Satır"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.Button3)
        Me.GB2.Controls.Add(Me.ListBox1)
        Me.GB2.Controls.Add(Me.Button2)
        Me.GB2.Controls.Add(Me.L_ALANLAR)
        Me.GB2.ForeColor = System.Drawing.Color.Black
        Me.GB2.Location = New System.Drawing.Point(8, 6)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(74, 46)
        Me.GB2.TabIndex = 3
        Me.GB2.TabStop = False
        Me.GB2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DimGray
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(8, 236)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 20)
        Me.Button3.TabIndex = 29
        Me.Button3.Text = "Seç"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(8, 24)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(256, 212)
        Me.ListBox1.TabIndex = 28
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DimGray
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(243, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 16)
        Me.Button2.TabIndex = 27
        Me.Button2.Text = "X"
        '
        'L_ALANLAR
        '
        Me.L_ALANLAR.BackColor = System.Drawing.Color.DimGray
        Me.L_ALANLAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(162, Byte))
        Me.L_ALANLAR.ForeColor = System.Drawing.Color.White
        Me.L_ALANLAR.Location = New System.Drawing.Point(-2, 1)
        Me.L_ALANLAR.Name = "L_ALANLAR"
        Me.L_ALANLAR.Size = New System.Drawing.Size(282, 16)
        Me.L_ALANLAR.TabIndex = 20
        Me.L_ALANLAR.Text = "Alan Listesi"
        Me.L_ALANLAR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Dizayn
        '
        Me.AllowDrop = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(606, 309)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.C2)
        Me.Controls.Add(Me.C1)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "Dizayn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[Form Tasarım Aracı]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GB1.ResumeLayout(False)
        Me.GB2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
