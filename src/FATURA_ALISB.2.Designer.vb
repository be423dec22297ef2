Partial Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents Button6 As Button
End Class
