Imports eyaz.eyazdll4

''' <summary>Nakliye Şekli Tanımları: an AD_TANIM list kept in IS_NAKSEK (the orders' and offers' a_is_naksek).</summary>
Public Class IS_NAKSEK
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "IS_NAKSEK"
        BASLIK = "Nakliye Şekli Tanımları"
        ULKELI = False
    End Sub
End Class
