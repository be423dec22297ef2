' Builds the query that SECIMLI_RAPOR runs for the cost report. It takes cash and bank movements
' joined to their cost centre, adds the cost place and transaction-type name when one is found,
' and keeps a half-open date range. When a centre is picked it also filters on that centre.
Imports eyaz.eyazdll4

''' <summary>Masraf Raporu: the cash and bank movements booked to a cost centre and cost place (nakitgc a_masmer / a_masyer) in a date range, for one centre or all.</summary>
Public Class rapor_masraf
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Masraf Raporu"
        RAPOR_DOSYA = "r_masraf.frx"
        SECIM_BASLIK = "Masraf Merkezi"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "masmer ORDER BY a_kod"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT MM.a_kod AS Merkez_Kodu, MM.a_adi AS Merkez_Adi, MY.a_kod AS Yer_Kodu, MY.a_adi AS Yer_Adi, N.a_tarih AS Tarih, N.a_belgeno AS Belge_No,"
        ' Outflows ('C') count as positive cost and every other a_gc is negated, so a 100 'C' row
        ' adds 100 to its centre and a 40 row of any other kind subtracts 40.
        SQL &= " M.a_adi AS Islem_Turu, N.a_ack AS Aciklama, CASE N.a_gc WHEN 'C' THEN N.a_mebla ELSE -N.a_mebla END AS Tutar"
        SQL &= " FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tfrm & "masmer AS MM ON N.a_masmer = MM.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "masyer AS MY ON N.a_masmer = MY.a_merid AND N.a_masyer = MY.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "maxid AS M ON N.a_tur = M.a_id"
        SQL &= " WHERE (N.a_tarih >= @BAS AND N.a_tarih < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        If Secim() <> 0 Then SQL &= " AND (N.a_masmer = @MERKEZ)" : Prm.AddRange({"@MERKEZ", Secim()})
        SQL &= " ORDER BY MM.a_kod, MY.a_kod, N.a_tarih"
        Return SQL
    End Function
End Class
