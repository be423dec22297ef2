Imports eyaz.eyazdll4

''' <summary>Kasa Raporu: the cash boxes' receipts and payments (nakitgc, types 29, 30, 114 and 115, as the cash card's extract reads them) in a date range, for one box or all.</summary>
Public Class rapor_kasa
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Kasa Raporu"
        RAPOR_DOSYA = "r_kasa.frx"
        SECIM_BASLIK = "Kasa"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "kasa ORDER BY a_kod"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT K.a_kod AS Kasa_Kodu, K.a_adi AS Kasa_Adi, N.a_tarih AS Tarih, N.a_belgeno AS Belge_No, M.a_adi AS Islem_Turu, N.a_yer AS Islem_Yeri, N.a_ack AS Aciklama,"
        SQL &= " CASE N.a_gc WHEN 'G' THEN N.a_mebla ELSE 0 END AS Giris, CASE N.a_gc WHEN 'C' THEN N.a_mebla ELSE 0 END AS Cikis"
        SQL &= " FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tfrm & "kasa AS K ON N.a_kasa_id = K.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tper & "maxid AS M ON N.a_tur = M.a_id"
        SQL &= " WHERE (N.a_tur IN (29, 30, 114, 115)) AND (N.a_tarih >= @BAS AND N.a_tarih < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        If Secim() <> 0 Then SQL &= " AND (N.a_kasa_id = @KASA)" : Prm.AddRange({"@KASA", Secim()})
        SQL &= " ORDER BY K.a_kod, N.a_tarih, N.a_id"
        Return SQL
    End Function
End Class
