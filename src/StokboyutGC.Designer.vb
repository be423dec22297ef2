<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StokboyutGC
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.G1 = New eyaz.XGrid()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(5, 510)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'G1
        '
        Me.G1.BackColor = System.Drawing.Color.White
        Me.G1.DataSource = Nothing
        Me.G1.Location = New System.Drawing.Point(5, 72)
        Me.G1.Name = "G1"
        Me.G1.RowCount = 0
        Me.G1.Size = New System.Drawing.Size(870, 334)
        Me.G1.TabIndex = 2
        Me.G1.X_RowCount = 0
        Me.G1.X_Secili_Satir = Integer.MinValue
        Me.G1.X_Secili_Sutun = ""
        '
        'StokboyutGC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 536)
        Me.Controls.Add(Me.G1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "StokboyutGC"
        Me.Text = "StokboyutGC"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents G1 As eyaz.XGrid
End Class
