Imports eyaz.eyazdll4

''' <summary>Bankaya Verilen Çek / Senet Raporu: the cheques and notes handed to banks on bank slips (bnkbordrodetay, pointing at the slip line of bordrodetay) that fall due in a date range, for one bank or all.</summary>
Public Class CSBNKRAPOR
    Inherits SECIMLI_RAPOR

    Public Sub New()
        MyBase.New()
        BASLIK = "Bankaya Verilen Çek / Senet Raporu"
        RAPOR_DOSYA = "r_csbanka.frx"
        SECIM_BASLIK = "Banka"
        SECIM_SQL = "SELECT a_id, a_adi FROM " & KUL.tfrm & "banka ORDER BY a_kod"
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT M.a_tur AS Bordro_Turu, M.a_id AS Bordro_No, B.a_kod AS Banka_Kodu, B.a_adi AS Banka_Adi, D.a_tur AS Tur, D.a_portno AS Portfoy_No,"
        SQL &= " D.a_serino AS Seri_No, D.a_borclu AS Borclu, D.a_vadetar AS Vade_Tarihi, D.a_tutar AS Tutar, D.a_durum AS Durum"
        SQL &= " FROM " & KUL.tfrm & "bnkbordrodetay AS X INNER JOIN " & KUL.tfrm & "bnkbordro AS M ON X.a_tur = M.a_tur AND X.a_id = M.a_id"
        SQL &= " INNER JOIN " & KUL.tfrm & "bordrodetay AS D ON X.a_xtur = D.a_tur AND X.a_xmasterid = D.a_masterid AND X.a_xid = D.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "banka AS B ON M.a_bnkid = B.a_id"
        SQL &= " WHERE (D.a_vadetar >= @BAS AND D.a_vadetar < @BIT)"
        Prm.AddRange({"@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        If Secim() <> 0 Then SQL &= " AND (M.a_bnkid = @BANKA)" : Prm.AddRange({"@BANKA", Secim()})
        SQL &= " ORDER BY B.a_kod, D.a_vadetar"
        Return SQL
    End Function
End Class
