Partial Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Button6 As Button
    Friend WithEvents Button11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
