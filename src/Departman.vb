Imports eyaz.eyazdll4

''' <summary>Departman Tanımları: an AD_TANIM list kept in Departman, under its Şube (a_subeid).</summary>
Public Class Departman
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "Departman"
        BASLIK = "Departman Tanımları"
        UST_KOLON = "a_subeid"
        UST_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "sube ORDER BY a_adi"
        UST_BASLIK = "Şube"
        ID_VAR = True
    End Sub
End Class
