' Shows one stock item's card: its master fields, per-depot quantities, its movement history and a
' list of computed prices. BUL_ID loads everything for a stock id through three queries and binds
' the depot and movement results to XGrid1 and XGrid2. It ends by calling DOLDUR, which reads the
' stock code that BUL_ID has just written to LSKOD.Text, so DOLDUR must run after that label is
' filled. Closing the form only hides it, so the same instance, with its grid layouts and last
' loaded item, is reused. Button9 reloads the item using the id that BUL_ID stored in LSKOD.Tag.
Imports eyaz.eyazdll4

Public Class Stok_Info


    Private Sub Stok_Info_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close and hiding the form keeps this instance alive. Its grids keep the
        ' columns already built, and its labels keep the last loaded item until BUL_ID is called
        ' again.
        Me.Visible = False : e.Cancel = True
    End Sub

    Private Sub Stok_Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Fills the whole form for stock id ID. The id is placed into the SQL text directly as a
    ''' number. The master row comes first because the depot query filters on the a_id read from it,
    ''' and DOLDUR uses the a_kod shown from it.
    ''' </summary>
    Public Sub BUL_ID(ByVal ID As Long)
        Dim SQL As String : Dim TB As New DataTable : Dim TB2 As New DataTable : Dim TB3 As New DataTable

        ' Columns are added only while the grid has none. Because the form is hidden rather than
        ' disposed, later calls on the same instance skip this block and do not add duplicate
        ' columns. The field names passed here are the same as the aliases returned by the depot
        ' query below, so renaming either side breaks the pairing.
        If XGrid1.GridView1.Columns.Count <= 0 Then
            Dim FONT_A As New Font("Arial", 8, FontStyle.Bold)
            XGrid1.X_Kolon_Ekle("T", 0, "Depo Kodu", "Depo_Kodu", 50, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid1.X_Kolon_Ekle("T", 1, "Depo Adi", "Depo_Adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid1.X_Kolon_Ekle("T", 1, "Raf Yeri", "Raf_Yeri", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid1.X_Kolon_Ekle("T", 2, "Giren Miktar", "Giren_Miktar", 100, 20, "0", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid1.X_Kolon_Ekle("T", 3, "Çıkan Miktar", "Cikan_Miktar", 100, 20, "0", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid1.X_Kolon_Ekle("T", 4, "Kalan Miktar", "Kalan_Miktar", 100, 20, "0", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid1.X_Tasarim_Yukle()
        End If

        ' Field names here match the movement query's output, including the computed Giren and
        ' Cikan columns. a_cari_id is selected by that query but has no column.
        If XGrid2.GridView1.Columns.Count <= 0 Then
            Dim FONT_A As New Font("Arial", 8, FontStyle.Bold)
            XGrid2.X_Kolon_Ekle("T", 0, "G/C", "a_gc", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 2, "İşlem Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 3, "Stok Id", "a_stok_id", 60, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 4, "Cari Hesap", "cari_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 5, "Depo Adı", "depo_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 6, "Açıklama", "a_ack", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 7, "İşlem Miktarı", "a_mik", 100, 20, "0", "##,##0.##0", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 8, "Depo Id", "a_ambar_id", 100, 20, "0", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 9, "Tür Id", "a_tur", 100, 20, "0", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 10, "Giren Miktar", "Giren", 100, 20, "0", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Kolon_Ekle("T", 11, "Çıkan Miktar", "Cikan", 100, 20, "0", "##,##0.##0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONT_A)
            XGrid2.X_Tasarim_Yukle()
        End If

        ' The LEFT OUTER JOINs keep an item that has no publisher or author row; in that case the
        ' Yazar and Yayin values come back null. Tables are prefixed with KUL.tfrm, while the
        ' movement query further down also uses KUL.tper.
        SQL = "" : SQL = "SELECT S.a_id," & _
        " S.a_kod, S.a_barkod, S.a_adi, S.a_giren, S.a_cikan, S.a_kalan, S.a_grup1, S.a_grup2, S.a_grup3, S.a_grup4, S.a_grup5, S.a_grup6, YA.a_adi AS Yazar, YE.a_adi AS Yayin"
        SQL = SQL & ", S.a_afiyat, S.a_sfiyat, S.a_ofiyat1, S.a_ofiyat2, S.a_ofiyat3, S.a_ofiyat4, S.a_ofiyat5, S.a_ofiyat6"
        SQL = SQL & ", S.a_giren, S.a_cikan, S.a_kalan"
        SQL = SQL & " FROM " & KUL.tfrm & "stok AS S LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "yayinevi AS YE ON S.a_yayinevi = YE.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "yazar AS YA ON S.a_yazar = YA.a_id"
        SQL = SQL & " WHERE (S.a_id = " & ID & ")"
        TB = SQL_TABLO(SQL)

        LSKOD.Text = NULA(TB, 0, "a_kod")
        LSADI.Text = NULA(TB, 0, "a_adi")
        ' The row's id is kept in the Tag so Button9_Click can reload the same item later.
        LSKOD.Tag = NULN(TB, 0, "a_id")

        Label6.Text = NULA(TB, 0, "a_grup1")
        Label7.Text = NULA(TB, 0, "a_grup2")
        Label8.Text = NULA(TB, 0, "a_grup3")
        Label9.Text = NULA(TB, 0, "a_grup4")
        Label11.Text = NULA(TB, 0, "a_grup5")
        Label13.Text = NULA(TB, 0, "a_grup6")

        Label15.Text = NULA(TB, 0, "Yazar")
        Label17.Text = NULA(TB, 0, "Yayin")

        ' "##,###.##0" always prints three decimals but has no mandatory integer digit. For
        ' example, 1234.5 gives "1,234.500" and 0.5 gives ".500".
        L_TG.Text = Format(NULD(TB, 0, "a_giren"), "##,###.##0")
        L_TC.Text = Format(NULD(TB, 0, "a_cikan"), "##,###.##0")
        L_TS.Text = Format(NULD(TB, 0, "a_kalan"), "##,###.##0")

        ' Per-depot balances come from stokdeg. The INNER JOIN drops any stokdeg row whose a_ambid
        ' has no matching ambar row, and results are sorted by depot name. The filter uses the
        ' a_id from the master row rather than the ID parameter.
        SQL = ""
        SQL = SQL & " SELECT "
        SQL = SQL & " DEPO.a_kod AS Depo_Kodu, "
        SQL = SQL & " DEPO.a_adi AS Depo_Adi, "
        SQL = SQL & " STD.a_giren AS Giren_Miktar,  "
        SQL = SQL & " STD.a_cikan AS Cikan_Miktar, "
        SQL = SQL & " STD.a_kalan AS Kalan_Miktar,"
        SQL = SQL & " STD.a_raf AS Raf_Yeri"
        SQL = SQL & " FROM " & KUL.tfrm & "stokdeg AS STD"
        SQL = SQL & " INNER JOIN " & KUL.tfrm & "ambar AS DEPO ON STD.a_ambid = DEPO.a_id "
        SQL = SQL & " WHERE(STD.a_id = " & NULN(TB, 0, "a_id") & ") ORDER BY DEPO.a_adi"
        TB2 = SQL_TABLO(SQL)

        ' Rebinding replaces the rows while keeping the columns built above.
        XGrid1.DataSource = TB2

        ' The CASE expressions split a_mik by direction. With a_gc = 'G' and a_mik = 5 the row
        ' gets Giren 5 and Cikan 0; with 'C' it gets Giren 0 and Cikan 5. Any other a_gc yields
        ' null in both, since neither CASE has an ELSE. The LEFT JOINs keep movements that have no
        ' cari, depot or type match, and rows come newest first.
        SQL = "SELECT DET.a_gc, DET.a_tarih, MAXID.a_adi, DET.a_stok_id, CAR.a_adi AS cari_adi, DEP.a_adi AS depo_adi, DET.a_ack, DET.a_mik, DET.a_cari_id, DET.a_ambar_id, DET.a_tur, "
        SQL = SQL & " CASE DET.a_gc WHEN 'C' THEN 0 WHEN 'G' THEN DET.a_mik END AS Giren, "
        SQL = SQL & " CASE DET.a_gc WHEN 'C' THEN DET.a_mik WHEN 'G' THEN 0 END AS Cikan"
        SQL = SQL & " FROM         "
        SQL = SQL & " " & KUL.tper & "stkhdet AS DET LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "cari AS CAR ON DET.a_cari_id = CAR.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "ambar AS DEP ON DET.a_ambar_id = DEP.a_id LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tper & "maxid AS MAXID ON DET.a_tur = MAXID.a_id"
        SQL = SQL & " WHERE(DET.a_stok_id = " & ID & ")"
        SQL = SQL & " ORDER BY DET.a_tarih DESC"
        TB3 = SQL_TABLO(SQL)

        XGrid2.DataSource = TB3

        ' DOLDUR reads LSKOD.Text, so it has to come after the label was set from the master row.
        DOLDUR()

    End Sub

    ''' <summary>
    ''' Rebuilds the price list for the item whose code is in LSKOD.Text, with one line for each
    ''' price type from 0 to 25. Each line joins a caption laid out by Yasla at width 30 and a value
    ''' laid out at width 15, with a single space between them. The value comes from FIYAT_BUL_X
    ''' with the type code, today's date from TTAR.TARIH() and "TL".
    ''' </summary>
    Public Sub DOLDUR()
        Dim KDVO As Double = 0, KDVS As Double = 0
        ' The list is cleared first so that repeated loads replace the lines instead of appending
        ' to them.
        ListBox1.Items.Clear()
        With ListBox1.Items
            ' The first argument to FIYAT_BUL_X is the same number that starts the caption, so a
            ' caption and its code must be changed together. "###,###.0000" always shows four
            ' decimals: 1234.5 gives "1,234.5000" and 0.5 gives ".5000".
            .Add(Yasla("0 Kart Satış fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("0", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("1 Kart Alış fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("1", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("2 Son Satış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("2", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("3 Son Alış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("3", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("4 Bu cariye Son Satış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("4", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("5 Bu Cariden Son Alış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("5", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("6 Ortalama Satış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("6", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("7 Ortalama Alış Fiyatı", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("7", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("8 Krt.Sat.Fiy  + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("8", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("9 Krt.Al.Fiy   + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("9", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))

            ' Types 10 to 15 follow the same pattern as the lines above; only the code and caption
            ' change.
            .Add(Yasla("10 Son.Sat.Fiy + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("10", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("11 Son.Al.Fiy  + %FÇ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("11", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("12 Son Satış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("12", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("13 Son Alış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("13", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("14 Bu cariye Son Satış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("14", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("15 Bu Cariden Son Alış Net Fiyat", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("15", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("16 Özel Fiyat 1", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("16", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("17 Özel Fiyat 2", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("17", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))

            .Add(Yasla("18 Özel Fiyat 3", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("18", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("19 Özel Fiyat 4", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("19", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("20 Özel Fiyat 5", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("20", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("21 Özel Fiyat 6", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("21", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))

            ' Types 22 to 25 are the last entries. Adding a type means adding a line here with the
            ' next code.
            .Add(Yasla("22 Ortalama Alış Birim Fiyat Kdvsiz ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("22", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("23 Ortalama Satış Birim Fiyat Kdvsiz", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("23", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("24 Ortalama Alış Birim Fiyat Kdvli  ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("24", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
            .Add(Yasla("25 Ortalama Satış Birim Fiyat Kdvli ", 30, "SOL") & " " & Yasla(Format(FIYAT_BUL_X("25", LSKOD.Text, "", TTAR.TARIH(), -1, 0, "TL", 0), "###,###.0000"), 15, "SAG"))
        End With
    End Sub

    ''' <summary>
    ''' Reloads the current item from the database using the id that BUL_ID stored in LSKOD.Tag.
    ''' This refreshes the labels, both grids and the price list together.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        BUL_ID(Val(LSKOD.Tag))
    End Sub
End Class
