' Copies the accounting voucher selected in DGV1 into a new voucher of the same type. The header
' row in muhmas is copied first with INSERT ... SELECT under a new id, then its detail lines in
' muhdet under that same id. If the detail copy fails, the new header is deleted so it is not left
' without lines. Both copies reset a_kesin to 0.
Imports eyaz.eyazdll4
Partial Public Class MUHFIS
    Inherits System.Windows.Forms.Form

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Dim fid As Long = 0
        Dim ftur As Long = 0
        Dim oid As Long = 0
        Dim sor As String = ""
        Dim dt As New DataTable
        Try
            ' Reading the current row throws when no cell is selected, which the Catch turns into
            ' a warning; Val gives 0 for a blank or non-numeric cell.
            ftur = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            oid = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
        Catch ex As Exception
            SORU("Uyarı", "Kopyalanmak istenilen fiş seçilmemiş", "T")
            Exit Sub
        End Try
        ' A zero type or id means no usable voucher row, so nothing is copied.
        If ftur = 0 Or oid = 0 Then Exit Sub
        ' The new id is fetched once before any insert, and both INSERT statements reuse it so the
        ' header and its lines stay linked.
        fid = TSAY.MAX_FIS_MUH(ftur, 1)
        sor = ""
        sor = "INSERT INTO " & KUL.tper & "muhmas" & vbCrLf
        sor = sor & " (" & vbCrLf
        sor = sor & " a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime," & vbCrLf
        sor = sor & " a_bloke, a_kesin, a_grup1, a_grup2, a_grup3, a_grup4, a_statu" & vbCrLf
        sor = sor & " )" & vbCrLf
        ' Only a_id changes. Every other header value, including creator, dates and status, is
        ' carried over unchanged.
        ' The one exception is the approval (a_kesin): the copy is left unapproved, to be opened and approved.
        sor = sor & " SELECT a_tur, " & fid & " AS a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime," & vbCrLf
        sor = sor & " a_bloke, 0 AS a_kesin, a_grup1, a_grup2, a_grup3, a_grup4, a_statu" & vbCrLf
        sor = sor & " FROM " & KUL.tper & "muhmas" & vbCrLf
        sor = sor & " WHERE (a_tur = " & ftur & ") AND (a_id = " & oid & ")" & vbCrLf
        If SQL_KOS(sor, False) = True Then
            sor = ""
            sor = "INSERT INTO " & KUL.tper & "muhdet " & vbCrLf
            sor = sor & " (" & vbCrLf
            sor = sor & " a_tur, a_id, a_sira, a_tarih, a_kod, a_ack, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_bno, a_sirano, a_dtuta, a_belgetur, a_btarih, a_cdepo, a_vtarih" & vbCrLf
            sor = sor & " )" & vbCrLf
            ' a_sira is copied as is, so the lines keep the source voucher's order.
            sor = sor & " SELECT a_tur, " & fid & " AS a_id, a_sira, a_tarih, a_kod, a_ack, a_borc, a_alacak, a_bloke, 0 AS a_kesin, a_did, a_dtut, a_dkur, a_bno, a_sirano, a_dtuta, a_belgetur, a_btarih, a_cdepo, a_vtarih" & vbCrLf
            sor = sor & " FROM " & KUL.tper & "muhdet" & vbCrLf
            sor = sor & " WHERE (a_tur = " & ftur & ") AND (a_id = " & oid & ")" & vbCrLf
            If SQL_KOS(sor, False) = False Then
                ' This is a manual rollback of the header inserted above under fid, and its own
                ' result is not checked.
                SQL_KOS("DELETE FROM " & KUL.tper & "muhmas WHERE (a_tur = " & ftur & ") AND (a_id = " & fid & ")", False)
                SORU("Uyarı", "Mahsup fişi kopyalanamadı!", "T")
                Exit Sub
            End If
        Else
            SORU("Uyarı", "Mahsup fişi kopyalanamadı!", "T")
            Exit Sub
        End If
        SORU("Bilgi", "Mahsup fişi kopyalandı! " & vbCrLf & "Onaylamak için belgeyi açınız. ", "T")
        Button2.PerformClick()
    End Sub

End Class
