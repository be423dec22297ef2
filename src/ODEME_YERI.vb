Imports eyaz.eyazdll4

''' <summary>Çek / Senet Ödeme Yerleri: an AD_TANIM list kept in odeme_yeri; the cheque card picks a payment place from it (KOD).</summary>
Public Class ODEME_YERI
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "odeme_yeri"
        BASLIK = "Çek / Senet Ödeme Yerleri"
    End Sub
End Class
