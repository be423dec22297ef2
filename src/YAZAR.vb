Imports eyaz.eyazdll4

''' <summary>Eser Sahipleri (Yazarı, mucidi, patent): a KOD_TANIM card of yazar.</summary>
Public Class YAZAR
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "yazar"
        BASLIK = "Eser Sahipleri (Yazarı, mucidi, patent)"
        ARAMA = "YAZAR_Y"
    End Sub
End Class
