Partial Class FATURA_SAT
    Inherits System.Windows.Forms.Form

End Class
