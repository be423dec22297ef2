''' <summary>
''' Compares a stock DevExpress grid (GridControl1/GridView1) with the XGrid1 control by loading the
''' same stock query into both and timing an identical per-row calculation on each. On load,
''' XGrid1's columns are rebuilt through X_Kolon_Ekle, with field names matching the aliases the
''' queries return. Button1 fills both grids with up to 500 rows. Button3 binds both to an
''' id-filtered result and adds a new row to each. Button2 and Button4 run the loop on each grid and
''' report elapsed seconds.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Existing columns are cleared and regenerated before the custom columns below are added,
        ' so repeated loads start from the same layout.
        Me.XGrid1.GridView1.Columns.Clear()
        Me.XGrid1.GridView1.PopulateColumns()
        Dim fnt As Font
        ' One bold font object is shared by every added column.
        fnt = New Font("Arial", 8, FontStyle.Bold)
        ' The fourth argument of each call ("bos", "sid", "a_sfiyat" and so on) matches an alias
        ' in the SELECT statements, so renaming either side breaks the binding between column and
        ' data.
        Me.XGrid1.X_Kolon_Ekle("T", 0, "_", "bos", 5, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.X_Kolon_Ekle("T", 1, "Stok_Id", "sid", 20, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.X_Kolon_Ekle("T", 2, "Stok Kodu", "skod", 70, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.X_Kolon_Ekle("T", 3, "Stok Adı", "sadi", 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.X_Kolon_Ekle("T", 4, "Fiyat", "a_sfiyat", 50, 10, "", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.X_Kolon_Ekle("T", 5, "Miktar", "a_kalan", 80, 20, "", "", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 80, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fnt)
        Me.XGrid1.GridView1.OptionsView.ShowGroupPanel = False ' Gruplanan kolon başlıklarının üstündeki panel
        Me.XGrid1.GridView1.RowHeight = 25
        Me.XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        Me.XGrid1.GridView1.OptionsSelection.MultiSelect = True
        ' CellSelect lets the user select individual cells rather than whole rows.
        Me.XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        Me.XGrid1.Renk_Tayfi = False
        Me.XGrid1.MenuItem28.Enabled = False
        Me.XGrid1.Filtre_Kapat()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim sorgu As String = ""
        Dim Dev1 As DataTable = New DataTable
        Dim Dev2 As DataTable = New DataTable

        sorgu = ""
        ' The a_tutar column starts at 0.00 and is filled in by the Button2 and Button4 loops.
        sorgu = "SELECT TOP 500 '' As bos,  a_id As sid , a_kod As skod , a_adi as sadi, a_sfiyat, a_kalan, 0.00 AS a_tutar"
        sorgu = sorgu & " FROM tbl_002_stok"
        ' The query runs once per grid, so each grid is bound to the result of its own call
        ' instead of sharing one table.
        Dev1 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", True, True, True)
        Dev2 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", True, True, True)

        Me.GridControl1.DataSource = Dev1
        Me.XGrid1.DataSource = Dev2
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim sorgu As String = ""
        Dim Dev1 As DataTable = New DataTable
        Dim Dev2 As DataTable = New DataTable

        sorgu = ""
        sorgu = "SELECT TOP 500 '' As bos,  a_id As sid , a_kod As skod , a_adi as sadi, a_sfiyat, a_kalan, 0.00 AS a_tutar"
        sorgu = sorgu & " FROM tbl_002_stok"
        ' Only ids below -1453 are returned. If no such ids exist, the tables carry the columns
        ' without rows, and AddNewRow gives each grid a blank row to type into.
        sorgu = sorgu & " WHERE a_id <-1453 "
        Dev1 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", True, True, True)
        Dev2 = eyaz.eyazdll4.SQL_TABLO(sorgu, "T", True, True, True)

        Me.GridControl1.DataSource = Dev1
        Me.GridView1.AddNewRow()
        Me.XGrid1.DataSource = Dev2
        Me.XGrid1.GridView1.AddNewRow()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim BasTarih As New Date
        BasTarih = Now
        Dim i As Integer = 0
        Dim x As Double = 0
        For i = 0 To Me.GridView1.RowCount - 1
            ' Val turns empty or non-numeric cell text into 0. For example, price 2.5 and quantity
            ' 4 give a_tutar 10. The total is computed before the price and quantity are changed
            ' below.
            x = Val(Me.GridView1.GetRowCellValue(i, "a_sfiyat")) * Val(Me.GridView1.GetRowCellValue(i, "a_kalan"))
            Me.GridView1.SetRowCellValue(i, "a_tutar", x)
            ' Each row's price and quantity are raised by its index, so row 3 with price 2.5
            ' becomes 5.5.
            Me.GridView1.SetRowCellValue(i, "a_sfiyat", Me.GridView1.GetRowCellValue(i, "a_sfiyat") + i)
            Me.GridView1.SetRowCellValue(i, "a_kalan", Me.GridView1.GetRowCellValue(i, "a_kalan") + i)
        Next
        ' DateDiff with DateInterval.Second reports whole seconds, so a run shorter than a second
        ' shows 0.
        MessageBox.Show("DevExpGrid " & DateDiff(DateInterval.Second, BasTarih, Now))
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim BasTarih As New Date
        BasTarih = Now
        Dim i As Integer = 0
        Dim x As Double = 0
        For i = 0 To Me.XGrid1.RowCount - 1
            ' This is the same calculation and order of steps as Button2, but it reads values
            ' through X_NULD on XGrid1.
            x = Me.XGrid1.X_NULD(i, "a_sfiyat") * Me.XGrid1.X_NULD(i, "a_kalan")
            Me.XGrid1.GridView1.SetRowCellValue(i, "a_tutar", x)
            Me.XGrid1.GridView1.SetRowCellValue(i, "a_sfiyat", Me.XGrid1.X_NULD(i, "a_sfiyat") + i)
            Me.XGrid1.GridView1.SetRowCellValue(i, "a_kalan", Me.XGrid1.X_NULD(i, "a_kalan") + i)
        Next
        MessageBox.Show("XEyazDevExpGrid " & DateDiff(DateInterval.Second, BasTarih, Now))
    End Sub
    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

End Class
