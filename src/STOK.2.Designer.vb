Partial Class STOK
    Inherits System.Windows.Forms.Form

End Class
