Imports eyaz.eyazdll4

''' <summary>Kasa İşlemleri: collections (29) and payments (30) of a cash box against a customer, as DEKONT_ISLEM vouchers of XKasa_Dekontlari.</summary>
Public Class KASA_ISLEM
    Inherits DEKONT_ISLEM

    Public Sub New()
        MyBase.New()
        BASLIK = "Kasa İşlemleri"
        YER = "KASA"
        KASALI = True
        TURLER.Rows.Add(29, "Kasa Tahsilat Fişi")
        TURLER.Rows.Add(30, "Kasa Tediye Fişi")
    End Sub

    Protected Overrides Function Dekont() As XDekont
        Return New XKasa_Dekontlari
    End Function
End Class
