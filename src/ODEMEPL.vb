Imports eyaz.eyazdll4

''' <summary>Ödeme Planları: a KOD_TANIM card of odepln.</summary>
Public Class ODEMEPL
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "odepln"
        BASLIK = "Ödeme Planları"
        ARAMA = "ODEMEPL_Y"
    End Sub
End Class
