Partial Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents TextBox19 As System.Windows.Forms.TextBox
End Class
