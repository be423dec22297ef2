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

    ''' <summary>A collection credits the customer and debits the cash box; a payment the other way round.</summary>
    Protected Overrides Sub Bakiye_Isle(ByVal Tur As Long, ByVal Cari As Long, ByVal Kasa As Long, ByVal Tutar As Double, ByVal Isaret As String)
        BG.cari_guncelle(Cari, Tutar, If(Tur = 29, "A", "B") & Isaret)
        BG.kasa_guncelle(Kasa, Tutar, If(Tur = 29, "B", "A") & Isaret)
    End Sub
End Class
