Imports eyaz.eyazdll4

''' <summary>
''' Depo İstek Yönetim Raporları: the lines of the warehouse requests dated in the range, with
''' the warehouse asked and the one asking, the amount asked, the amount sent (a_kapamik) and
''' what is still open.
''' </summary>
Public Class rapor_depoistek
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Depo İstek Raporu"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Tarih", "a_tarih", 80, "dd.MM.yyyy")
        Kolon(1, "İstek Nosu", "a_kod", 90)
        Kolon(2, "Çıkış Deposu", "cdepo", 120)
        Kolon(3, "Giriş Deposu", "gdepo", 120)
        Kolon(4, "Stok Kodu", "skod", 100)
        Kolon(5, "Stok Adı", "sadi", 180)
        Kolon(6, "İstenen", "a_miktar", 80, "##,##0.###")
        Kolon(7, "Gönderilen", "a_kapamik", 80, "##,##0.###")
        Kolon(8, "Kalan", "kalan", 80, "##,##0.###")
        Kolon(9, "Durum", "a_statu", 60)
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT M.a_tarih, M.a_kod, CA.a_adi AS cdepo, GA.a_adi AS gdepo, S.a_kod AS skod, S.a_adi AS sadi,"
        SQL &= " D.a_miktar, D.a_kapamik, ISNULL(D.a_miktar, 0) - ISNULL(D.a_kapamik, 0) AS kalan, M.a_statu"
        SQL &= " FROM " & KUL.tper & "depistdet AS D"
        SQL &= " INNER JOIN " & KUL.tper & "depistmas AS M ON D.a_id = M.a_id"
        SQL &= " INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS CA ON M.a_cdepo_id = CA.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS GA ON M.a_gdepo_id = GA.a_id"
        SQL &= " WHERE M.a_tarih >= @T1 AND M.a_tarih < @T2"
        SQL &= " ORDER BY M.a_tarih, M.a_id, D.a_sira"
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return SQL
    End Function
End Class
