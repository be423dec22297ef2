' Builds a per-account purchase and sales summary for the chosen date range. The constructor sets
' the title, search box and report file, Kolonlar binds each grid column to a query alias, and
' Sorgu supplies the SQL and its parameters. The invoice type lists come from rapor_fatdok, so
' changing them there changes this report too.
Imports eyaz.eyazdll4

''' <summary>
''' Cari Bazında Alış / Satış: for each account, the purchase and the sales invoices dated in the
''' range, their number and totals, and the difference between sales and purchases.
''' </summary>
Public Class rapor_fat_ab
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Cari Bazında Alış / Satış Faturaları"
        ARAMALI = True
        RAPOR_DOSYA = "r_fat_ab.frx"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Cari Kodu", "ckod", 100)
        Kolon(1, "Cari Adı", "cadi", 220)
        Kolon(2, "Alış Sayısı", "asayi", 70, "##,##0")
        Kolon(3, "Alış Toplamı", "atop", 110, "##,##0.00")
        Kolon(4, "Satış Sayısı", "ssayi", 70, "##,##0")
        Kolon(5, "Satış Toplamı", "stop", 110, "##,##0.00")
        Kolon(6, "Fark", "fark", 110, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        ' The WHERE clause keeps only sales and purchase types, so every row this test rejects is
        ' a purchase and feeds the ELSE branches.
        Dim SATIS As String = "M.a_tur IN (" & rapor_fatdok.SATIS_TURLERI & ")"
        SQL = "SELECT C.a_kod AS ckod, C.a_adi AS cadi,"
        SQL &= " SUM(CASE WHEN " & SATIS & " THEN 0 ELSE 1 END) AS asayi, SUM(CASE WHEN " & SATIS & " THEN 0 ELSE M.a_tuttop END) AS atop,"
        SQL &= " SUM(CASE WHEN " & SATIS & " THEN 1 ELSE 0 END) AS ssayi, SUM(CASE WHEN " & SATIS & " THEN M.a_tuttop ELSE 0 END) AS stop,"
        ' Sales count positive and purchases negative, so 1000 of sales and 400 of purchases give
        ' a fark of 600.
        SQL &= " SUM(CASE WHEN " & SATIS & " THEN M.a_tuttop ELSE -M.a_tuttop END) AS fark"
        ' The inner join drops invoices whose account row is missing.
        SQL &= " FROM " & KUL.tper & "stkhmas AS M INNER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id"
        SQL &= " WHERE M.a_tur IN (" & rapor_fatdok.SATIS_TURLERI & ", " & rapor_fatdok.ALIS_TURLERI & ") AND M.a_tarih >= @T1 AND M.a_tarih < @T2"
        SQL &= " AND (C.a_kod LIKE @BENZER OR C.a_adi LIKE @BENZER)"
        SQL &= " GROUP BY C.a_kod, C.a_adi ORDER BY C.a_kod"
        ' Prm takes alternating name and value entries, and @T2 is an exclusive upper bound.
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih(), "@BENZER", "%" & Aranan() & "%"})
        Return SQL
    End Function
End Class
