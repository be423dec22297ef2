Partial Class SIPARIS
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
End Class
