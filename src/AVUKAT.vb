Imports eyaz.eyazdll4

''' <summary>Avukat Tanımları: a KOD_TANIM card of avukat.</summary>
Public Class AVUKAT
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "avukat"
        BASLIK = "Avukat Tanımları"
        ARAMA = "AVUKAT_Y"
    End Sub
End Class
