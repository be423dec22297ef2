<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DEKONT_ISLEM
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
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents KKON As System.Windows.Forms.Label
    Friend WithEvents K_ID As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents B_CARI As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents B_HESAP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CbMs2 As eyaz.CbMs
    Friend WithEvents B_LISTE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.KKON = New System.Windows.Forms.Label()
        Me.K_ID = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button10 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.B_CARI = New DevExpress.XtraEditors.SimpleButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.B_HESAP = New DevExpress.XtraEditors.SimpleButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button9 = New DevExpress.XtraEditors.SimpleButton()
        Me.Button11 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CbMs2 = New eyaz.CbMs()
        Me.B_LISTE = New DevExpress.XtraEditors.SimpleButton()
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
        Me.Label4.Size = New System.Drawing.Size(660, 24)
        Me.Label4.Text = ""
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "İşlem Türü"
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(110, 35)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(220, 23)
        Me.ComboBox4.TabIndex = 2
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel2.Controls.Add(Me.ComboBox4)
        '
        'KKON
        '
        Me.KKON.Location = New System.Drawing.Point(350, 38)
        Me.KKON.Name = "KKON"
        Me.KKON.Size = New System.Drawing.Size(150, 20)
        Me.KKON.TabIndex = 3
        Me.Panel2.Controls.Add(Me.KKON)
        '
        'K_ID
        '
        Me.K_ID.Location = New System.Drawing.Point(510, 38)
        Me.K_ID.Name = "K_ID"
        Me.K_ID.Size = New System.Drawing.Size(100, 20)
        Me.K_ID.TabIndex = 4
        Me.Panel2.Controls.Add(Me.K_ID)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "İşlem No"
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(110, 65)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(120, 23)
        Me.TextBox7.TabIndex = 6
        Me.Panel2.Controls.Add(Me.TextBox7)
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(236, 63)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(160, 27)
        Me.Button10.TabIndex = 7
        Me.Button10.Text = "F5 Otomatik No,    Bul"
        Me.Panel2.Controls.Add(Me.Button10)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Belge No"
        Me.Panel2.Controls.Add(Me.Label3)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(110, 95)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(120, 23)
        Me.TextBox8.TabIndex = 9
        Me.Panel2.Controls.Add(Me.TextBox8)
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
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(110, 155)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(120, 23)
        Me.TextBox6.TabIndex = 13
        Me.Panel2.Controls.Add(Me.TextBox6)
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
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(282, 158)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(360, 20)
        Me.Label13.TabIndex = 15
        Me.Panel2.Controls.Add(Me.Label13)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Kasa"
        Me.Panel2.Controls.Add(Me.Label7)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(110, 185)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(220, 23)
        Me.ComboBox1.TabIndex = 17
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel2.Controls.Add(Me.ComboBox1)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 188)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Hesap Kodu"
        Me.Panel2.Controls.Add(Me.Label11)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(110, 185)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 23)
        Me.TextBox2.TabIndex = 17
        Me.Panel2.Controls.Add(Me.TextBox2)
        '
        'B_HESAP
        '
        Me.B_HESAP.Location = New System.Drawing.Point(236, 184)
        Me.B_HESAP.Name = "B_HESAP"
        Me.B_HESAP.Size = New System.Drawing.Size(40, 25)
        Me.B_HESAP.TabIndex = 17
        Me.B_HESAP.Text = "..."
        Me.Panel2.Controls.Add(Me.B_HESAP)
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(282, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(360, 20)
        Me.Label12.TabIndex = 17
        Me.Panel2.Controls.Add(Me.Label12)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Tutar"
        Me.Panel2.Controls.Add(Me.Label8)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(110, 215)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 23)
        Me.TextBox1.TabIndex = 19
        Me.Panel2.Controls.Add(Me.TextBox1)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Açıklama"
        Me.Panel2.Controls.Add(Me.Label9)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(110, 245)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(530, 23)
        Me.TextBox9.TabIndex = 21
        Me.Panel2.Controls.Add(Me.TextBox9)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(8, 280)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 27)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "&Ekle"
        Me.Panel2.Controls.Add(Me.Button3)
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(114, 280)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 27)
        Me.Button9.TabIndex = 23
        Me.Button9.Text = "&Kaydet"
        Me.Panel2.Controls.Add(Me.Button9)
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(220, 280)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 27)
        Me.Button11.TabIndex = 24
        Me.Button11.Text = "&Sil"
        Me.Panel2.Controls.Add(Me.Button11)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(326, 280)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(100, 27)
        Me.B_CIK.TabIndex = 25
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 321)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 20)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Liste"
        Me.Panel2.Controls.Add(Me.Label10)
        '
        'CbMs2
        '
        Me.CbMs2.Location = New System.Drawing.Point(110, 318)
        Me.CbMs2.Name = "CbMs2"
        Me.CbMs2.Size = New System.Drawing.Size(220, 21)
        Me.CbMs2.TabIndex = 27
        Me.Panel2.Controls.Add(Me.CbMs2)
        '
        'B_LISTE
        '
        Me.B_LISTE.Location = New System.Drawing.Point(336, 315)
        Me.B_LISTE.Name = "B_LISTE"
        Me.B_LISTE.Size = New System.Drawing.Size(100, 27)
        Me.B_LISTE.TabIndex = 28
        Me.B_LISTE.Text = "Listele"
        Me.Panel2.Controls.Add(Me.B_LISTE)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 350)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(640, 260)
        Me.DGV1.TabIndex = 29
        Me.DGV1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'DEKONT_ISLEM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 620)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "DEKONT_ISLEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " "
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
