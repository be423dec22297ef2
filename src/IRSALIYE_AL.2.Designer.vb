Partial Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

End Class
