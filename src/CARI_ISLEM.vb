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

    Protected Overrides Sub Bakiye_Isle(ByVal Tur As Long, ByVal Cari As Long, ByVal Kasa As Long, ByVal Tutar As Double, ByVal Isaret As String)
        BG.cari_guncelle(Cari, Tutar, If(Tur = 23, "A", "B") & Isaret)
    End Sub
End Class
