<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CSBORDRO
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

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents B_BUL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents B_CARI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_CARI As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents B_YENI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_EKLE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SATSIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As eyaz.XGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.B_BUL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.B_CARI = New DevExpress.XtraEditors.SimpleButton()
        Me.L_CARI = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.B_YENI = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_EKLE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SATSIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DGV1 = New eyaz.XGrid()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Controls.Add(Me.Label4)
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(760, 24)
        Me.Label4.Text = "Çek / Senet Bordrosu"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Bordro Türü"
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(110, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(220, 23)
        Me.ComboBox1.TabIndex = 2
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel2.Controls.Add(Me.ComboBox1)
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(350, 38)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(150, 20)
        Me.KKON.TabIndex = 3
        Me.Panel2.Controls.Add(Me.KKON)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Bordro Kayıt No"
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(110, 65)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 23)
        Me.TextBox1.TabIndex = 5
        Me.Panel2.Controls.Add(Me.TextBox1)
        '
        'B_BUL
        '
        Me.B_BUL.Location = New System.Drawing.Point(216, 63)
        Me.B_BUL.Name = "B_BUL"
        Me.B_BUL.Size = New System.Drawing.Size(60, 27)
        Me.B_BUL.TabIndex = 6
        Me.B_BUL.Text = "Bul"
        Me.Panel2.Controls.Add(Me.B_BUL)
        '
        'B_ARA
        '
        Me.B_ARA.Location = New System.Drawing.Point(282, 63)
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.Size = New System.Drawing.Size(40, 27)
        Me.B_ARA.TabIndex = 7
        Me.B_ARA.Text = "..."
        Me.Panel2.Controls.Add(Me.B_ARA)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Bordro No"
        Me.Panel2.Controls.Add(Me.Label3)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(110, 95)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 23)
        Me.TextBox2.TabIndex = 9
        Me.Panel2.Controls.Add(Me.TextBox2)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Tarih"
        Me.Panel2.Controls.Add(Me.Label5)
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(110, 125)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih1.TabIndex = 11
        Me.Panel2.Controls.Add(Me.TbTarih1)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Cari Kodu"
        Me.Panel2.Controls.Add(Me.Label6)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(110, 155)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(120, 23)
        Me.TextBox3.TabIndex = 13
        Me.Panel2.Controls.Add(Me.TextBox3)
        '
        'B_CARI
        '
        Me.B_CARI.Location = New System.Drawing.Point(236, 154)
        Me.B_CARI.Name = "B_CARI"
        Me.B_CARI.Size = New System.Drawing.Size(40, 25)
        Me.B_CARI.TabIndex = 14
        Me.B_CARI.Text = "..."
        Me.Panel2.Controls.Add(Me.B_CARI)
        '
        'L_CARI
        '
        Me.L_CARI.Location = New System.Drawing.Point(282, 158)
        Me.L_CARI.Name = "L_CARI"
        Me.L_CARI.Size = New System.Drawing.Size(460, 20)
        Me.L_CARI.TabIndex = 15
        Me.Panel2.Controls.Add(Me.L_CARI)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Açıklama"
        Me.Panel2.Controls.Add(Me.Label7)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(110, 185)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(630, 23)
        Me.TextBox4.TabIndex = 17
        Me.Panel2.Controls.Add(Me.TextBox4)
        '
        'B_YENI
        '
        Me.B_YENI.Location = New System.Drawing.Point(8, 220)
        Me.B_YENI.Name = "B_YENI"
        Me.B_YENI.Size = New System.Drawing.Size(95, 27)
        Me.B_YENI.TabIndex = 18
        Me.B_YENI.Text = "Yeni"
        Me.Panel2.Controls.Add(Me.B_YENI)
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(108, 220)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(95, 27)
        Me.B_KAYIT.TabIndex = 19
        Me.B_KAYIT.Text = "Kaydet"
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        '
        'B_EKLE
        '
        Me.B_EKLE.Location = New System.Drawing.Point(208, 220)
        Me.B_EKLE.Name = "B_EKLE"
        Me.B_EKLE.Size = New System.Drawing.Size(95, 27)
        Me.B_EKLE.TabIndex = 20
        Me.B_EKLE.Text = "Satır Ekle"
        Me.Panel2.Controls.Add(Me.B_EKLE)
        '
        'B_SATSIL
        '
        Me.B_SATSIL.Location = New System.Drawing.Point(308, 220)
        Me.B_SATSIL.Name = "B_SATSIL"
        Me.B_SATSIL.Size = New System.Drawing.Size(95, 27)
        Me.B_SATSIL.TabIndex = 21
        Me.B_SATSIL.Text = "Satır Sil"
        Me.Panel2.Controls.Add(Me.B_SATSIL)
        '
        'B_SIL
        '
        Me.B_SIL.Location = New System.Drawing.Point(408, 220)
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(95, 27)
        Me.B_SIL.TabIndex = 22
        Me.B_SIL.Text = "Bordro Sil"
        Me.Panel2.Controls.Add(Me.B_SIL)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(508, 220)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(95, 27)
        Me.B_CIK.TabIndex = 23
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(610, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 20)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Toplam"
        Me.Panel2.Controls.Add(Me.Label8)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(660, 226)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 20)
        Me.Label9.TabIndex = 25
        Me.Panel2.Controls.Add(Me.Label9)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 256)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(740, 294)
        Me.DGV1.TabIndex = 26
        Me.DGV1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'CSBORDRO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "CSBORDRO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Çek / Senet Bordrosu"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
