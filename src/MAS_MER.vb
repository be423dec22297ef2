Imports eyaz.eyazdll4

''' <summary>Masraf Merkezleri: a KOD_TANIM card of masmer.</summary>
Public Class MAS_MER
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "masmer"
        BASLIK = "Masraf Merkezleri"
        ARAMA = "MAS_MER_Y"
    End Sub
End Class
