Imports eyaz.eyazdll4

''' <summary>
''' Barkod Etiketi: the stock cards that have a barcode, whose code, barcode or name holds the
''' text typed, printed as barcode labels (r_barkod.frx).
''' </summary>
Public Class S_BARKOD
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Barkod Etiketi"
        TARIHLI = False
        ARAMALI = True
        RAPOR_DOSYA = "r_barkod.frx"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "a_kod", 100)
        Kolon(1, "Stok Adı", "a_adi", 220)
        Kolon(2, "Barkod", "a_barkod", 120)
        Kolon(3, "Barkod Tipi", "a_bartip", 80)
        Kolon(4, "Satış Fiyatı", "a_sfiyat", 90, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Prm.AddRange({"@BENZER", "%" & Aranan() & "%"})
        Return "SELECT a_kod, a_adi, a_barkod, a_bartip, a_sfiyat FROM " & KUL.tfrm & "stok" &
               " WHERE ISNULL(a_barkod, '') <> '' AND (a_kod LIKE @BENZER OR a_barkod LIKE @BENZER OR a_adi LIKE @BENZER) ORDER BY a_kod"
    End Function
End Class
