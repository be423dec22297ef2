Imports eyaz.eyazdll4

''' <summary>Stok Birim Tanımları: an AD_TANIM list kept in stokbrm.</summary>
Public Class STOKBRM
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "stokbrm"
        BASLIK = "Stok Birim Tanımları"
        ULKELI = False
    End Sub
End Class
