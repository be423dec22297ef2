Imports eyaz.eyazdll4

''' <summary>
''' Stok Fiyat Listesi: the purchase, sale and other prices of the stock cards (all of them, or
''' those whose code or name holds the text typed), to view and print (r_stokfiyat.frx).
''' </summary>
Public Class STOK_FIYAT
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Stok Fiyat Listesi"
        TARIHLI = False
        ARAMALI = True
        ACILISTA_LISTELE = True
        RAPOR_DOSYA = "r_stokfiyat.frx"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "a_kod", 100)
        Kolon(1, "Stok Adı", "a_adi", 220)
        Kolon(2, "Birim", "a_birim", 60)
        Kolon(3, "Alış Fiyatı", "a_afiyat", 90, "##,##0.00##")
        Kolon(4, "Satış Fiyatı", "a_sfiyat", 90, "##,##0.00##")
        Kolon(5, "Fiyat 1", "a_ofiyat1", 90, "##,##0.00##")
        Kolon(6, "Fiyat 2", "a_ofiyat2", 90, "##,##0.00##")
        Kolon(7, "Fiyat 3", "a_ofiyat3", 90, "##,##0.00##")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Prm.AddRange({"@BENZER", "%" & Aranan() & "%"})
        Return "SELECT a_kod, a_adi, a_birim, a_afiyat, a_sfiyat, a_ofiyat1, a_ofiyat2, a_ofiyat3 FROM " & KUL.tfrm & "stok" &
               " WHERE a_kod LIKE @BENZER OR a_adi LIKE @BENZER ORDER BY a_kod"
    End Function
End Class
