Partial Public Class TAKSIT
    ''' <summary>The document number of the invoice being put into instalments (FATURA_SAT sets it); the late-payment note names it.</summary>
    Public BELGENO As String = ""
End Class
