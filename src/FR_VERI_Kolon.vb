''' <summary>
''' Lets the user edit the column captions of another grid. On load, it lists each column of DT
''' beside the caption that XG's GridView1 currently shows for that column. On save, it writes each
''' row's caption back to XG, matching columns by name. XG and DT must both be set before the form
''' loads.
''' </summary>
Public Class FR_VERI_Kolon
    Public XG As eyaz.XGrid
    Public DT As DataTable

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Closing here discards any caption edits, because only B_KAYIT writes them back.
        Me.Dispose()
    End Sub

    Private Sub FR_VERI_Kolon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer = 0
        Dim tbl As New DataTable
        Dim rw As DataRow
        Dim fnt As New Font("Arial", 8, FontStyle.Bold)

        XGrid1.X_Kolon_Ekle("T", 0, "Adi", "Adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 1, "Baslik", "Baslik", 100, 100, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
        tbl.Columns.Add("Adi")
        tbl.Columns.Add("Baslik")

        ' Any failure, such as a DT column with no same-named column in XG, silently ends the
        ' loop, so the rows for later columns are left out.
        Try
            For i = 0 To DT.Columns.Count - 1
                rw = tbl.NewRow
                rw("Adi") = DT.Columns(i).ColumnName
                rw("Baslik") = XG.GridView1.Columns(DT.Columns(i).ColumnName).Caption
                tbl.Rows.Add(rw)
            Next
        Catch ex As Exception

        End Try
        XGrid1.DataSource = tbl
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim i As Integer = 0
        Dim tbl As New DataTable
        tbl = XGrid1.DataSource

        For i = 0 To tbl.Rows.Count - 1
            ' Each caption is written to the column named in the "Adi" cell, so those names must
            ' still match XG's column names.
            XG.GridView1.Columns(eyaz.eyazdll4.NULA(tbl, i, "Adi")).Caption = eyaz.eyazdll4.NULA(tbl, i, "Baslik")
        Next
        Me.Dispose()
    End Sub
End Class
