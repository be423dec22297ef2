Imports eyaz.eyazdll4

''' <summary>
''' Ülke İl Tanımları: an AD_TANIM list of the provinces (tbl_il, numbered in a_id) of the country
''' chosen above (a_ulkeid holds the tbl_ulke id), the provinces that CARI_ADRES2 offers for a country.
''' </summary>
Public Class ulkeil
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = "tbl_il"
        BASLIK = "Ülke İl Tanımları"
        UST_KOLON = "a_ulkeid"
        UST_SQL = "SELECT a_id, a_adi FROM tbl_ulke ORDER BY a_adi"
        UST_BASLIK = "Ülke"
        ID_VAR = True
    End Sub
End Class
