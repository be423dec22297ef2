<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FATURA_PARI
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Button16 As Button
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Button17 As Button
    Friend WithEvents Label31 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label32 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Button4 As Button
    Friend WithEvents ContextMenu1 As ContextMenu
    Friend WithEvents MenuItem1 As MenuItem
    Friend WithEvents MenuItem18 As MenuItem
    Friend WithEvents MenuItem2 As MenuItem
    Friend WithEvents MenuItem3 As MenuItem
    Friend WithEvents MenuItem4 As MenuItem
    Friend WithEvents MenuItem5 As MenuItem
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents Button6 As Button
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'FATURA_PARI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Name = "FATURA_PARI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hızlı Satış İade Faturası"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
