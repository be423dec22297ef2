<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FListe_Y
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DGV1 = New eyaz.XGrid()
        Me.B_Sec = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.B_Bos = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV1.BackColor = System.Drawing.Color.White
        Me.DGV1.DataSource = Nothing
        Me.DGV1.Location = New System.Drawing.Point(0, 0)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowCount = 0
        Me.DGV1.Size = New System.Drawing.Size(792, 398)
        Me.DGV1.TabIndex = 15
        Me.DGV1.X_RowCount = 0
        Me.DGV1.X_Secili_Satir = 0
        Me.DGV1.X_Secili_Sutun = ""
        '
        'B_Sec
        '
        Me.B_Sec.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Sec.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Sec.Appearance.Options.UseForeColor = True
        Me.B_Sec.Location = New System.Drawing.Point(1, 399)
        Me.B_Sec.LookAndFeel.SkinName = "Lilian"
        Me.B_Sec.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Sec.Name = "B_Sec"
        Me.B_Sec.Size = New System.Drawing.Size(79, 39)
        Me.B_Sec.TabIndex = 16
        Me.B_Sec.Text = "&Seç"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.SimpleButton1.Appearance.Options.UseForeColor = True
        Me.SimpleButton1.Location = New System.Drawing.Point(713, 399)
        Me.SimpleButton1.LookAndFeel.SkinName = "Lilian"
        Me.SimpleButton1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(79, 39)
        Me.SimpleButton1.TabIndex = 17
        Me.SimpleButton1.Text = "&Kapat"
        '
        'B_Bos
        '
        Me.B_Bos.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.B_Bos.Appearance.ForeColor = System.Drawing.Color.Black
        Me.B_Bos.Appearance.Options.UseForeColor = True
        Me.B_Bos.Location = New System.Drawing.Point(86, 399)
        Me.B_Bos.LookAndFeel.SkinName = "Lilian"
        Me.B_Bos.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B_Bos.Name = "B_Bos"
        Me.B_Bos.Size = New System.Drawing.Size(79, 39)
        Me.B_Bos.TabIndex = 18
        Me.B_Bos.Text = "&Boş"
        '
        'FListe_Y
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(793, 439)
        Me.Controls.Add(Me.B_Bos)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.B_Sec)
        Me.Controls.Add(Me.DGV1)
        Me.Name = "FListe_Y"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fiyat Listeleri"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGV1 As eyaz.XGrid
    Friend WithEvents B_Sec As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B_Bos As DevExpress.XtraEditors.SimpleButton
End Class
