<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SMMB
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
    Friend WithEvents T_CARI As System.Windows.Forms.TextBox
    Friend WithEvents B_ARA As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents L_CARI As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TbTarih1 As eyaz.TbTarih
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.T_CARI = New System.Windows.Forms.TextBox()
        Me.B_ARA = New DevExpress.XtraEditors.SimpleButton()
        Me.L_CARI = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbTarih1 = New eyaz.TbTarih()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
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
        Me.Label4.Size = New System.Drawing.Size(560, 24)
        Me.Label4.Text = "Serbest Meslek Makbuzu"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cari Kodu"
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'T_CARI
        '
        Me.T_CARI.Location = New System.Drawing.Point(120, 35)
        Me.T_CARI.Name = "T_CARI"
        Me.T_CARI.Size = New System.Drawing.Size(120, 23)
        Me.T_CARI.TabIndex = 2
        Me.Panel2.Controls.Add(Me.T_CARI)
        '
        'B_ARA
        '
        Me.B_ARA.Location = New System.Drawing.Point(246, 34)
        Me.B_ARA.Name = "B_ARA"
        Me.B_ARA.Size = New System.Drawing.Size(40, 25)
        Me.B_ARA.TabIndex = 3
        Me.B_ARA.Text = "..."
        Me.Panel2.Controls.Add(Me.B_ARA)
        '
        'L_CARI
        '
        Me.L_CARI.Location = New System.Drawing.Point(292, 38)
        Me.L_CARI.Name = "L_CARI"
        Me.L_CARI.Size = New System.Drawing.Size(260, 20)
        Me.L_CARI.TabIndex = 4
        Me.Panel2.Controls.Add(Me.L_CARI)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Tarih"
        Me.Panel2.Controls.Add(Me.Label3)
        '
        'TbTarih1
        '
        Me.TbTarih1.Location = New System.Drawing.Point(120, 65)
        Me.TbTarih1.Name = "TbTarih1"
        Me.TbTarih1.Size = New System.Drawing.Size(90, 23)
        Me.TbTarih1.TabIndex = 6
        Me.Panel2.Controls.Add(Me.TbTarih1)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Belge No"
        Me.Panel2.Controls.Add(Me.Label5)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(120, 95)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(120, 23)
        Me.TextBox1.TabIndex = 8
        Me.Panel2.Controls.Add(Me.TextBox1)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Brüt Tutar"
        Me.Panel2.Controls.Add(Me.Label6)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(120, 125)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(120, 23)
        Me.TextBox2.TabIndex = 10
        Me.Panel2.Controls.Add(Me.TextBox2)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "KDV %"
        Me.Panel2.Controls.Add(Me.Label7)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(120, 155)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60, 23)
        Me.TextBox3.TabIndex = 12
        Me.Panel2.Controls.Add(Me.TextBox3)
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Stopaj %"
        Me.Panel2.Controls.Add(Me.Label8)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(120, 185)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(60, 23)
        Me.TextBox4.TabIndex = 14
        Me.Panel2.Controls.Add(Me.TextBox4)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 218)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Açıklama"
        Me.Panel2.Controls.Add(Me.Label9)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(120, 215)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(420, 23)
        Me.TextBox5.TabIndex = 16
        Me.Panel2.Controls.Add(Me.TextBox5)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 250)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(540, 20)
        Me.Label2.TabIndex = 17
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(354, 285)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(90, 27)
        Me.B_KAYIT.TabIndex = 18
        Me.B_KAYIT.Text = "Kaydet"
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(450, 285)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(90, 27)
        Me.B_CIK.TabIndex = 19
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'SMMB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 330)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "SMMB"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Serbest Meslek Makbuzu"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
