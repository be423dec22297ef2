' Opens revision views, inserts a row between quote lines and opens a package dialog for a quote.
' The two revision buttons differ only in their source: one takes the type and id from the open
' record, the other from the row selected in DGV1. Each then opens a TEKLIFLER_R child window,
' fills its combo box and text box, and clicks its Button2. The insert command passes the selected
' line's sirano to Araya_Satir_Ekle, calls stok_fisi with the same type and id, and then selects
' the same row index again.
Imports eyaz

Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click

        Dim tur As Int64 = 0
        Dim tid As Int64 = 0
        Try
            tur = Val(FTUR.Tag)
            tid = Val(K_ID.Text)
        Catch ex As Exception
            SORU("Uyarı", "Revizyonları Gösterilecek kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        Dim R As New TEKLIFLER_R
        R.MdiParent = F_ANA
        R.Show()
        ' The window is shown first and its fields are filled afterwards, because PerformClick
        ' does nothing while the button's form is not visible.
        R.ComboBox1.SelectedValue = tur
        R.TextBox38.Text = tid
        R.Button2.PerformClick()

    End Sub

    Private Sub SimpleButton12_Click(sender As Object, e As EventArgs) Handles SimpleButton12.Click
        Dim tur As Int64 = 0
        Dim tid As Int64 = 0
        Try
            ' If no cell is selected, CurrentCell is Nothing, so the exception goes to the warning
            ' below.
            tur = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            tid = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Revizyonları Gösterilecek kayıt seçilmemiş", "T")
            Exit Sub
        End Try

        Dim R As New TEKLIFLER_R
        R.MdiParent = F_ANA
        R.Show()
        R.ComboBox1.SelectedValue = tur
        R.TextBox38.Text = tid
        R.Button2.PerformClick()

    End Sub
    Private Sub MenuItem8_Click(sender As Object, e As EventArgs) Handles MenuItem8.Click
        ' Leaves when the grid has at most one row, the record is new, or Button7 is disabled.
        If XGrid1.Rows.Count <= 1 Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then Exit Sub
        If Button7.Enabled = False Then Exit Sub
        Dim oncekisatirno As Int64 = 0
        oncekisatirno = NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")

        Araya_Satir_Ekle(KUL.tfrm & "teklifdet", oncekisatirno, Val(FTUR.Tag), Val(K_ID.Text))
        Dim hyer As Integer = 0
        ' The row index is saved before stok_fisi runs, so the same position can be selected again
        ' after the call.
        Try
            hyer = XGrid1.X_Secili_Satir
        Catch ex As Exception
            hyer = 0
        End Try

        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        Try
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = hyer
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(hyer)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        HIZ_Secsil()
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' A negative handle means the focused row is not a data row.
        If XGrid1.GridView1.FocusedRowHandle < 0 Then Exit Sub
        Dim hyer As Integer = XGrid1.GridView1.FocusedRowHandle
        If XGrid1.X_NULA(hyer, "a_reftur") = "SPK" Then
            Dim BOYB As New PAKET_SERBEST("TEK", FTUR.Tag, K_ID.Text, XGrid1.X_NULN(hyer, "sira"), XGrid1.X_NULN(hyer, "sid"), XGrid1.X_NULA(hyer, "sadi"), True)
            BOYB.ShowDialog()
        End If

    End Sub

End Class
