Imports eyaz.eyazdll4

''' <summary>
''' Depo İstek Analizi: the warehouse requests of the range summed by stock, with how much was
''' asked, how much was sent and what share of it was met.
''' </summary>
Public Class DEPISTEK_ANALIZ
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Depo İstek Analizi"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Stok Kodu", "skod", 100)
        Kolon(1, "Stok Adı", "sadi", 200)
        Kolon(2, "İstek Sayısı", "sayi", 80, "##,##0")
        Kolon(3, "İstenen", "istenen", 90, "##,##0.###")
        Kolon(4, "Gönderilen", "gonderilen", 90, "##,##0.###")
        Kolon(5, "Karşılama %", "oran", 80, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT S.a_kod AS skod, S.a_adi AS sadi, COUNT(*) AS sayi, SUM(D.a_miktar) AS istenen, SUM(ISNULL(D.a_kapamik, 0)) AS gonderilen,"
        SQL &= " CASE WHEN SUM(D.a_miktar) > 0 THEN 100 * SUM(ISNULL(D.a_kapamik, 0)) / SUM(D.a_miktar) ELSE 0 END AS oran"
        SQL &= " FROM " & KUL.tper & "depistdet AS D"
        SQL &= " INNER JOIN " & KUL.tper & "depistmas AS M ON D.a_id = M.a_id"
        SQL &= " INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id"
        SQL &= " WHERE M.a_tarih >= @T1 AND M.a_tarih < @T2"
        SQL &= " GROUP BY S.a_kod, S.a_adi ORDER BY S.a_kod"
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return SQL
    End Function
End Class
