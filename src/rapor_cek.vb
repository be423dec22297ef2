' Builds the SQL for a report of cheque and note lines falling due in a date range, each with its
' slip and the slip's account. Sorgu returns the text and appends its parameters to Prm as name,
' value pairs.
Imports eyaz.eyazdll4

''' <summary>Çek / Senet Raporu: the cheques and notes of the slips (bordrodetay under bordro) that fall due in a date range, for one account or all.</summary>
Public Class rapor_cek
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Çek / Senet Raporu"
        RAPOR_DOSYA = "r_cek.frx"
        SECIM_BASLIK = "Cari Hesap"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari ORDER BY a_adi"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT D.a_tur AS Tur, B.a_bordrono AS Bordro_No, B.a_bordrotar AS Bordro_Tarihi, C.a_kod AS Cari_Kodu, C.a_adi AS Cari_Adi,"
        SQL &= " D.a_portno AS Portfoy_No, D.a_serino AS Seri_No, D.a_borclu AS Borclu, D.a_banka AS Banka, D.a_vadetar AS Vade_Tarihi, D.a_tutar AS Tutar, D.a_durum AS Durum"
        ' A detail matches a slip only when both the id and the type agree.
        SQL &= " FROM " & KUL.tfrm & "bordrodetay AS D INNER JOIN " & KUL.tfrm & "bordro AS B ON D.a_masterid = B.a_id AND D.a_tur = B.a_tur"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON B.a_cariid = C.a_id"
        ' The end date is exclusive, so a line due exactly on @BIT is left out.
        SQL &= " WHERE (D.a_vadetar >= @BAS AND D.a_vadetar < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        ' A selection of 0 adds no account condition, so every account is included.
        If Secim() <> 0 Then SQL &= " AND (B.a_cariid = @CARI)" : Prm.AddRange({"@CARI", Secim()})
        SQL &= " ORDER BY D.a_vadetar, D.a_portno"
        Return SQL
    End Function
End Class
