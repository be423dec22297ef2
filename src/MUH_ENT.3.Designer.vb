Partial Class MUH_ENT
    Inherits System.Windows.Forms.Form

End Class
