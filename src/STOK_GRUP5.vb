Imports eyaz.eyazdll4

''' <summary>Stok Grup (5) Tanımları: an AD_TANIM list kept in stokgrup5 (the stock cards' a_grup5).</summary>
Public Class STOK_GRUP5
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "stokgrup5"
        BASLIK = "Stok Grup (5) Tanımları"
        ULKELI = False
    End Sub
End Class
