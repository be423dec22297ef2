' Lists each purchase and sales invoice in the date range, one row per invoice. Sorgu joins the
' invoice header to its type name and account and filters on the type lists declared here, which
' rapor_fat_ab also uses. The constructor enables the search box and names the report file.
Imports eyaz.eyazdll4

''' <summary>
''' Fatura Döküm: the purchase and sales invoices dated in the range, one row an invoice, with
''' its type, numbers, account, discount, VAT and total.
''' </summary>
Public Class rapor_fatdok
    Inherits LISTE_RAPOR

    ''' <summary>The sales and the purchase invoice types (stkhmas.a_tur).</summary>
    Public Const SATIS_TURLERI As String = "10, 11, 14, 15, 16, 20"
    ''' <summary>
    ''' Both lists go into the same IN clause, so a type code must appear in only one of them.
    ''' </summary>
    Public Const ALIS_TURLERI As String = "17, 12, 13, 18, 19, 21, 54, 22, 88"

    Public Sub New()
        MyBase.New()
        BASLIK = "Fatura Döküm Raporu"
        ARAMALI = True
        RAPOR_DOSYA = "r_fatdok.frx"
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Tarih", "a_tarih", 80, "dd.MM.yyyy")
        Kolon(1, "Fatura Türü", "tadi", 140)
        Kolon(2, "İşlem Nosu", "a_kod", 90)
        Kolon(3, "Belge Nosu", "a_bno", 90)
        Kolon(4, "Cari Kodu", "ckod", 100)
        Kolon(5, "Cari Adı", "cadi", 200)
        Kolon(6, "İskonto", "a_isktop", 90, "##,##0.00")
        Kolon(7, "KDV", "a_kdvtop", 90, "##,##0.00")
        Kolon(8, "Toplam", "a_tuttop", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT M.a_tarih, T.a_adi AS tadi, M.a_kod, M.a_bno, C.a_kod AS ckod, C.a_adi AS cadi, M.a_isktop, M.a_kdvtop, M.a_tuttop"
        SQL &= " FROM " & KUL.tper & "stkhmas AS M"
        ' Both joins are outer, so an invoice with no matching type name or account still appears
        ' with empty columns.
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "maxid AS T ON T.a_id = M.a_tur"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id"
        SQL &= " WHERE M.a_tur IN (" & SATIS_TURLERI & ", " & ALIS_TURLERI & ") AND M.a_tarih >= @T1 AND M.a_tarih < @T2"
        ' When the search text is empty, @ARA = '' keeps every row, including invoices with no
        ' account, whose null code and name would fail the LIKE.
        SQL &= " AND (C.a_kod LIKE @BENZER OR C.a_adi LIKE @BENZER OR @ARA = '')"
        SQL &= " ORDER BY M.a_tarih, M.a_tur, M.a_id"
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih(), "@BENZER", "%" & Aranan() & "%", "@ARA", Aranan()})
        Return SQL
    End Function
End Class
