Imports eyaz.eyazdll4

''' <summary>Çek / Senet Durum Raporu: the cheque and note cards (cskart) that fall due in a date range, each with its present status (csdurum), for one status or all.</summary>
Public Class Rapor_CekSenetDurum
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Çek / Senet Durum Raporu"
        RAPOR_DOSYA = "r_ceksenetdurum.frx"
        SECIM_BASLIK = "Durum"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tper & "csdurum ORDER BY a_id"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT D.a_adi AS Durum, K.a_portno AS Portfoy_No, K.a_serino AS Seri_No, K.a_borclu AS Borclu, K.a_banka AS Banka, K.a_tanzimtar AS Tanzim_Tarihi,"
        SQL &= " K.a_vadetar AS Vade_Tarihi, K.a_tutar AS Tutar, C.a_kod AS Cari_Kodu, C.a_adi AS Cari_Adi"
        SQL &= " FROM " & KUL.tper & "cskart AS K LEFT OUTER JOIN " & KUL.tper & "csdurum AS D ON K.a_durum = D.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON K.a_cid = C.a_id"
        SQL &= " WHERE (K.a_vadetar >= @BAS AND K.a_vadetar < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        If Secim() <> 0 Then SQL &= " AND (K.a_durum = @DURUM)" : Prm.AddRange({"@DURUM", Secim()})
        SQL &= " ORDER BY D.a_id, K.a_vadetar"
        Return SQL
    End Function
End Class
