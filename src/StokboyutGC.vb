Public Class StokboyutGC
    ''' <summary>
    ''' Public and rebuilt on every load, with five string columns capped at 100 characters plus a
    ''' Double quantity column.
    ''' </summary>
    Public tbl_eleman As New DataTable

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub StokboyutGC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        Dim say As Integer = 0
        Dim Sorgu As String = ""
        Dim tbl_stkboyut As New DataTable
        ' Holds one lookup table per size column, indexed 0 to 4 like the grid columns.
        Dim tbl_liste(5) As DataTable
        ' Reads group 2's sizes in a_sira order, from tables whose names carry the
        ' eyaz.eyazdll4.KUL.tfrm prefix.
        Sorgu = "SELECT BOYUT.a_id, BOYUT.a_adi"
        Sorgu += " FROM "
        Sorgu += " " & eyaz.eyazdll4.KUL.tfrm & "stokboyutgrupmas AS BOYMAS INNER JOIN"
        Sorgu += " " & eyaz.eyazdll4.KUL.tfrm & "stokboyut AS BOYUT ON BOYMAS.a_boyid = BOYUT.a_id"
        Sorgu += " WHERE BOYMAS.a_grpid = 2"
        Sorgu += " ORDER BY BOYMAS.a_sira"
        tbl_stkboyut = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", False, False, False)
        ' The last usable row index, capped so at most five size columns get headers: 7 rows give
        ' 6, capped to 4, ignoring rows 5 and 6; 0 rows give -1.
        say = tbl_stkboyut.Rows.Count - 1
        If say > 4 Then say = 4

        tbl_eleman = New DataTable
        tbl_eleman.Columns.Add("b1", System.Type.GetType("System.String"))
        tbl_eleman.Columns.Add("b2", System.Type.GetType("System.String"))
        tbl_eleman.Columns.Add("b3", System.Type.GetType("System.String"))
        tbl_eleman.Columns.Add("b4", System.Type.GetType("System.String"))
        tbl_eleman.Columns.Add("b5", System.Type.GetType("System.String"))
        tbl_eleman.Columns.Add("adet", System.Type.GetType("System.Double"))
        tbl_eleman.Columns.Item("b1").MaxLength = 100
        tbl_eleman.Columns.Item("b2").MaxLength = 100
        tbl_eleman.Columns.Item("b3").MaxLength = 100
        tbl_eleman.Columns.Item("b4").MaxLength = 100
        tbl_eleman.Columns.Item("b5").MaxLength = 100

        Dim dfont As System.Drawing.Font
        dfont = New System.Drawing.Font("Arial", 8, FontStyle.Regular)

        ' This adds one column per size group row; when the group returns no rows the padding below adds column 0.
        ' Each header comes from row i of tbl_stkboyut, in a_sira order.
        For i = 0 To say Step 1
            ' The query text does not depend on i, so every pass requests the same list.
            Sorgu = "SELECT a_id, a_adi As a_tip"
            Sorgu += " FROM " & eyaz.eyazdll4.KUL.tfrm & "ozelguntan"
            Sorgu += " ORDER BY a_adi"
            tbl_liste(i) = eyaz.eyazdll4.SQL_TABLO(Sorgu, "T", False, False, False)
            G1.X_Kolon_Ekle("CB",
                        tbl_liste(i), i, "b" & i, eyaz.eyazdll4.NULA(tbl_stkboyut, i, "a_adi"), 100, 100,
                        "", "", 0, False, True, System.Drawing.Color.WhiteSmoke, Color.DimGray,
                        DataGridViewColumnSortMode.Automatic, dfont)
        Next

        ' Pads the grid to five size columns with "Bos" headers: 3 size rows give say = 2, so this
        ' adds b3 and b4 as Bos3 and Bos4.
        If say < 4 Then
            For i = say + 1 To 4
                G1.X_Kolon_Ekle("CB",
                            tbl_liste(i), i, "b" & i, "Bos" & i, 100, 100,
                            "", "", 0, False, True, System.Drawing.Color.WhiteSmoke, Color.DimGray,
                            DataGridViewColumnSortMode.Automatic, dfont)
            Next
        End If
        ' Quantity always takes index 5, after the five size columns, with default "0" and format
        ' ##,##0.#0.
        G1.X_Kolon_Ekle("T",
                        5, "Miktar", "adet", 100, 100,
                        "0", "##,##0.#0", 0, False, True, System.Drawing.Color.WhiteSmoke, Color.DimGray,
                           DataGridViewColumnSortMode.Automatic, dfont)
        ' Runs only after all six columns are added.
        G1.X_Tasarim_Yukle()
    End Sub

End Class
