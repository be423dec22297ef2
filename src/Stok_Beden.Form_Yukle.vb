' Sets up a search-and-edit screen for the stokbeden table. On load it defines the grid's 28
' columns, fills the field and criterion drop-downs, and chains the 22 input boxes into a keyboard
' order. The grid's data names, the field list's entries and the input boxes' field codes are kept
' in step by hand, so adding or renaming a size field means changing all three blocks. The key
' handlers then fill the code box from the database or a generator, and let Enter in the search
' box start a search.
Imports eyaz.eyazdll4
Partial Public Class Stok_Beden
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads and must finish before the grid, drop-downs or input boxes are
    ''' used, since each is configured only here.
    ''' </summary>
    Public Sub Stok_Beden_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One bold font object is passed to every column, so changing it here restyles the whole
        ' grid at once.
        Dim FONT_XGRID As New Font("Arial", 8, FontStyle.Bold)
        ' Columns 0 and 1 carry a_id and a_key; neither appears in the field list built below, so
        ' the user cannot pick them as a search field.
        XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        ' Column indices run 0 to 27 without gaps; a new column needs the next free index, and the
        ' fields after it must be renumbered.
        XGrid1.X_Kolon_Ekle("T", 2, "Kodu", "KOD", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 3, "Adı", "ADI", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)

        ' The twenty size columns share the same widths (50 and 10); the 10 matches the length
        ' given to each size input box below.
        XGrid1.X_Kolon_Ekle("T", 4, "Beden1", "BED1", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 5, "Beden2", "BED2", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 6, "Beden3", "BED3", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 7, "Beden4", "BED4", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 8, "Beden5", "BED5", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 9, "Beden6", "BED6", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 10, "Beden7", "BED7", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 11, "Beden8", "BED8", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 12, "Beden9", "BED9", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 13, "Beden10", "BED10", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 14, "Beden11", "BED11", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 15, "Beden12", "BED12", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 16, "Beden13", "BED13", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 17, "Beden14", "BED14", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 18, "Beden15", "BED15", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 19, "Beden16", "BED16", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 20, "Beden17", "BED17", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 21, "Beden18", "BED18", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 22, "Beden19", "BED19", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 23, "Beden20", "BED20", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)

        ' The creator and updater columns take "0" in the seventh argument, where every other
        ' column passes an empty string.
        XGrid1.X_Kolon_Ekle("T", 24, "Ekleyen Id", "CUSER", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        ' Both date columns use the pattern dd.MM.yyyy, which shows a day, a month and a
        ' four-digit year separated by dots.
        XGrid1.X_Kolon_Ekle("T", 25, "Ekleme Tarihi", "CDATE", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 26, "Güncelleyen Id", "MUSER", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        XGrid1.X_Kolon_Ekle("T", 27, "Güncelleme Tarihi", "MDATE", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FONT_XGRID)
        ' Called only after the last column is added, so it works on the full set of 28 columns.
        XGrid1.X_Tasarim_Yukle()


        ' Two-column table that feeds the field drop-down: a_kod holds the qualified column name
        ' used as the value, and a_adi holds the label shown, which matches the grid header text.
        Dim ALANLAR As New DataTable
        Dim SATIR As DataRow
        ALANLAR.Columns.Add("a_kod")
        ALANLAR.Columns.Add("a_adi")

        ' The same variable is reused for each new row; it is safe because each row is added to
        ' the table before the variable is reassigned.
        SATIR = ALANLAR.NewRow
        ' Each value is KUL.tfrm followed by "stokbeden." and the column name. For example, the
        ' size field 3 row stores KUL.tfrm & "stokbeden.a_bed3".
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_kod"
        SATIR("a_adi") = "Kodu"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_adi"
        SATIR("a_adi") = "Adı"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        ' The size rows follow the grid's order. Their labels Beden1 to Beden20 match the grid
        ' headers, so the user sees the same names in both places.
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed1"
        SATIR("a_adi") = "Beden1"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed2"
        SATIR("a_adi") = "Beden2"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed3"
        SATIR("a_adi") = "Beden3"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed4"
        SATIR("a_adi") = "Beden4"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed5"
        SATIR("a_adi") = "Beden5"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed6"
        SATIR("a_adi") = "Beden6"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed7"
        SATIR("a_adi") = "Beden7"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed8"
        SATIR("a_adi") = "Beden8"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed9"
        SATIR("a_adi") = "Beden9"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed10"
        SATIR("a_adi") = "Beden10"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed11"
        SATIR("a_adi") = "Beden11"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed12"
        SATIR("a_adi") = "Beden12"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed13"
        SATIR("a_adi") = "Beden13"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed14"
        SATIR("a_adi") = "Beden14"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed15"
        SATIR("a_adi") = "Beden15"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed16"
        SATIR("a_adi") = "Beden16"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed17"
        SATIR("a_adi") = "Beden17"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed18"
        SATIR("a_adi") = "Beden18"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed19"
        SATIR("a_adi") = "Beden19"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_bed20"
        SATIR("a_adi") = "Beden20"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        ' The last four rows cover the audit columns, which gives 26 searchable fields in all:
        ' code, name, twenty sizes and four audit fields.
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_cuser"
        SATIR("a_adi") = "Ekleyen Id"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_cdate"
        SATIR("a_adi") = "Ekleme Tarihi"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_muser"
        SATIR("a_adi") = "Güncelleyen Id"
        ALANLAR.Rows.Add(SATIR)

        SATIR = ALANLAR.NewRow
        SATIR("a_kod") = KUL.tfrm & "stokbeden.a_mdate"
        SATIR("a_adi") = "Güncelleme Tarihi"
        ALANLAR.Rows.Add(SATIR)

        ' The items are cleared before binding. ValueMember and DisplayMember are set before
        ' DataSource, so the list shows a_adi text and reports a_kod values from its first
        ' binding.
        CB_Alanlar.Items.Clear()
        CB_Alanlar.ValueMember = "a_kod"
        CB_Alanlar.DisplayMember = "a_adi"
        CB_Alanlar.DataSource = ALANLAR
        ' Index 0 selects the first row added, Kodu, so the code column is the default search
        ' field.
        CB_Alanlar.SelectedIndex = 0

        ' The seven comparison choices are added in a fixed order; index 0, Benzer, becomes the
        ' default criterion.
        CB_Kriter.Items.Clear()
        CB_Kriter.Items.Add("Benzer")
        CB_Kriter.Items.Add("Eşit")
        CB_Kriter.Items.Add("Eşit Değil")
        CB_Kriter.Items.Add("Büyük")
        CB_Kriter.Items.Add("Küçük")
        CB_Kriter.Items.Add("Büyük Eşit")
        CB_Kriter.Items.Add("Küçük Eşit")
        CB_Kriter.SelectedIndex = 0

        ' Each Yukle2 call gets a field code, the box that follows it, the box before it, colours,
        ' a length and the form. For the first box, the previous box is itself, so the chain has
        ' no box before the code box.
        TM_KOD.Yukle2("KOD", TM_ADI, TM_KOD, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 20, "", Me)

        ' The lengths passed to the input boxes (20 for code, 50 for name, 10 for each size) equal
        ' the second number given to the matching grid columns above.
        TM_ADI.Yukle2("ADI", TM_BED1, TM_KOD, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)

        ' Each size box points forward to the next size box and back to the one before, forming
        ' one linear chain from BED1 to BED20.
        TM_BED1.Yukle2("BED1", TM_BED2, TM_ADI, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED2.Yukle2("BED2", TM_BED3, TM_BED1, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED3.Yukle2("BED3", TM_BED4, TM_BED2, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED4.Yukle2("BED4", TM_BED5, TM_BED3, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED5.Yukle2("BED5", TM_BED6, TM_BED4, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED6.Yukle2("BED6", TM_BED7, TM_BED5, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED7.Yukle2("BED7", TM_BED8, TM_BED6, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED8.Yukle2("BED8", TM_BED9, TM_BED7, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED9.Yukle2("BED9", TM_BED10, TM_BED8, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED10.Yukle2("BED10", TM_BED11, TM_BED9, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED11.Yukle2("BED11", TM_BED12, TM_BED10, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED12.Yukle2("BED12", TM_BED13, TM_BED11, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED13.Yukle2("BED13", TM_BED14, TM_BED12, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED14.Yukle2("BED14", TM_BED15, TM_BED13, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED15.Yukle2("BED15", TM_BED16, TM_BED14, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED16.Yukle2("BED16", TM_BED17, TM_BED15, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED17.Yukle2("BED17", TM_BED18, TM_BED16, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED18.Yukle2("BED18", TM_BED19, TM_BED17, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_BED19.Yukle2("BED19", TM_BED20, TM_BED18, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        ' The last box names itself as its next box, which closes the chain at the end the same
        ' way TM_KOD closes it at the start.
        TM_BED20.Yukle2("BED20", TM_BED20, TM_BED19, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)

    End Sub


    ''' <summary>
    ''' Handles function keys in the code box. Each key overwrites whatever is typed there, and any
    ''' other key leaves the text unchanged.
    ''' </summary>
    Public Sub TM_KOD_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_KOD.xEYAZ_KeyDown
        If e.KeyCode = Keys.F5 Then
            ' F5 reads the highest a_id in the table, takes column EB from the result and adds
            ' one. For example, if the highest a_id is 41, the box shows 42. The number comes from
            ' a_id, not from existing a_kod values.
            TM_KOD.Metin.Text = NULN(SQL_TABLO_2005(B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & KUL.tfrm & "stokbeden", "T", False, False, False, False), 0, "EB") + 1
        End If
        If e.KeyCode = Keys.F6 Then
            ' F6 replaces the code with a value from BARKOD_URET requested in EAN13 form.
            TM_KOD.Metin.Text = BARKOD_URET("EAN13")
        End If
        If e.KeyCode = Keys.F7 Then
            ' F7 passes the current text to Kod_URET_2005 together with the table and the a_kod
            ' column, and writes the returned code back into the same box.
            TM_KOD.Metin.Text = Kod_URET_2005(B_SQL, TM_KOD.Metin.Text, KUL.tfrm & "stokbeden", "a_kod")
        End If
    End Sub
    ''' <summary>
    ''' Lets the user start a search from the keyboard in the search box, so they need not click the
    ''' search button.
    ''' </summary>
    Private Sub Tm_Arama_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tm_Arama.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The key is marked handled before the search runs, so the Enter press is not
            ' processed further as ordinary input.
            e.Handled = True
            ' The same KeyEventArgs is passed on as the click handler's EventArgs; this works
            ' because KeyEventArgs derives from EventArgs.
            B_BUL_Click(sender, e)
        End If
    End Sub

End Class
