Imports eyaz.eyazdll4

''' <summary>Puantaj Öndeğer Kartları: a KOD_TANIM card of the attendance templates (psablon).</summary>
Public Class PSABLON
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "psablon"
        BASLIK = "Puantaj Öndeğer Kartları"
        ARAMA = "PSABLON_Y"
        ID_KIMLIK = True
    End Sub
End Class
