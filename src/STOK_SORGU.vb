Imports eyaz.eyazdll4

''' <summary>
''' Stok Sorgu: the stock cards whose code or barcode is the text typed, or whose name holds it,
''' with what is left and their purchase and sale prices.
''' </summary>
Public Class STOK_SORGU
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Stok Sorgu"
        TARIHLI = False
        ARAMALI = True
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "a_kod", 100)
        Kolon(1, "Barkod", "a_barkod", 110)
        Kolon(2, "Stok Adı", "a_adi", 220)
        Kolon(3, "Birim", "a_birim", 60)
        Kolon(4, "Kalan", "a_kalan", 80, "##,##0.###")
        Kolon(5, "Alış Fiyatı", "a_afiyat", 90, "##,##0.00##")
        Kolon(6, "Satış Fiyatı", "a_sfiyat", 90, "##,##0.00##")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        If Aranan() = "" Then Return ""
        Prm.AddRange({"@ARA", Aranan(), "@BENZER", "%" & Aranan() & "%"})
        Return "SELECT a_kod, a_barkod, a_adi, a_birim, a_kalan, a_afiyat, a_sfiyat FROM " & KUL.tfrm & "stok" &
               " WHERE a_kod = @ARA OR a_barkod = @ARA OR a_adi LIKE @BENZER ORDER BY a_kod"
    End Function
End Class
