<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cari_Islem_Kontrol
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
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents B_LISTE As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_KAYIT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.B_LISTE = New DevExpress.XtraEditors.SimpleButton()
        Me.B_KAYIT = New DevExpress.XtraEditors.SimpleButton()
        Me.B_CIK = New DevExpress.XtraEditors.SimpleButton()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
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
        Me.Label4.Text = "Cari İşlem Kontrol"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ara"
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(70, 35)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 23)
        Me.TextBox1.TabIndex = 2
        Me.Panel2.Controls.Add(Me.TextBox1)
        '
        'B_LISTE
        '
        Me.B_LISTE.Location = New System.Drawing.Point(276, 33)
        Me.B_LISTE.Name = "B_LISTE"
        Me.B_LISTE.Size = New System.Drawing.Size(80, 27)
        Me.B_LISTE.TabIndex = 3
        Me.B_LISTE.Text = "Listele"
        Me.Panel2.Controls.Add(Me.B_LISTE)
        '
        'B_KAYIT
        '
        Me.B_KAYIT.Location = New System.Drawing.Point(430, 33)
        Me.B_KAYIT.Name = "B_KAYIT"
        Me.B_KAYIT.Size = New System.Drawing.Size(80, 27)
        Me.B_KAYIT.TabIndex = 4
        Me.B_KAYIT.Text = "Kaydet"
        Me.Panel2.Controls.Add(Me.B_KAYIT)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(516, 33)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(80, 27)
        Me.B_CIK.TabIndex = 5
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 68)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(600, 380)
        Me.DGV1.TabIndex = 6
        Me.DGV1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'Cari_Islem_Kontrol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 460)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "Cari_Islem_Kontrol"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Cari İşlem Kontrol"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
