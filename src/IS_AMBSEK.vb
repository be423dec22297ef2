Imports eyaz.eyazdll4

''' <summary>Ambalaj Şekli Tanımları: an AD_TANIM list kept in IS_AMBSEK (the orders' and offers' a_is_ambsek).</summary>
Public Class IS_AMBSEK
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "IS_AMBSEK"
        BASLIK = "Ambalaj Şekli Tanımları"
        ULKELI = False
    End Sub
End Class
