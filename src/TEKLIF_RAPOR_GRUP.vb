Imports eyaz.eyazdll4

''' <summary>
''' Grup Bazında Teklif Raporu: the offer lines of the offers dated in the range summed by their
''' offer group (teklifgrup, under its heading teklifgrupbas): how many offers, the amount and
''' the total with VAT.
''' </summary>
Public Class TEKLIF_RAPOR_GRUP
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Grup Bazında Teklif Raporu"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Grup Başlığı", "baslik", 150)
        Kolon(1, "Grup", "grup", 180)
        Kolon(2, "Teklif Sayısı", "sayi", 80, "##,##0")
        Kolon(3, "Miktar", "miktar", 90, "##,##0.###")
        Kolon(4, "Tutar", "tutar", 110, "##,##0.00")
        Kolon(5, "KDV", "kdv", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT ISNULL(B.a_adi, '') AS baslik, ISNULL(G.a_adi, '') AS grup, COUNT(DISTINCT M.a_id) AS sayi,"
        SQL &= " SUM(D.a_mik) AS miktar, SUM(D.a_tutar) AS tutar, SUM(D.a_kdvtut) AS kdv"
        SQL &= " FROM " & KUL.tfrm & "teklifdet AS D"
        SQL &= " INNER JOIN " & KUL.tfrm & "teklifmas AS M ON D.a_tur = M.a_tur AND D.a_id = M.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "teklifgrup AS G ON D.a_grpid = G.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "teklifgrupbas AS B ON G.a_mid = B.a_id"
        SQL &= " WHERE M.a_tarih >= @T1 AND M.a_tarih < @T2"
        SQL &= " GROUP BY B.a_adi, G.a_adi ORDER BY B.a_adi, G.a_adi"
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return SQL
    End Function
End Class
