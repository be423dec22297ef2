' Loads one slip line and its history into two grids, once, when the form opens. The caller must
' set ISLTUR, M_ID and M_IDD before showing the form, because both queries filter by those three
' values. The outer joins keep the line visible even when its slip or customer row is missing,
' with those columns left empty.
Imports eyaz.eyazdll4

''' <summary>
''' Çek / Senet İnceleme: one line of a cheque or note slip (bordrodetay of type ISLTUR, slip
''' M_ID, line M_IDD) with its slip and customer, and the history of that line (bordroseyir).
''' </summary>
Public Class CSINCELE
    Public ISLTUR As String = ""
    Public M_ID As Long = 0
    Public M_IDD As Long = 0

    Private Sub CSINCELE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String
        SQL = "SELECT D.a_tur AS Tur, B.a_bordrono AS Bordro_No, B.a_bordrotar AS Bordro_Tarihi, C.a_kod AS Cari_Kodu, C.a_adi AS Cari_Adi, D.a_portno AS Portfoy_No,"
        SQL &= " D.a_serino AS Seri_No, D.a_borclu AS Borclu, D.a_banka AS Banka, D.a_sube AS Sube, D.a_hesap AS Hesap, D.a_vadetar AS Vade_Tarihi,"
        SQL &= " D.a_tanzimtar AS Tanzim_Tarihi, D.a_tutar AS Tutar, D.a_durum AS Durum"
        SQL &= " FROM " & KUL.tfrm & "bordrodetay AS D LEFT OUTER JOIN " & KUL.tfrm & "bordro AS B ON D.a_tur = B.a_tur AND D.a_masterid = B.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON B.a_cariid = C.a_id"
        SQL &= " WHERE D.a_tur = @TUR AND D.a_masterid = @MAS AND D.a_id = @ID"
        Try
            ' An exception in either query skips the rest of the Try block, so if the first query
            ' fails, neither grid is filled.
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@TUR", ISLTUR, "@MAS", M_ID, "@ID", M_IDD)
            ' History entries are listed by date, oldest first.
            DGV2.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tarih AS Tarih, a_durum AS Durum, a_ack AS Aciklama FROM " & KUL.tfrm & "bordroseyir" &
                " WHERE a_tur = @TUR AND a_masterid = @MAS AND a_id = @ID ORDER BY a_tarih", "@TUR", ISLTUR, "@MAS", M_ID, "@ID", M_IDD)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
