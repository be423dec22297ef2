Imports eyaz.eyazdll4

''' <summary>Satıcı (Yayınlayan, pazarlayan v.b.): a KOD_TANIM card of yayinevi.</summary>
Public Class YAYIN_EVI
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "yayinevi"
        BASLIK = "Satıcı (Yayınlayan, pazarlayan v.b.)"
        ARAMA = "YAYIN_EVI_Y"
    End Sub
End Class
