Imports eyaz.eyazdll4

''' <summary>Birim Tanımları: an AD_TANIM list kept in birim, under its Departman (a_depid).</summary>
Public Class Birim
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "birim"
        BASLIK = "Birim Tanımları"
        UST_KOLON = "a_depid"
        UST_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "Departman ORDER BY a_adi"
        UST_BASLIK = "Departman"
        ID_VAR = True
    End Sub
End Class
