Imports eyaz.eyazdll4

''' <summary>Cari Hesap İşlemleri: the customer's credit (23) and debit (24) notes, as DEKONT_ISLEM vouchers of XCari_Hesap_Dekontlari.</summary>
Public Class CARI_ISLEM
    Inherits DEKONT_ISLEM

    Public Sub New()
        MyBase.New()
        BASLIK = "Cari Hesap İşlemleri"
        YER = "CARI"
        TURLER.Rows.Add(23, "Cari Alacak Dekontu")
        TURLER.Rows.Add(24, "Cari Borç Dekontu")
    End Sub
End Class
