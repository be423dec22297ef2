' Inserts a new line into the grid and opens a dialog for SPK rows. The menu handler passes the
' selected row's sirano to genel.Araya_Satir_Ekle, reloads the lines with stok_fisi, and then
' reselects the same row index. Double-clicking an SPK row opens a modal PAKET_SERBEST dialog.
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        ' Nothing happens when the grid has at most one row, the record is still new, or Button7
        ' is disabled.
        If XGrid1.Rows.Count <= 1 Then Exit Sub
        If KKON.Text = eyaz.X_YENI_KAYIT Then Exit Sub
        If Not Button7.Enabled Then Exit Sub
        Dim sid As Long = 0
        sid = eyaz.NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")
        ' The table name is "stkcdet" with eyaz.KUL.tper added in front.
        genel.Araya_Satir_Ekle(eyaz.KUL.tper & "stkcdet", CInt(sid), CInt(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
        Dim Secili As Integer = 0
        ' The row index is saved so it can be selected again after stok_fisi reloads the lines. It
        ' falls back to 0.
        Try
            Secili = XGrid1.X_Secili_Satir
        Catch ex As Exception
            Secili = 0
        End Try
        stok_fisi(CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
        ' Any failure while restoring the selection is ignored.
        Try
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = Secili
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(Secili)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' A negative handle means no data row has focus.
        If XGrid1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim D As Integer = XGrid1.GridView1.FocusedRowHandle
        If XGrid1.X_NULA(D, "a_reftur") = "SPK" Then
            Dim FRM As New eyaz.PAKET_SERBEST("IRS", CInt(FTUR.Tag), CLng(K_ID.Text), XGrid1.X_NULN(D, "sira"), CLng(XGrid1.X_NULN(D, "sid")), XGrid1.X_NULA(D, "sadi"), True)
            FRM.ShowDialog()
        End If
    End Sub
End Class
