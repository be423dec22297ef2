Imports eyaz.eyazdll4

''' <summary>Şehir Tanımları: an AD_TANIM list kept in tbl_sehir.</summary>
Public Class SEHIR
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = "tbl_sehir"
        BASLIK = "Şehir Tanımları"
        ULKELI = True
    End Sub
End Class
