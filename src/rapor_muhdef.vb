Imports eyaz.eyazdll4

''' <summary>Muhasebe Defteri (Yevmiye) Raporu: the lines of the accounting vouchers (muhdet under muhmas, on the muhpln account that a_kod holds) in a date range, in journal order, for one account or all.</summary>
Public Class rapor_muhdef
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Yevmiye Defteri"
        RAPOR_DOSYA = "r_yevmiye.frx"
        SECIM_BASLIK = "Hesap"
        SECIM_SQL = "SELECT a_id, a_kod + ' ' + a_adi AS a_adi FROM " & KUL.tfrm & "muhpln ORDER BY a_kod"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT F.a_yevmno AS Yevmiye_No, F.a_tarih AS Tarih, F.a_bno AS Fis_No, P.a_kod AS Hesap_Kodu, P.a_adi AS Hesap_Adi, D.a_ack AS Aciklama,"
        SQL &= " D.a_borc AS Borc, D.a_alacak AS Alacak"
        SQL &= " FROM " & KUL.tper & "muhdet AS D INNER JOIN " & KUL.tper & "muhmas AS F ON D.a_tur = F.a_tur AND D.a_id = F.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "muhpln AS P ON D.a_kod = P.a_id"
        SQL &= " WHERE (F.a_tarih >= @BAS AND F.a_tarih < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        If Secim() <> 0 Then SQL &= " AND (D.a_kod = @HESAP)" : Prm.AddRange({"@HESAP", Secim()})
        SQL &= " ORDER BY F.a_yevmno, F.a_tarih, F.a_id, D.a_sira"
        Return SQL
    End Function
End Class
