Imports eyaz.eyazdll4

Partial Public Class A_DEVIR
    ''' <summary>
    ''' Carries the old firm's work agenda (tbl_user_not rows of firm EF dated on or after Dev_Tar) from
    ''' the old database (EBAG) over to the new firm YF in the new one (YBAG), each note with a new a_id
    ''' and its user, text and document link (a_tur, a_tid) kept.
    ''' </summary>
    Private Sub IsAjandasi_Aktar()
        Dim Tarih As Date
        If Not Date.TryParse(Dev_Tar, New Globalization.CultureInfo("tr-TR"), Globalization.DateTimeStyles.None, Tarih) Then Tarih = Date.MinValue
        Dim TBL As DataTable
        Try
            TBL = Global.SqlServer.Veritabani.Tablo(EBAG, "SELECT a_userid, a_tarih, a_not, a_tur, a_tid FROM tbl_user_not WHERE a_firma = @FIRMA AND a_tarih >= @TARIH ORDER BY a_tarih, a_id",
                                                    "@FIRMA", CLng(Val(Mid(EF, 5, 3))), "@TARIH", Tarih.Date)
        Catch ex As Exception
            ' No agenda table in the old database: nothing to carry.
            Exit Sub
        End Try
        For SSY As Integer = 0 To TBL.Rows.Count - 1
            Try
                Global.SqlServer.Veritabani.Calistir(YBAG, "INSERT INTO tbl_user_not (a_id, a_userid, a_firma, a_tarih, a_not, a_tur, a_tid)" &
                                                     " SELECT COALESCE(MAX(a_id), 0) + 1, @USER, @FIRMA, @TARIH, @NOT, @TUR, @TID FROM tbl_user_not",
                                                     "@USER", TBL.Rows(SSY)("a_userid"), "@FIRMA", CLng(Val(Mid(YF, 5, 3))), "@TARIH", TBL.Rows(SSY)("a_tarih"),
                                                     "@NOT", TBL.Rows(SSY)("a_not"), "@TUR", TBL.Rows(SSY)("a_tur"), "@TID", TBL.Rows(SSY)("a_tid"))
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
                Exit Sub
            End Try
        Next
    End Sub
End Class
