' Builds a bank movements report on SECIMLI_RAPOR. The constructor sets the title, the report file
' and the list of banks to choose from. Sorgu returns the query and appends its parameters to Prm.
Imports eyaz.eyazdll4

''' <summary>Banka Raporu: the bank accounts' movements (nakitgc, the bank transaction types 25 to 28, 65, 66 and 74) in a date range, for one account or all.</summary>
Public Class rapor_banka
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Banka Raporu"
        RAPOR_DOSYA = "r_banka.frx"
        SECIM_BASLIK = "Banka"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "banka ORDER BY a_kod"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT B.a_kod AS Banka_Kodu, B.a_adi AS Banka_Adi, N.a_tarih AS Tarih, N.a_belgeno AS Belge_No, M.a_adi AS Islem_Turu, N.a_yer AS Islem_Yeri, N.a_ack AS Aciklama,"
        ' Each amount goes to Giris for 'G' or to Cikis for 'C', with 0 in the other column. Any
        ' other a_gc value gives 0 in both.
        SQL &= " CASE N.a_gc WHEN 'G' THEN N.a_mebla ELSE 0 END AS Giris, CASE N.a_gc WHEN 'C' THEN N.a_mebla ELSE 0 END AS Cikis"
        SQL &= " FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tfrm & "banka AS B ON N.a_banka_id = B.a_id"
        ' The left join keeps movements that have no maxid row, and their Islem_Turu is then null.
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "maxid AS M ON N.a_tur = M.a_id"
        ' The range includes @BAS and excludes @BIT.
        SQL &= " WHERE (N.a_tur IN (25, 26, 27, 28, 65, 66, 74)) AND (N.a_tarih >= @BAS AND N.a_tarih < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        ' A selection of 0 leaves every bank in the result.
        If Secim() <> 0 Then SQL &= " AND (N.a_banka_id = @BANKA)" : Prm.AddRange({"@BANKA", Secim()})
        SQL &= " ORDER BY B.a_kod, N.a_tarih, N.a_id"
        Return SQL
    End Function
End Class
