''' <summary>Bordro Senet Satırı: a note received on a slip, as CSBORDRODET takes a cheque, with its guarantor.</summary>
Public Class CSBORDRODETS
    Inherits CSBORDRODET

    Public Sub New()
        MyBase.New()
        SENET = True
    End Sub
End Class
