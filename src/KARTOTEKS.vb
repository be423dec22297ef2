Imports eyaz.eyazdll4

''' <summary>Kartoteks: a KOD_TANIM card of the firm's card index (kartoteks).</summary>
Public Class KARTOTEKS
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "kartoteks"
        BASLIK = "Kartoteks"
        ARAMA = "KARTOTEKS_Y"
        ID_KIMLIK = True
    End Sub
End Class
