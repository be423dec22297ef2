' Builds the column layout and view options of the quote line grid XGrid1. Two lists are read
' first through eyaz.eyazdll4.SQL_TABLO, active staff and currencies, and each is handed to one
' list column at index 45 or 37; the other columns are added by plain X_Kolon_Ekle calls. Settings
' in eyaz.eyazdll4.KUL supply the staff table prefix and PRM_EHa_fisk, which picks one of two call
' sets for columns 10 to 15. All columns are added before X_Tasarim_Yukle runs, and the GridView1
' options are set after it.
Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the quote line grid. It loads the active staff list and the currency list, adds one
    ''' column per call with indexes 0 to 48 in order, and then applies the view settings.
    ''' </summary>
    Sub Grid1_Yukle()

        Dim Perdt As New DataTable
        Dim dtO As New DataTable
        ' Holds the staff rows. The empty table made here is replaced by the SQL_TABLO result,
        ' which is later passed to the staff column at index 45.
        Dim dtUcr As New DataTable
        ' One SQL string serves both queries. It is overwritten, not appended to, when the
        ' currency query starts, and that query then extends it with += for its FROM clause.
        Dim SQL As String = ""
        ' Holds every row of tbl_doviz and is passed to the currency column at index 37.
        Dim dovdt As New DataTable

        ' Only staff whose a_statu equals XL_Aktif are loaded, so the staff column at index 45
        ' lists no inactive staff.
        SQL = "SELECT a_id, a_adi " _
            & " FROM " & eyaz.eyazdll4.KUL.tfrm & "personel" _
            & " WHERE a_statu = N'" & eyaz.eyazdll4.XL_Aktif & "'"
        ' The table name is built by joining KUL.tfrm directly in front of "personel". The
        ' XL_Aktif value is placed inside the N'...' literal as it stands, so the query text
        ' depends on both settings at run time.
        dtUcr = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

        ' The alias gives the currency list a column with the same name as the grid field
        ' "sdovadi" passed at index 37. Keep the two names matching if either one changes.
        SQL = "SELECT a_id, a_kod as sdovadi"
        ' Unlike the staff query, tbl_doviz gets no KUL.tfrm prefix, so this table name stays the
        ' same whatever that setting holds.
        SQL += " FROM tbl_doviz"
        ' With no WHERE clause every currency row is loaded, which gives one choice per row of
        ' tbl_doviz.
        dovdt = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

        ' This one bold font is passed to every column.
        Dim fntBold As New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
        ' Each plain call passes, in this order: a kind code, the index, the caption, the field
        ' name, two numbers, a string, a format, the value type, two flags, two colours, the sort
        ' mode and the shared font. The list columns at 37 and 45 also pass a DataTable right
        ' after the kind code.
        XGrid1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' The flag pair True, False appears only at indexes 1, 3, 18, 19, 23, 33 to 36, 38, 40, 41
        ' and 48. Index 39 alone passes False, False.
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 50, 5, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "sid", 20, 5, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Kind code "BT" is passed only here and at index 43.
        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 70, 20, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Every "HM" column passes False as its first flag, except index 44, which passes True,
        ' True.
        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 80, 20, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' "##,##0.#0######" shows at least one integer digit, at least two decimals and at most
        ' eight. For example, 1234.5 gives "1,234.50" and 0.123456789 rounds to "0.12345679".
        XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("HM", 9, "Kdv", "skdvo", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Both branches add the same indexes 10 to 15 with the same field names, so the grid
        ' layout is the same either way. Only the first argument and the flags differ, depending
        ' on whether PRM_EHa_fisk equals XL_Hayir.
        If eyaz.eyazdll4.KUL.PRM_EHa_fisk = eyaz.eyazdll4.XL_Hayir Then
            ' In this branch all six columns share the caption "İsk", so only their field names,
            ' sisko to sisko5, tell them apart.
            XGrid1.X_Kolon_Ekle("T", 10, "İsk", "sisko", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("T", 11, "İsk", "sisko1", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("T", 12, "İsk", "sisko2", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("T", 13, "İsk", "sisko3", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("T", 14, "İsk", "sisko4", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("T", 15, "İsk", "sisko5", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        Else
            ' Here the captions are numbered İsk1 to İsk5 after the first one. Each call uses the
            ' same "HM" code and False, True flags as the price and tax columns at 8 and 9.
            XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        End If

        ' In a culture that uses a comma for thousands and a point for decimals, "##,###.#0"
        ' always shows two decimals and forces no digit before the point. For example, 1234.5
        ' gives "1,234.50" and 0.5 gives ".50".
        XGrid1.X_Kolon_Ekle("T", 16, "Tutar", "stutar", 150, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Column 17, whose caption and field are both "S", is the only one that passes Color.Red
        ' and Color.White.
        XGrid1.X_Kolon_Ekle("T", 17, "S", "S", 40, 40, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, True, Color.Red, Color.White, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' The captions of 18 and 19 differ from those of 20 and 21 only by the trailing
        ' underscore, while the four field names are all different. With "##,###.#0" a zero amount
        ' shows as ".00".
        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 150, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 150, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)


        ' Indexes 20 to 22 use the tut_ prefix for their field names and share the two-decimal
        ' format of 16, 18 and 19.
        XGrid1.X_Kolon_Ekle("T", 20, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 21, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 22, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 23, "Stok_Id_Yeni", "sidnew", 20, 5, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' 512 is the largest value passed in this slot by any column. Every other column passes a
        ' value from 5 to 200.
        XGrid1.X_Kolon_Ekle("T", 24, "Satır Açıklama", "sack", 150, 512, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Indexes 25 to 27 are the only columns passed Color.Yellow.
        XGrid1.X_Kolon_Ekle("T", 25, "Ana Miktar", "smik", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Yellow, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 26, "Ana Birim", "sbrm", 50, 100, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, True, Color.Yellow, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Index 27 shares the eight-decimal format of index 8, so 0.123456789 also shows as
        ' "0.12345679" here.
        XGrid1.X_Kolon_Ekle("T", 27, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Yellow, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 28, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("HM", 29, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Index 30 passes no format string, while 31 uses "##,###.#0", so only 31 is forced to two
        ' decimals.
        XGrid1.X_Kolon_Ekle("T", 30, "G.İsk%", "a_gsisko", 50, 10, "0", "", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 31, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 32, "Stok Tipi", "a_reftip", 50, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Indexes 33 to 36 form one run of "T" AlfaNumeric columns that all pass the True, False
        ' flags and Color.Turquoise.
        XGrid1.X_Kolon_Ekle("T", 33, "Tur", "a_tur", 80, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 34, "Id", "a_id", 80, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 35, "Kapanan", "skar", 80, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 36, "Kalan", "skalan", 80, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' The currency list from the tbl_doviz query is passed in as the source for this column's
        ' choices.
        XGrid1.X_Kolon_Ekle("CBRO", dovdt, 37, "Döviz Türü", "sdovadi", 100, 100, " ", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.DimGray, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Index 38 sits between the currency list column at 37 and the rate at 39. It is a plain
        ' "T" column with no list source.
        XGrid1.X_Kolon_Ekle("T", 38, "Doviz Id", "sdovtur", 80, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Index 39 uses the same eight-decimal format as 8 and 27, so a rate keeps up to eight
        ' decimals. For example, 1.5 shows as "1.50".
        XGrid1.X_Kolon_Ekle("HM", 39, "Döviz Kur", "sdovkur", 80, 10, "", "##,##0.#0######", eyaz.X_Kolon_Tur.Text.Numeric, False, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 40, "Döviz Tutar", "sdovtut", 80, 10, "", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)

        ' Only the group ID, group name and staff columns pass Automatic as the sort mode. Every
        ' other column passes NotSortable.
        XGrid1.X_Kolon_Ekle("T", 41, "Teklif Grup ID", "tekgrupid", 100, 100, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fntBold)
        XGrid1.X_Kolon_Ekle("HM", 42, "Poz Kodu", "pozkod", 70, 20, "", "##,###", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Index 43 uses the Automatic sort mode like 41 and 45, and the "BT" code like index 4.
        XGrid1.X_Kolon_Ekle("BT", 43, "Teklif Grup", "tekgrupadi", 100, 100, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fntBold)
        XGrid1.X_Kolon_Ekle("HM", 44, "Kdvsiz Tutar", "a_kdvsiztut", 140, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' The staff list, holding a_id and a_adi, is passed in as the source for the "perid"
        ' column.
        XGrid1.X_Kolon_Ekle("CBROO", dtUcr, 45, "Personel Adı", "perid", 100, 100, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.Automatic, fntBold)
        ' Index 46 gets the two-decimal format, not the eight-decimal one of the unit price
        ' columns 8 and 27. For example, 1.23456 shows as "1.23".
        XGrid1.X_Kolon_Ekle("T", 46, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "##,###.#0", eyaz.X_Kolon_Tur.Text.Numeric, True, True, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        XGrid1.X_Kolon_Ekle("T", 47, "Kapsam", "a_kapsam", 150, 100, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, False, True, Color.WhiteSmoke, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)
        ' Index 48 closes the run. A new column would take index 49 and, like every other column
        ' here, be added before X_Tasarim_Yukle.
        XGrid1.X_Kolon_Ekle("T", 48, "Referans Türü", "a_reftur", 80, 10, "", "", eyaz.X_Kolon_Tur.Text.AlfaNumeric, True, False, Color.Turquoise, Color.Blue, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable, fntBold)


        ' The view options below are set after this call runs. If this call also sets any of them,
        ' the values below are the ones that stay.
        XGrid1.X_Tasarim_Yukle()
        ' Hiding the group panel removes the DevExpress area above the headers where users drag
        ' column headers to group rows.
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        ' RowHeight is given in pixels and applies to every data row of the view.
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' MultiSelect must be on for the MultiSelectMode set next to have any effect.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        ' With CellSelect, multi-selection picks single cells rather than whole rows.
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True
        XGrid1.MenuItem28.Enabled = False
        ' Filtre_Kapat is the last call, so it runs after every column and view option above is in
        ' place.
        XGrid1.Filtre_Kapat()

    End Sub

End Class
