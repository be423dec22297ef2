' Sets up the form's grids and choice lists when it loads, and moves focus between text boxes on
' Enter. The Load handler runs the grid-building routines first. It then defines columns on DGV1
' and DGV0 through eyazdll4.IZGARA2 and fills DGV0 from a query plus one appended row. Next it
' seeds the combo boxes and finally calls eyazdll4.Lisan_Yukle. Each TGrid routine clears its
' grid, builds two small in-memory choice tables, adds columns by explicit index 0 to 7, sets one
' row and then passes the grid to eyazdll4.KOLON_OKU under its own name.
Imports eyaz
Imports eyaz.eyazdll4
Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds TGrid_C from scratch, so calling it again replaces the columns rather than adding a
    ''' second set. The column calls pass indexes 0 to 7 in order. KOLON_OKU runs last, after every
    ''' column exists, and uses the same "TGrid_C" string that was given to eyaz_Yukle.
    ''' </summary>
    Sub TGrid_C_Yukle()
        Dim tablo As New DataTable
        Dim tablo1 As New DataTable

        Dim row As DataRow

        Dim i0 As Integer = 0
        Dim L As Integer
        Try
            ' Rows are cleared before columns. Any exception raised here is caught and ignored, so
            ' setup carries on with the column calls below.
            TGrid_C.DGV.Rows.Clear()
            TGrid_C.DGV.Columns.Clear()
        Catch ex As Exception

        End Try


        ' tablo supplies the choices for the Hiza column at index 4: SOL, SAG and ORT. In every
        ' row a_id and a_adi hold the same text, so reading either field gives the same value.
        tablo.Columns.Add("a_id", GetType(String))
        tablo.Columns.Add("a_adi", GetType(String))
        row = tablo.NewRow : row("a_id") = "SOL" : row("a_adi") = "SOL" : tablo.Rows.Add(row)
        row = tablo.NewRow : row("a_id") = "SAG" : row("a_adi") = "SAG" : tablo.Rows.Add(row)
        row = tablo.NewRow : row("a_id") = "ORT" : row("a_adi") = "ORT" : tablo.Rows.Add(row)

        ' tablo1 lists the 13 choices for the Tip column at index 5, again with a_id equal to
        ' a_adi in every row. To add a type, add a row here and in the matching blocks of
        ' TGrid_D_Yukle and TGrid_E_Yukle.
        tablo1.Columns.Add("a_id", GetType(String))
        tablo1.Columns.Add("a_adi", GetType(String))
        row = tablo1.NewRow : row("a_id") = "Text" : row("a_adi") = "Text" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para" : row("a_adi") = "Para" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Yazıyla" : row("a_adi") = "Yazıyla" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "YazıylaEN" : row("a_adi") = "YazıylaEN" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Tarih" : row("a_adi") = "Tarih" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Saat" : row("a_adi") = "Saat" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Sayı" : row("a_adi") = "Sayı" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para2" : row("a_adi") = "Para2" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para3" : row("a_adi") = "Para3" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para4" : row("a_adi") = "Para4" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para5" : row("a_adi") = "Para5" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Sayfa" : row("a_adi") = "Sayfa" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "SayfaNo" : row("a_adi") = "SayfaNo" : tablo1.Rows.Add(row)

        ' Receives the form and the grid's own name. The same name string is passed to KOLON_OKU
        ' at the end, so both must change together if the grid is renamed.
        TGrid_C.eyaz_Yukle(Me, False, False, False, True, True, "TGrid_C")
        ' Column 0, named bos, gets 5 and 5 as its sizes and a single space as its header. Columns
        ' 1 to 3 (a_satir, a_sutun, a_uzunluk) share kind "R", the "0" argument and 4. Column 6
        ' (a_alan) is kind "T" with 100 and 512.
        TGrid_C.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_C.eyaz_Kolon_Ekle2("R", 1, "Satır", "a_satir", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_C.eyaz_Kolon_Ekle2("R", 2, "Sütün", "a_sutun", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_C.eyaz_Kolon_Ekle2("R", 3, "Uzunluk", "a_uzunluk", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        ' The two lookup columns take their choices from the tables built above, naming a_adi as
        ' the field to read from them.
        TGrid_C.eyaz_Kolon_Ekle_VT("a_adi", tablo, "C", 4, "Hiza", "a_yasla", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_C.eyaz_Kolon_Ekle_VT("a_adi", tablo1, "C", 5, "Tip", "a_tip", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_C.eyaz_Kolon_Ekle2("T", 6, "Alan adı", "a_alan", 100, 512, "", "", 0, False, True, False, Color.WhiteSmoke, Color.Blue)
        ' Column 7, S, is the only column given Color.Red and Color.White instead of WhiteSmoke
        ' and Blue.
        TGrid_C.eyaz_Kolon_Ekle2("T0", 7, "S", "S", 40, 40, "", "", 0, False, True, False, Color.Red, Color.White)
        ' This must follow the column calls, because a DataGridView cannot hold rows until it has
        ' columns. It leaves the grid with exactly one row.
        TGrid_C.DGV.RowCount = 1


        ' Runs after all eight columns are added, so it acts on the finished column set of
        ' TGrid_C.
        eyazdll4.KOLON_OKU("TGrid_C", TGrid_C.DGV, Me)

    End Sub

    ''' <summary>
    ''' Repeats the TGrid_C_Yukle steps for TGrid_D, passing "TGrid_D" to both eyaz_Yukle and
    ''' KOLON_OKU. A change to the column layout must be made in all three routines to keep the
    ''' grids alike.
    ''' </summary>
    Sub TGrid_D_Yukle()
        Dim tablo As New DataTable
        Dim tablo1 As New DataTable

        Dim row As DataRow

        Dim i0 As Integer = 0
        Dim L As Integer
        Try
            TGrid_D.DGV.Rows.Clear()
            TGrid_D.DGV.Columns.Clear()
        Catch ex As Exception

        End Try


        tablo.Columns.Add("a_id", GetType(String))
        tablo.Columns.Add("a_adi", GetType(String))
        row = tablo.NewRow : row("a_id") = "SOL" : row("a_adi") = "SOL" : tablo.Rows.Add(row)
        row = tablo.NewRow : row("a_id") = "SAG" : row("a_adi") = "SAG" : tablo.Rows.Add(row)
        row = tablo.NewRow : row("a_id") = "ORT" : row("a_adi") = "ORT" : tablo.Rows.Add(row)

        tablo1.Columns.Add("a_id", GetType(String))
        tablo1.Columns.Add("a_adi", GetType(String))
        row = tablo1.NewRow : row("a_id") = "Text" : row("a_adi") = "Text" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para" : row("a_adi") = "Para" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Yazıyla" : row("a_adi") = "Yazıyla" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "YazıylaEN" : row("a_adi") = "YazıylaEN" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Tarih" : row("a_adi") = "Tarih" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Saat" : row("a_adi") = "Saat" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Sayı" : row("a_adi") = "Sayı" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para2" : row("a_adi") = "Para2" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para3" : row("a_adi") = "Para3" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para4" : row("a_adi") = "Para4" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para5" : row("a_adi") = "Para5" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Sayfa" : row("a_adi") = "Sayfa" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "SayfaNo" : row("a_adi") = "SayfaNo" : tablo1.Rows.Add(row)

        TGrid_D.eyaz_Yukle(Me, False, False, False, True, True, "TGrid_D")
        TGrid_D.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle2("R", 1, "Satır", "a_satir", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle2("R", 2, "Sütün", "a_sutun", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle2("R", 3, "Uzunluk", "a_uzunluk", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle_VT("a_adi", tablo, "C", 4, "Hiza", "a_yasla", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle_VT("a_adi", tablo1, "C", 5, "Tip", "a_tip", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle2("T", 6, "Alan adı", "a_alan", 100, 512, "", "", 0, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_D.eyaz_Kolon_Ekle2("T0", 7, "S", "S", 40, 40, "", "", 0, False, True, False, Color.Red, Color.White)
        TGrid_D.DGV.RowCount = 1


        eyazdll4.KOLON_OKU("TGrid_D", TGrid_D.DGV, Me)

    End Sub

    ''' <summary>
    ''' Repeats the same steps for TGrid_E under the name "TGrid_E", with identical choice tables,
    ''' column indexes and colours.
    ''' </summary>
    Sub TGrid_E_Yukle()
        Dim tablo As New DataTable
        Dim tablo1 As New DataTable

        Dim row As DataRow

        Dim i0 As Integer = 0
        Dim L As Integer
        Try
            TGrid_E.DGV.Rows.Clear()
            TGrid_E.DGV.Columns.Clear()
        Catch ex As Exception

        End Try


        tablo.Columns.Add("a_id", GetType(String))
        tablo.Columns.Add("a_adi", GetType(String))
        row = tablo.NewRow : row("a_id") = "SOL" : row("a_adi") = "SOL" : tablo.Rows.Add(row)
        row = tablo.NewRow : row("a_id") = "SAG" : row("a_adi") = "SAG" : tablo.Rows.Add(row)
        row = tablo.NewRow : row("a_id") = "ORT" : row("a_adi") = "ORT" : tablo.Rows.Add(row)

        tablo1.Columns.Add("a_id", GetType(String))
        tablo1.Columns.Add("a_adi", GetType(String))
        row = tablo1.NewRow : row("a_id") = "Text" : row("a_adi") = "Text" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para" : row("a_adi") = "Para" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Yazıyla" : row("a_adi") = "Yazıyla" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "YazıylaEN" : row("a_adi") = "YazıylaEN" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Tarih" : row("a_adi") = "Tarih" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Saat" : row("a_adi") = "Saat" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Sayı" : row("a_adi") = "Sayı" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para2" : row("a_adi") = "Para2" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para3" : row("a_adi") = "Para3" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para4" : row("a_adi") = "Para4" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Para5" : row("a_adi") = "Para5" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "Sayfa" : row("a_adi") = "Sayfa" : tablo1.Rows.Add(row)
        row = tablo1.NewRow : row("a_id") = "SayfaNo" : row("a_adi") = "SayfaNo" : tablo1.Rows.Add(row)

        TGrid_E.eyaz_Yukle(Me, False, False, False, True, True, "TGrid_E")
        TGrid_E.eyaz_Kolon_Ekle2("T0", 0, " ", "bos", 5, 5, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle2("R", 1, "Satır", "a_satir", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle2("R", 2, "Sütün", "a_sutun", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle2("R", 3, "Uzunluk", "a_uzunluk", 80, 10, "0", "", 4, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle_VT("a_adi", tablo, "C", 4, "Hiza", "a_yasla", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle_VT("a_adi", tablo1, "C", 5, "Tip", "a_tip", 80, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle2("T", 6, "Alan adı", "a_alan", 100, 512, "", "", 0, False, True, False, Color.WhiteSmoke, Color.Blue)
        TGrid_E.eyaz_Kolon_Ekle2("T0", 7, "S", "S", 40, 40, "", "", 0, False, True, False, Color.Red, Color.White)
        TGrid_E.DGV.RowCount = 1


        eyazdll4.KOLON_OKU("TGrid_E", TGrid_E.DGV, Me)

    End Sub
    ''' <summary>
    ''' The order matters here. The grids are built first, then the DGV1 and DGV0 columns, then the
    ''' DGV0 data and the combo boxes. Lisan_Yukle receives the form only after every control above
    ''' has been set up.
    ''' </summary>
    Private Sub FIS_DIZ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql As String
        Dim L As Integer
        Dim i0 As Integer = 0
        Dim ttablo As New DataTable


        TGrid_A_Yukle()
        TGrid_B_Yukle()
        TGrid_C_Yukle()
        TGrid_D_Yukle()
        TGrid_E_Yukle()


        ' DGV1 gets six columns, all using the same bold Arial 9 font and automatic sorting.
        ' Columns 0 and 1 pass True, False for the two Boolean arguments, while columns 2 to 5
        ' pass True, True.
        Dim izg2 As New eyazdll4.IZGARA2
        Dim font As New Font("Arial", 9, FontStyle.Bold)


        izg2.Kolon_Ekle(Me.DGV1, "T", 0, "K_Id", "a_kid", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        izg2.Kolon_Ekle(Me.DGV1, "T", 1, "K_Tur", "a_tur", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        izg2.Kolon_Ekle(Me.DGV1, "T", 2, "Açıklama", "a_aciklama", 250, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        izg2.Kolon_Ekle(Me.DGV1, "T", 3, "Öndeğer", "a_ondeger", 60, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        izg2.Kolon_Ekle(Me.DGV1, "T", 4, "Scrip Dosyası", "a_yazdosya", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        izg2.Kolon_Ekle(Me.DGV1, "T", 5, "SQL", "a_sql", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, font)


        ' DGV0 gets two columns for a_id and a_adi, the same field names the query below selects
        ' for the table bound to this grid.
        Dim izg3 As New eyazdll4.IZGARA2
        Dim font1 As New Font("Arial", 9, FontStyle.Bold)

        izg3.Kolon_Ekle(Me.DGV0, "T", 0, "K_Id", "a_id", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, font1)
        izg3.Kolon_Ekle(Me.DGV0, "T", 1, "Açıklama", "a_adi", 250, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, font1)

        ' The table name is built by putting KUL.tper in front of maxid, and the rows come back
        ' ordered by a_adi.
        sql = "Select a_id, a_adi"
        sql &= " From " & KUL.tper & "maxid"
        sql &= " Order By a_adi"
        ttablo = eyazdll4.SQL_TABLO(sql, "T", True, True, True)
        Dim rw As DataRow

        ' After the query, an extra row is appended with a_id 999 and a_adi "Sıralı Senet". It
        ' therefore sits at the end of the table, after the alphabetically ordered rows.
        rw = ttablo.NewRow
        rw("a_id") = 999
        rw("a_adi") = "Sıralı Senet"
        ttablo.Rows.Add(rw)

        ' L is the last row index, so the loop covers every row, including the appended one. For
        ' example, 4 fetched rows plus the added one give Count 5 and L 4, so the loop runs 0 to
        ' 4. On an empty result it still runs once, for the added row. Each a_adi is replaced by
        ' the trimmed NULA result.
        L = ttablo.Rows.Count - 1
        For i0 = 0 To L
            ttablo.Rows(i0)("a_adi") = Trim(eyazdll4.NULA(ttablo, i0, "a_adi"))
        Next
        ' Binding happens after the trimming loop, so the grid receives the trimmed names.
        DGV0.DataSource = ttablo


        ' ComboBox10 holds XL_Hayir then XL_Evet, and ComboBox17 holds H then E. Both are cleared
        ' first and start on index 0, the first entry.
        ComboBox10.Items.Clear()
        ComboBox10.Items.Add(XL_Hayir)
        ComboBox10.Items.Add(XL_Evet)
        ComboBox10.SelectedIndex = 0

        ComboBox17.Items.Clear()
        ComboBox17.Items.Add("H")
        ComboBox17.Items.Add("E")
        ComboBox17.SelectedIndex = 0

        ' These five combo boxes are not cleared first, so "@" is appended after any items they
        ' already hold.
        ComboBox3.Items.Add("@")
        ComboBox6.Items.Add("@")
        ComboBox9.Items.Add("@")
        ComboBox13.Items.Add("@")
        ComboBox16.Items.Add("@")

        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Enter (character 13) is marked handled and moves focus to TextBox2. The filtre_s check still
    ''' runs for every key, Enter included, and marks the key handled whenever it returns False.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.TextBox2.Focus()
        End If
        If filtre_s(TextBox1, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Same pattern as TextBox1: Enter moves focus on to TextBox3, and filtre_s can reject any key.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.TextBox3.Focus()
        End If
        If filtre_s(TextBox2, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter jumps from TextBox3 straight to TextBox5, so TextBox4 is not part of this Enter chain.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.TextBox5.Focus()
        End If
        If filtre_s(TextBox3, e.KeyChar) = False Then e.Handled = True

    End Sub
    ''' <summary>
    ''' Delegates entirely to belge_oku, with no checks of its own before the call.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        belge_oku()

    End Sub
End Class
