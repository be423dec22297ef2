Imports eyaz.eyazdll4

''' <summary>Ödeme Şekli Tanımları: an AD_TANIM list kept in IS_ODESEKIL (the orders' and offers' a_is_odesek).</summary>
Public Class IS_ODESEKIL
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "IS_ODESEKIL"
        BASLIK = "Ödeme Şekli Tanımları"
        ULKELI = False
    End Sub
End Class
