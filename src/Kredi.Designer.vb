<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kredi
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents B_HESAPLA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_SIL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV2 As System.Windows.Forms.DataGridView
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.B_HESAPLA = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_SIL = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV2 = New System.Windows.Forms.DataGridView()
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
        Me.Label4.Size = New System.Drawing.Size(780, 24)
        Me.Label4.Text = "Banka Kredi Kayıtları"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Banka"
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
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Kredi Tarihi"
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(110, 65)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih1.TabIndex = 4
        Me.Panel2.Controls.Add(Me.TbTarih1)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "İşlem No"
        Me.Panel2.Controls.Add(Me.Label3)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(110, 95)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 23)
        Me.TextBox1.TabIndex = 6
        Me.Panel2.Controls.Add(Me.TextBox1)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Belge No"
        Me.Panel2.Controls.Add(Me.Label5)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(110, 125)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 23)
        Me.TextBox2.TabIndex = 8
        Me.Panel2.Controls.Add(Me.TextBox2)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Açıklama"
        Me.Panel2.Controls.Add(Me.Label6)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(110, 155)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(280, 23)
        Me.TextBox3.TabIndex = 10
        Me.Panel2.Controls.Add(Me.TextBox3)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Kredi Tutarı"
        Me.Panel2.Controls.Add(Me.Label7)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(110, 185)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(120, 23)
        Me.TextBox4.TabIndex = 12
        Me.Panel2.Controls.Add(Me.TextBox4)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 218)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Aylık Faiz %"
        Me.Panel2.Controls.Add(Me.Label8)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(110, 215)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(80, 23)
        Me.TextBox5.TabIndex = 14
        Me.Panel2.Controls.Add(Me.TextBox5)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Taksit Sayısı"
        Me.Panel2.Controls.Add(Me.Label9)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(110, 245)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(80, 23)
        Me.TextBox6.TabIndex = 16
        Me.Panel2.Controls.Add(Me.TextBox6)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(200, 218)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 20)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "KKDF %"
        Me.Panel2.Controls.Add(Me.Label10)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(262, 215)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(60, 23)
        Me.TextBox7.TabIndex = 18
        Me.Panel2.Controls.Add(Me.TextBox7)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(200, 248)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 20)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "BSMV %"
        Me.Panel2.Controls.Add(Me.Label11)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(262, 245)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(60, 23)
        Me.TextBox8.TabIndex = 20
        Me.Panel2.Controls.Add(Me.TextBox8)
        '
        'B_HESAPLA
        '
        Me.B_HESAPLA.Location = New System.Drawing.Point(8, 280)
        Me.B_HESAPLA.Name = "B_HESAPLA"
        Me.B_HESAPLA.Size = New System.Drawing.Size(95, 27)
        Me.B_HESAPLA.TabIndex = 21
        Me.B_HESAPLA.Text = "Hesapla"
        Me.Panel2.Controls.Add(Me.B_HESAPLA)
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(108, 280)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(95, 27)
        Me.B_KAYIT.TabIndex = 22
        Me.B_KAYIT.Text = "Kaydet"
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        '
        'B_SIL
        '
        Me.B_SIL.Location = New System.Drawing.Point(208, 280)
        Me.B_SIL.Name = "B_SIL"
        Me.B_SIL.Size = New System.Drawing.Size(95, 27)
        Me.B_SIL.TabIndex = 23
        Me.B_SIL.Text = "Sil"
        Me.Panel2.Controls.Add(Me.B_SIL)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(308, 280)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(95, 27)
        Me.B_CIK.TabIndex = 24
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'DGV2
        '
        Me.DGV2.Location = New System.Drawing.Point(410, 35)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(360, 272)
        Me.DGV2.TabIndex = 25
        Me.Panel2.Controls.Add(Me.DGV2)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 316)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(762, 274)
        Me.DGV1.TabIndex = 26
        Me.DGV1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'Kredi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 600)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "Kredi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Banka Kredi Kayıtları"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
