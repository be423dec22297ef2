Imports eyaz.eyazdll4

''' <summary>Hesap Planı: the chart of accounts (muhpln) listed with each account's debit, credit and balance from the voucher lines (muhdet.a_kod holds the account's a_id) of the period.</summary>
Public Class HPLAN_Y
    Inherits LISTE_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Hesap Planı"
        TARIHLI = False
        ACILISTA_LISTELE = True
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT P.a_kod, P.a_adi, P.a_tur, COALESCE(SUM(D.a_borc), 0) AS a_borc, COALESCE(SUM(D.a_alacak), 0) AS a_alacak,"
        SQL &= " COALESCE(SUM(D.a_borc), 0) - COALESCE(SUM(D.a_alacak), 0) AS a_bakiye"
        SQL &= " FROM " & KUL.tfrm & "muhpln AS P LEFT OUTER JOIN " & KUL.tper & "muhdet AS D ON D.a_kod = P.a_id"
        SQL &= " GROUP BY P.a_kod, P.a_adi, P.a_tur ORDER BY P.a_kod"
        Return SQL
    End Function

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Hesap Kodu", "a_kod", 120)
        Kolon(1, "Hesap Adı", "a_adi", 260)
        Kolon(2, "Tür", "a_tur", 40)
        Kolon(3, "Borç", "a_borc", 110, "##,###.#0")
        Kolon(4, "Alacak", "a_alacak", 110, "##,###.#0")
        Kolon(5, "Bakiye", "a_bakiye", 110, "##,###.#0")
    End Sub
End Class
