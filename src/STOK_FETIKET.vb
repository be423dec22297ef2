Imports eyaz.eyazdll4

''' <summary>
''' Fiyat Etiketi: the stock cards whose code, barcode or name holds the text typed, with their
''' sale price, printed as shelf price labels (r_fetiket.frx).
''' </summary>
Public Class STOK_FETIKET
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Fiyat Etiketi"
        TARIHLI = False
        ARAMALI = True
        RAPOR_DOSYA = "r_fetiket.frx"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "a_kod", 100)
        Kolon(1, "Stok Adı", "a_adi", 220)
        Kolon(2, "Barkod", "a_barkod", 110)
        Kolon(3, "Birim", "a_birim", 60)
        Kolon(4, "Satış Fiyatı", "a_sfiyat", 90, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Prm.AddRange({"@BENZER", "%" & Aranan() & "%"})
        Return "SELECT a_kod, a_adi, a_barkod, a_birim, a_sfiyat FROM " & KUL.tfrm & "stok" &
               " WHERE a_kod LIKE @BENZER OR a_barkod LIKE @BENZER OR a_adi LIKE @BENZER ORDER BY a_kod"
    End Function
End Class
