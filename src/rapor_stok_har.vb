' Lists stocks that have movement lines in the chosen date range, one row per code, name and unit,
' with the movement count, the quantities in and out and their amounts. Kolonlar binds eight
' column positions to the aliases that Sorgu's SELECT produces, and Sorgu adds its date parameters
' to Prm.
Imports eyaz.eyazdll4

''' <summary>
''' İşlem Gören Stoklar: every stock that has movement lines dated in the range, with the
''' amounts that came in (G) and went out (C) and their value.
''' </summary>
Public Class rapor_stok_har
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "İşlem Gören Stoklar"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "skod", 100)
        Kolon(1, "Stok Adı", "sadi", 200)
        Kolon(2, "Birim", "a_birim", 60)
        Kolon(3, "Hareket Sayısı", "sayi", 80, "##,##0")
        Kolon(4, "Giren", "giren", 90, "##,##0.###")
        Kolon(5, "Çıkan", "cikan", 90, "##,##0.###")
        Kolon(6, "Giren Tutar", "gtutar", 100, "##,##0.00")
        Kolon(7, "Çıkan Tutar", "ctutar", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT S.a_kod AS skod, S.a_adi AS sadi, S.a_birim, COUNT(*) AS sayi,"
        ' Lines whose a_gc is neither 'G' nor 'C' still count in sayi but add to none of the four
        ' sums.
        SQL &= " SUM(CASE WHEN D.a_gc = 'G' THEN D.a_mik ELSE 0 END) AS giren,"
        SQL &= " SUM(CASE WHEN D.a_gc = 'C' THEN D.a_mik ELSE 0 END) AS cikan,"
        SQL &= " SUM(CASE WHEN D.a_gc = 'G' THEN D.a_tutar ELSE 0 END) AS gtutar,"
        SQL &= " SUM(CASE WHEN D.a_gc = 'C' THEN D.a_tutar ELSE 0 END) AS ctutar"
        SQL &= " FROM " & KUL.tper & "stkhdet AS D INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id"
        SQL &= " WHERE D.a_tarih >= @T1 AND D.a_tarih < @T2"
        SQL &= " GROUP BY S.a_kod, S.a_adi, S.a_birim ORDER BY S.a_kod"
        ' Prm receives each name followed by its value, and the range takes T1 inclusive and T2
        ' exclusive.
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return SQL
    End Function
End Class
