Partial Class rapor_KDVB
    Inherits System.Windows.Forms.Form

End Class
