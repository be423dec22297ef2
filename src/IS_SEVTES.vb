Imports eyaz.eyazdll4

''' <summary>Sevk Teslim Tanımları: an AD_TANIM list kept in IS_SEVTES (the orders' and offers' a_is_sevsek).</summary>
Public Class IS_SEVTES
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "IS_SEVTES"
        BASLIK = "Sevk Teslim Tanımları"
        ULKELI = False
    End Sub
End Class
