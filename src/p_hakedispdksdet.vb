''' <summary>
''' Shows a per-person payment detail grid over a DataTable supplied by the caller, and writes the
''' edited totals back into the caller's main grid. The constructor turns the Hakedis column into a
''' computed column and keeps both the table and the main grid in fields. The Load handler builds
''' the grid columns and then binds the table. One button copies each person's Hakedis into the main
''' grid's a_tutar and closes the form; the other closes the form without copying.
''' </summary>
Public Class p_hakedispdksdet
    Dim data As DataTable
    ''' <summary>
    ''' Main grid kept from the constructor so that Button1 can write the results back into its
    ''' rows.
    ''' </summary>
    Dim anaGrid As eyaz.XGrid
    Public Sub New(ByRef xgrid As eyaz.XGrid, DT As DataTable)
        InitializeComponent()
        ' Hakedis is recalculated by the DataTable each time any of the four source columns
        ' changes, so edits in the grid update it at once; for example 1000 + 200 - 50 + 100 gives
        ' 1250. In an ADO.NET expression, a null in any operand makes the result null.
        DT.Columns("Hakedis").Expression = "[TOPLAMUCRET]+[Prim]-[Kesinti]+[EkUcret]"
        ' Rows must be editable through the default view for the grid's edits to reach the table,
        ' and so to refresh Hakedis.
        DT.DefaultView.AllowEdit = True
        anaGrid = xgrid
        data = DT
    End Sub
    Private Sub p_hakedispdksdet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bfont = New Font("Arial", 8, FontStyle.Bold)
        ' Every column is defined before X_Tasarim_Yukle runs and before the data is bound, so
        ' each one is in place when the rows arrive.
        hakDetGrid.X_Kolon_Ekle("TZ", 0, "PID", "PID", 100, 20, "0", "", 0, True, False, Color.Gray, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("TZ", 1, "P.Kodu", "PKOD", 100, 20, "0", "", 0, True, True, Color.Gray, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("TZ", 2, "Personel Adı", "PADI", 100, 20, "0", "", 0, True, True, Color.Gray, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("HMZ", 3, "Toplam Ücret", "TOPLAMUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.Orange, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("HMZ", 4, "Prim", "Prim", 100, 20, "0", "#,##0.00", 4, False, True, Color.WhiteSmoke, Color.Green, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("HMZ", 5, "Kesinti", "Kesinti", 100, 20, "0", "#,##0.00", 4, False, True, Color.WhiteSmoke, Color.Green, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("TZ", 6, "EK Ücret", "EkUcret", 100, 20, "0", "#,##0.00", 4, True, True, Color.Orange, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("TZ", 7, "Hakediş", "Hakedis", 100, 20, "0", "#,##0.00", 4, True, True, Color.Orange, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 8, "Çalışma Saat", "NORMALCALISMASAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 9, "Normal Ücret", "NORMALUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 10, "N.Mesai Saat", "NORMALMESAILICALISMASAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 11, "N.Mesai Ücret", "MESAICALISMAUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 12, "H.Tatil Çalışma", "HTATILCALISMASAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 13, "H.Tatil Ücret", "HTATILUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 14, "H.T.Mesai Saat", "HTATILMESAILICALISMASAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 15, "H.T.Mesai Ücret", "HTATILMESAICALISMAUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 16, "R.Tatil Çalışma", "RTATILCALISMASAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 17, "R.Tatil Ücret", "RTATILUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 18, "R.T.Mesai Çalışma", "RTATILMESAILICALISMASAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 19, "R.T.Mesai Ücret", "RTATILMESAICALISMAUCRET", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 20, "İzin Ücreti", "IZINUCRETI", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Kolon_Ekle("T", 21, "Kesinti Saat", "KESINTISAAT", 100, 20, "0", "#,##0.00", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, bfont)
        hakDetGrid.X_Tasarim_Yukle()
        ' Binding happens last, after the column set-up is complete.
        hakDetGrid.DataSource = data

    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Closes the form without copying any values back to the main grid.
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' DataSource is read through late binding, so it must be an object with a Table property.
        Dim anaDT As DataTable = anaGrid.GridView1.DataSource.Table
        Dim Detgrid As DataTable = hakDetGrid.GridView1.DataSource.Table
        For Each dr As DataRow In anaDT.Rows
            ' Each main row is matched to detail rows by a_id equal to PID, and the first match
            ' supplies the Hakedis value. If there is no match, CopyToDataTable throws on the
            ' empty result, and if there are several matches, only the first is used.
            dr("a_tutar") = Detgrid.Select("PID =" + dr("a_id").ToString()).CopyToDataTable.Rows(0)("Hakedis")
        Next
        ' Closes the form only after every main row has received its new value.
        Me.Dispose()

    End Sub

End Class
