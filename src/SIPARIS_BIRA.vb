''' <summary>Alınan Sipariş Birleştir: SIPARIS_BIR for the received orders (TUR 33).</summary>
Public Class SIPARIS_BIRA
    Inherits SIPARIS_BIR

    Public Sub New()
        MyBase.New()
        TUR = 33
    End Sub
End Class
