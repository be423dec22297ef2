' Sets up a stock record screen whose grid, search-field list and per-field editors all cover the
' same fields: code, name, twenty numbered Kavala values and four audit fields. The Load handler
' builds these three views in matching field order, so grid columns 2 to 27, the Alanlar rows and
' the TM_ editors line up one for one. The table name is always formed as eyaz.KUL.tfrm followed
' by "stokkavala", both in the search field codes and in the F5 and F7 lookups on the code editor.
' Pressing Enter in the search box passes control to B_BUL_Click.
Partial Public Class Stok_Kavala
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are all added before X_Tasarim_Yukle is called, and each combo box gets its
    ''' items or data source before its SelectedIndex is set, since a selection index needs an
    ''' existing item.
    ''' </summary>
    Sub Stok_Kavala_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fnt As System.Drawing.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
        ' Columns 0 and 1 hold the record keys and, unlike every other column, pass False as the
        ' eleventh argument; their fixed indexes are why the data columns start at 2.
        XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)

        ' The sixth argument here (20 for KOD, 50 for ADI, 10 for each KAV column) is the same
        ' number passed to the matching editor's Yukle2 call further down, so keep the two equal
        ' when changing either.
        XGrid1.X_Kolon_Ekle("T", 2, "Kodu", "KOD", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 3, "Adı", "ADI", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' The twenty Kavala columns use consecutive indexes equal to the label number plus 3, for
        ' example Kavala 7 at index 10 and Kavala 20 at index 23; inserting a column earlier means
        ' shifting all of these.
        XGrid1.X_Kolon_Ekle("T", 4, "Kavala 1", "KAV1", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 5, "Kavala 2", "KAV2", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 6, "Kavala 3", "KAV3", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 7, "Kavala 4", "KAV4", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 8, "Kavala 5", "KAV5", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 9, "Kavala 6", "KAV6", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 10, "Kavala 7", "KAV7", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 11, "Kavala 8", "KAV8", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 12, "Kavala 9", "KAV9", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 13, "Kavala 10", "KAV10", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 14, "Kavala 11", "KAV11", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 15, "Kavala 12", "KAV12", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 16, "Kavala 13", "KAV13", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 17, "Kavala 14", "KAV14", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 18, "Kavala 15", "KAV15", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 19, "Kavala 16", "KAV16", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 20, "Kavala 17", "KAV17", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 21, "Kavala 18", "KAV18", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 22, "Kavala 19", "KAV19", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 23, "Kavala 20", "KAV20", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)

        ' The id columns pass "0" as the seventh argument, and the date columns pass the pattern
        ' dd.MM.yyyy as the eighth, so dates show as day, month and four-digit year separated by
        ' dots.
        XGrid1.X_Kolon_Ekle("T", 24, "Ekleyen Id", "CUSER", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 25, "Ekleme Tarihi", "CDATE", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 26, "Güncelleyen Id", "MUSER", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        XGrid1.X_Kolon_Ekle("T", 27, "Güncelleme Tarihi", "MDATE", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fnt)
        ' Runs only after all 28 columns (indexes 0 to 27) exist, so it works on the complete
        ' column set.
        XGrid1.X_Tasarim_Yukle()


        ' Alanlar has two text columns: a_kod holds the qualified column name (prefix, table,
        ' column) and a_adi the label shown to the user; its rows repeat grid columns 2 to 27 in
        ' the same order, leaving out the two key columns.
        Dim Alanlar As New DataTable
        Dim dr As DataRow
        Dim tSql As String = "" : Alanlar.Columns.Add("a_kod") : Alanlar.Columns.Add("a_adi")

        ' Each code is built by appending "stokkavala.a_..." to eyaz.KUL.tfrm, so it carries the
        ' same table prefix used by the lookups in TM_KOD_xEYAZ_KeyDown.
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kod" : dr.Item("a_adi") = "Kodu" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_adi" : dr.Item("a_adi") = "Adı" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav1" : dr.Item("a_adi") = "Kavala 1" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav2" : dr.Item("a_adi") = "Kavala 2" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav3" : dr.Item("a_adi") = "Kavala 3" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav4" : dr.Item("a_adi") = "Kavala 4" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav5" : dr.Item("a_adi") = "Kavala 5" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav6" : dr.Item("a_adi") = "Kavala 6" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav7" : dr.Item("a_adi") = "Kavala 7" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav8" : dr.Item("a_adi") = "Kavala 8" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav9" : dr.Item("a_adi") = "Kavala 9" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav10" : dr.Item("a_adi") = "Kavala 10" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav11" : dr.Item("a_adi") = "Kavala 11" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav12" : dr.Item("a_adi") = "Kavala 12" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav13" : dr.Item("a_adi") = "Kavala 13" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav14" : dr.Item("a_adi") = "Kavala 14" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav15" : dr.Item("a_adi") = "Kavala 15" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav16" : dr.Item("a_adi") = "Kavala 16" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav17" : dr.Item("a_adi") = "Kavala 17" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav18" : dr.Item("a_adi") = "Kavala 18" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav19" : dr.Item("a_adi") = "Kavala 19" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_kav20" : dr.Item("a_adi") = "Kavala 20" : Alanlar.Rows.Add(dr)

        ' The audit fields come last, in the same order as grid columns 24 to 27.
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_cuser" : dr.Item("a_adi") = "Ekleyen Id" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_cdate" : dr.Item("a_adi") = "Ekleme Tarihi" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_muser" : dr.Item("a_adi") = "Güncelleyen Id" : Alanlar.Rows.Add(dr)
        dr = Alanlar.NewRow : dr.Item("a_kod") = eyaz.KUL.tfrm & "stokkavala.a_mdate" : dr.Item("a_adi") = "Güncelleme Tarihi" : Alanlar.Rows.Add(dr)

        ' ValueMember and DisplayMember are set before DataSource, so the binding uses them from
        ' the start; SelectedIndex 0 preselects the first row, Kodu, whose value is its qualified
        ' a_kod string.
        CB_Alanlar.Items.Clear() : CB_Alanlar.ValueMember = "a_kod" : CB_Alanlar.DisplayMember = "a_adi" : CB_Alanlar.DataSource = Alanlar : CB_Alanlar.SelectedIndex = 0

        ' Seven comparison criteria in fixed order, indexes 0 to 6, with Benzer at index 0 as the
        ' default selection.
        CB_Kriter.Items.Clear()
        CB_Kriter.Items.Add("Benzer")
        CB_Kriter.Items.Add("Eşit")
        CB_Kriter.Items.Add("Eşit Değil")
        CB_Kriter.Items.Add("Büyük")
        CB_Kriter.Items.Add("Küçük")
        CB_Kriter.Items.Add("Büyük Eşit")
        CB_Kriter.Items.Add("Küçük Eşit")
        CB_Kriter.SelectedIndex = 0

        ' Yukle2 ties each editor to its data name and to its neighbours: the second argument is
        ' the following editor in the order KOD, ADI, KAV1 to KAV20 and the third is the preceding
        ' one, with TM_KOD naming itself as its own predecessor; the eighth argument repeats the
        ' grid's sixth (20 here).
        TM_KOD.Yukle2("KOD", TM_ADI, TM_KOD, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 20, "", Me)
        TM_ADI.Yukle2("ADI", TM_KAV1, TM_KOD, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)

        TM_KAV1.Yukle2("KAV1", TM_KAV2, TM_ADI, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV2.Yukle2("KAV2", TM_KAV3, TM_KAV1, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV3.Yukle2("KAV3", TM_KAV4, TM_KAV2, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV4.Yukle2("KAV4", TM_KAV5, TM_KAV3, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV5.Yukle2("KAV5", TM_KAV6, TM_KAV4, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV6.Yukle2("KAV6", TM_KAV7, TM_KAV5, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV7.Yukle2("KAV7", TM_KAV8, TM_KAV6, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV8.Yukle2("KAV8", TM_KAV9, TM_KAV7, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV9.Yukle2("KAV9", TM_KAV10, TM_KAV8, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV10.Yukle2("KAV10", TM_KAV11, TM_KAV9, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV11.Yukle2("KAV11", TM_KAV12, TM_KAV10, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV12.Yukle2("KAV12", TM_KAV13, TM_KAV11, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV13.Yukle2("KAV13", TM_KAV14, TM_KAV12, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV14.Yukle2("KAV14", TM_KAV15, TM_KAV13, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV15.Yukle2("KAV15", TM_KAV16, TM_KAV14, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV16.Yukle2("KAV16", TM_KAV17, TM_KAV15, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV17.Yukle2("KAV17", TM_KAV18, TM_KAV16, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV18.Yukle2("KAV18", TM_KAV19, TM_KAV17, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_KAV19.Yukle2("KAV19", TM_KAV20, TM_KAV18, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        ' TM_KAV20 names itself as its own successor, closing the chain at the last field just as
        ' TM_KOD closes it at the first.
        TM_KAV20.Yukle2("KAV20", TM_KAV20, TM_KAV19, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
    End Sub

    ''' <summary>
    ''' Each of F5, F6 and F7 overwrites TM_KOD's text with a generated code; the three checks are
    ''' independent, and any other key leaves the text unchanged.
    ''' </summary>
    Sub TM_KOD_xEYAZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TM_KOD.xEYAZ_KeyDown
        ' Runs MAX(a_id) on the prefixed table, passes the result to eyaz.NULN with 0 and "EB",
        ' and adds 1, so when the largest a_id is 41 the code becomes 42; the number comes from
        ' a_id, not from existing a_kod values.
        If e.KeyCode = Keys.F5 Then TM_KOD.Metin.Text = eyaz.NULN(eyaz.SQL_TABLO_2005(eyaz.B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & eyaz.KUL.tfrm & "stokkavala" & "", "T", False, False, False, False), 0, "EB") + 1
        ' Replaces the code with whatever eyaz.BARKOD_URET returns for "EAN13", without using the
        ' text already typed.
        If e.KeyCode = Keys.F6 Then TM_KOD.Metin.Text = eyaz.BARKOD_URET("EAN13")
        ' Unlike F6, passes the current text along with the prefixed table and its a_kod column to
        ' eyaz.Kod_URET_2005, so the result can depend on what was typed.
        If e.KeyCode = Keys.F7 Then TM_KOD.Metin.Text = eyaz.Kod_URET_2005(eyaz.B_SQL, TM_KOD.Metin.Text, eyaz.KUL.tfrm & "stokkavala", "a_kod")

    End Sub

    ''' <summary>
    ''' Lets Enter in the search box run the same search as the find button.
    ''' </summary>
    Private Sub Tm_Arama_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tm_Arama.xEYAZ_KeyDown
        ' In a single-line If every statement after Then, including the call after the colon, runs
        ' only on Enter; e.Handled = True stops the control from handling the key further, and the
        ' KeyEventArgs is passed on as the click's EventArgs.
        If e.KeyCode = Keys.Enter Then e.Handled = True : B_BUL_Click(sender, e)
    End Sub

End Class
