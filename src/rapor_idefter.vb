Imports eyaz.eyazdll4

''' <summary>İşletme Defteri Raporu: the income and expense lines of the business book (idefter, under its iddep account) in a date range, for one account or all.</summary>
Public Class rapor_idefter
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "İşletme Defteri Raporu"
        RAPOR_DOSYA = "r_idefter.frx"
        SECIM_BASLIK = "Hesap"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "iddep ORDER BY a_kod"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT I.a_tarih AS Tarih, I.a_belge AS Belge_No, H.a_kod AS Hesap_Kodu, H.a_adi AS Hesap_Adi, I.a_isltip AS Islem_Tipi, I.a_aciklama AS Aciklama,"
        SQL &= " I.a_miktar AS Miktar, I.a_fiyat AS Fiyat, I.a_tutar AS Tutar, I.a_kdvyuzde AS Kdv_Yuzde, I.a_kdvtut AS Kdv_Tutari, I.a_nettut AS Net_Tutar"
        SQL &= " FROM " & KUL.tper & "idefter AS I LEFT OUTER JOIN " & KUL.tfrm & "iddep AS H ON I.a_depid = H.a_id"
        SQL &= " WHERE (I.a_tarih >= @BAS AND I.a_tarih < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        If Secim() <> 0 Then SQL &= " AND (I.a_depid = @HESAP)" : Prm.AddRange({"@HESAP", Secim()})
        SQL &= " ORDER BY I.a_tarih, I.a_id"
        Return SQL
    End Function
End Class
