Imports eyaz.eyazdll4

''' <summary>Cari Hesap Grup Tanımları: an AD_TANIM list kept in carihg.</summary>
Public Class CARIHG
    Inherits AD_TANIM

    Public Sub New()
        MyBase.New()
        TABLO = KUL.tfrm & "carihg"
        BASLIK = "Cari Hesap Grup Tanımları"
        ULKELI = False
    End Sub
End Class
