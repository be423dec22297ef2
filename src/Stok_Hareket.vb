' Lists the purchase and sales invoice lines of one stock within a date range, as a report built
' on LISTE_RAPOR. Kolonlar binds nine columns to the field names that Sorgu's SELECT returns,
' including the computed yon. Sorgu reads the stock id from L_KOD.Tag when the query is built, so
' the Tag must be set before FATURA_BUL is called; a missing Tag gives 0.
Imports eyaz.eyazdll4

''' <summary>
''' The invoice lines of one stock (L_KOD: its code, with its id in the Tag; L_ADI: its name),
''' purchases and sales, dated in the range, with their prices: FATURA_BUL lists them.
''' </summary>
Public Class Stok_Hareket
    Inherits LISTE_RAPOR

    Friend WithEvents L_KOD As New System.Windows.Forms.Label With {.Location = New Point(300, 38), .Size = New Size(110, 20), .ForeColor = Color.Black}
    Friend WithEvents L_ADI As New System.Windows.Forms.Label With {.Location = New Point(412, 38), .Size = New Size(170, 20), .ForeColor = Color.Black}

    ''' <summary>The purchase and the sales invoice types (stkhdet.a_tur).</summary>
    Private Const ALIS_TURLERI As String = "17, 12, 13, 18, 19, 21, 54, 22, 88"
    Private Const SATIS_TURLERI As String = "10, 11, 14, 15, 16, 20"

    Public Sub New()
        MyBase.New()
        BASLIK = "Stok Fatura Hareketleri"
        Panel1.Controls.Add(L_KOD)
        Panel1.Controls.Add(L_ADI)
    End Sub

    Public Sub FATURA_BUL()
        Listele()
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Tarih", "a_tarih", 80, "dd.MM.yyyy")
        Kolon(1, "Alış/Satış", "yon", 70)
        Kolon(2, "Fatura Nosu", "a_kod", 90)
        Kolon(3, "Belge Nosu", "a_bno", 90)
        Kolon(4, "Cari Kodu", "ckod", 100)
        Kolon(5, "Cari Adı", "cadi", 180)
        Kolon(6, "Miktar", "a_mik", 80, "##,##0.###")
        Kolon(7, "Fiyat", "a_brmfiy", 90, "##,##0.00##")
        Kolon(8, "Tutar", "a_tutar", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        ' Only types in SATIS_TURLERI are labelled Satış. Since the WHERE keeps just the two
        ' lists, every other row that comes back is a purchase.
        SQL = "SELECT D.a_tarih, CASE WHEN D.a_tur IN (" & SATIS_TURLERI & ") THEN 'Satış' ELSE 'Alış' END AS yon,"
        SQL &= " M.a_kod, M.a_bno, C.a_kod AS ckod, C.a_adi AS cadi, D.a_mik, D.a_brmfiy, D.a_tutar"
        SQL &= " FROM " & KUL.tper & "stkhdet AS D"
        ' The header joins on both type and id. The LEFT joins keep a line even without a header
        ' or account row, and leave those columns null.
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "stkhmas AS M ON D.a_tur = M.a_tur AND D.a_id = M.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON D.a_cari_id = C.a_id"
        SQL &= " WHERE D.a_stok_id = @STOK AND D.a_tur IN (" & ALIS_TURLERI & ", " & SATIS_TURLERI & ")"
        ' The range is half-open: T1 is included and T2 is not.
        SQL &= " AND D.a_tarih >= @T1 AND D.a_tarih < @T2"
        SQL &= " ORDER BY D.a_tarih, D.a_id, D.a_sira"
        ' Prm receives alternating name and value items. The Tag's text goes through Val and then
        ' CLng.
        Prm.AddRange({"@STOK", CLng(Val(If(L_KOD.Tag, 0).ToString)), "@T1", Ilk_Tarih(), "@T2", Son_Tarih()})
        Return SQL
    End Function
End Class
