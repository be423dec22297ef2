Imports eyaz.eyazdll4

''' <summary>Döviz Tanımları: a KOD_TANIM card of tbl_doviz.</summary>
Public Class DOVIZ
    Inherits KOD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = "tbl_doviz"
        BASLIK = "Döviz Tanımları"
        ARAMA = "DOVIZ_Y"
        ID_KIMLIK = True
    End Sub
End Class
