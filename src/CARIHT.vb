Imports eyaz.eyazdll4

''' <summary>Cari Hesap Tür Tanımları: an AD_TANIM list kept in cariht.</summary>
Public Class CARIHT
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "cariht"
        BASLIK = "Cari Hesap Tür Tanımları"
        ULKELI = False
    End Sub
End Class
