<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TAKSIT_ISLEM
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DGV2 As eyaz.XGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DGV1 = New eyaz.XGrid()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGV2 = New eyaz.XGrid()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.Label4.Size = New System.Drawing.Size(760, 24)
        Me.Label4.Text = "Cari Taksit İşlemleri"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.TabIndex = 1
        Me.Panel2.Controls.Add(Me.Label2)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(160, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(590, 20)
        Me.Label3.TabIndex = 2
        Me.Panel2.Controls.Add(Me.Label3)
        '
        'DGV1
        '
        Me.DGV1.Location = New System.Drawing.Point(8, 58)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.Size = New System.Drawing.Size(740, 230)
        Me.DGV1.TabIndex = 3
        Me.Panel2.Controls.Add(Me.DGV1)
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 294)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Ödemeler"
        Me.Panel2.Controls.Add(Me.Label5)
        '
        'DGV2
        '
        Me.DGV2.Location = New System.Drawing.Point(8, 316)
        Me.DGV2.Name = "DGV2"
        Me.DGV2.Size = New System.Drawing.Size(740, 160)
        Me.DGV2.TabIndex = 5
        Me.Panel2.Controls.Add(Me.DGV2)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 486)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(520, 20)
        Me.Label1.TabIndex = 6
        Me.Panel2.Controls.Add(Me.Label1)
        '
        'B_CIK
        '
        Me.B_CIK.Location = New System.Drawing.Point(648, 482)
        Me.B_CIK.Name = "B_CIK"
        Me.B_CIK.Size = New System.Drawing.Size(100, 27)
        Me.B_CIK.TabIndex = 7
        Me.B_CIK.Text = "Çıkış"
        Me.Panel2.Controls.Add(Me.B_CIK)
        '
        'TAKSIT_ISLEM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "TAKSIT_ISLEM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Cari Taksit İşlemleri"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
