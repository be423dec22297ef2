<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CEKSENTAH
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As eyaz.XGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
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
        Me.Label4.Size = New System.Drawing.Size(620, 24)
        Me.Label4.Text = "Karşılıksız / İade / Protestolu Çek-Senet Tahsilatı"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 20)
        Me.Label1.TabIndex = 1
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(600, 20)
        Me.Label2.TabIndex = 2
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(600, 20)
        Me.Label3.TabIndex = 3
        Me.Panel2.Controls.Add(Me.Label3)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 108)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Kasa"
        Me.Panel2.Controls.Add(Me.Label5)
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(90, 105)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(220, 23)
        Me.ComboBox1.TabIndex = 5
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel2.Controls.Add(Me.ComboBox1)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Tarih"
        Me.Panel2.Controls.Add(Me.Label6)
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(90, 135)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih1.TabIndex = 7
        Me.Panel2.Controls.Add(Me.TbTarih1)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 20)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Tutar"
        Me.Panel2.Controls.Add(Me.Label7)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(90, 165)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 23)
        Me.TextBox1.TabIndex = 9
        Me.Panel2.Controls.Add(Me.TextBox1)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Açıklama"
        Me.Panel2.Controls.Add(Me.Label8)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(90, 195)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(510, 23)
        Me.TextBox2.TabIndex = 11
        Me.Panel2.Controls.Add(Me.TextBox2)
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(394, 226)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(100, 27)
        Me.B_KAYIT.TabIndex = 12
        Me.B_KAYIT.Text = "Kaydet"
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(500, 226)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(100, 27)
        Me.B_CIK.TabIndex = 13
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 260)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(600, 170)
        Me.DGV1.TabIndex = 14
        Me.DGV1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'CEKSENTAH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 440)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "CEKSENTAH"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Karşılıksız / İade / Protestolu Çek-Senet Tahsilatı"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
