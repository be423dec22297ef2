' Lists one stock transfer document as a report built on LISTE_RAPOR. The caller sets TUR and FID
' and then calls YUKLE, which hands off to the base class's Listele. Kolonlar binds each grid
' column to a field that Sorgu's query returns, and Sorgu reads TUR and FID to bind its
' parameters. Both must therefore be set before YUKLE is called.
Imports eyaz.eyazdll4

''' <summary>
''' Checks one transfer document (TUR, FID; YUKLE lists it): each line with its warehouse and
''' amount, the lot amounts kept for it (stokparti) and the difference between the two.
''' </summary>
Public Class DEPO_TRANS_KON
    Inherits LISTE_RAPOR

    Public TUR As Long = 0
    Public FID As Long = 0

    Public Sub New()
        MyBase.New()
        BASLIK = "Depo Transfer Kontrol"
        TARIHLI = False
    End Sub

    Public Sub YUKLE()
        Listele()
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Sıra", "a_sira", 40)
        Kolon(1, "G/Ç", "a_gc", 40)
        Kolon(2, "Depo", "depo", 120)
        Kolon(3, "Stok Kodu", "skod", 100)
        Kolon(4, "Stok Adı", "sadi", 180)
        Kolon(5, "Miktar", "a_mik", 80, "##,##0.###")
        Kolon(6, "Lot Miktarı", "lotmik", 80, "##,##0.###")
        Kolon(7, "Fark", "fark", 80, "##,##0.###")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT D.a_sira, D.a_gc, A.a_adi AS depo, S.a_kod AS skod, S.a_adi AS sadi, D.a_mik,"
        ' A line with no lot rows gets lotmik 0, so its fark equals its own amount. For example,
        ' a_mik 10 with lot rows of a_giren 6 and a_cikan 4 gives lotmik 6 + 4 = 10 and fark 0.
        SQL &= " ISNULL(L.lotmik, 0) AS lotmik, ISNULL(D.a_mik, 0) - ISNULL(L.lotmik, 0) AS fark"
        SQL &= " FROM " & KUL.tper & "stkhdet AS D"
        SQL &= " INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id"
        ' With the inner join, lines whose stock has no stok row drop out. With the left join,
        ' lines without a warehouse still show, with depo empty.
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS A ON D.a_ambar_id = A.a_id"
        ' The subquery is grouped by line number and stock, which are the columns of the join.
        ' Each document line therefore matches at most one lot row, and the lines are not
        ' repeated.
        SQL &= " LEFT OUTER JOIN (SELECT a_sira, a_stok_id, SUM(ISNULL(a_giren, 0) + ISNULL(a_cikan, 0)) AS lotmik FROM " & KUL.tfrm & "stokparti"
        SQL &= " WHERE a_tur = @TUR AND a_id = @ID GROUP BY a_sira, a_stok_id) AS L ON L.a_sira = D.a_sira AND L.a_stok_id = D.a_stok_id"
        SQL &= " WHERE D.a_tur = @TUR AND D.a_id = @ID"
        SQL &= " ORDER BY D.a_sira"
        ' Parameters are appended as name/value pairs. @TUR and @ID each appear twice in the query
        ' but are bound once.
        Prm.AddRange({"@TUR", TUR, "@ID", FID})
        Label4.Text = BASLIK & " : " & FID
        Return SQL
    End Function
End Class
