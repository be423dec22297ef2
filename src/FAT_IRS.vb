' Lets the user attach stock document lines to the document identified by FTUR.Tag and K_ID.Text,
' and detach them again, by rewriting the a_fattur and a_fatid pair on matching rows of stkcdet,
' stkgdet and stkhdet. A line counts as unattached while that pair equals its own a_tur and a_id,
' and as attached once the pair equals the current document; the header grids DGV1 and DGV2 and
' the line grids DGV1_D and DGV2_D are each built from one of these two states. Focus changes in
' either header grid reload both line grids, and each move button rewrites rows and then reruns
' the queries so the grids show the new state. Any move sets SiraGuncelle, and closing the form
' then renumbers a_sirano over the attached lines. FTUR.Tag, K_ID.Text, TextBox19.Tag and
' ONAY.Text are read from the Load handler onward but never written in this class.
Imports eyaz.eyazdll4
Public Class FAT_IRS
    ''' <summary>
    ''' Set to 1 by each of the four move handlers as soon as a selected row is found;
    ''' FAT_IRS_FormClosing runs SiraDuzelt only when it is 1, so a form opened and closed without
    ''' any move leaves a_sirano untouched.
    ''' </summary>
    Dim SiraGuncelle As Integer = 0
    ''' <summary>
    ''' Row positions of DGV1, DGV2, DGV1_D and DGV2_D, written by IndexleriKaydet and read by
    ''' IndexleriYukle so a single-line move can put focus back after the grids are requeried.
    ''' </summary>
    Dim DGV1index As Integer = 0
    Dim DGV2index As Integer = 0
    Dim DGV1Dindex As Integer = 0
    Dim DGV2Dindex As Integer = 0

    ''' <summary>
    ''' Fills DGV1 with headers of the mapped type that still own at least one line pointing at
    ''' itself, limited to the a_cari_id held in TextBox19.Tag and to the dates in TextBox1 and
    ''' TextBox2.
    ''' </summary>
    Public Sub IRSALIYE_BUL_Faturasiz()
        Dim SQL As String
        Dim Data_I As New DataSet
        Dim Tur As Long = 0
        Dim table2 As New DataTable

        ' Maps the current document tag to the header a_tur searched; for example a tag of 10
        ' searches a_tur 40 and a tag of 54 searches 98. A tag not in this list leaves Tur at 0,
        ' and the query then filters on a_tur = 0.
        If Val(FTUR.Tag) = 54 Then Tur = 98
        If Val(FTUR.Tag) = 20 Then Tur = 69
        If Val(FTUR.Tag) = 17 Then Tur = 43
        If Val(FTUR.Tag) = 10 Then Tur = 40
        If Val(FTUR.Tag) = 11 Then Tur = 41
        If Val(FTUR.Tag) = 75 Then Tur = 96
        If Val(FTUR.Tag) = 12 Then Tur = 94
        If Val(FTUR.Tag) = 13 Then Tur = 95


        SQL = "SELECT stkhmas.a_tur, stkhmas.a_id, stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih, maxid.a_adi, stkhmas.a_ack, stkhmas.a_kdvtevora, stkhmas.a_cari_id "
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tper & "maxid AS maxid INNER JOIN"
        SQL = SQL & " " & KUL.tper & "stkhmas AS stkhmas ON maxid.a_id = stkhmas.a_tur INNER JOIN"
        ' Joining lines on a_fattur/a_fatid = header a_tur/a_id keeps only headers owning a line
        ' that still points at itself, the unattached state that Button4 and SimpleButton4
        ' restore; the join yields one row per such line, hence the GROUP BY below.
        SQL = SQL & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_fattur AND stkhmas.a_id = stkhdet.a_fatid"
        SQL = SQL & " WHERE "
        SQL = SQL & " (stkhmas.a_tur = " & Tur & ") "
        SQL = SQL & " AND (stkhmas.a_cari_id = " & Val(TextBox19.Tag) & ") "
        ' Both bounds go through TTAR.TR2UK and BETWEEN includes both ends of the range.
        SQL = SQL & " AND (stkhmas.a_tarih Between " & " N'" & TTAR.TR2UK(TextBox1.Text) & "' " & " And " & " N'" & TTAR.TR2UK(TextBox2.Text) & "'" & ")"
        ' The first D_Combo entry, added by depo_doldur, means no a_ambar_id filter; any other
        ' entry carries its id after the padded name.
        If D_Combo.Text <> Sozlukde_Bul("Tüm Depolarda", L_LISAN) Then
            ' The id is read from character 200 onward, the width given to Yasla in depo_doldur,
            ' and Trim drops padding before Val, so an entry whose tail trims to 7 filters on
            ' a_ambar_id = 7; changing either width alone breaks this filter.
            SQL = SQL & " AND (stkhmas.a_ambar_id = " & Val(Trim(Mid(D_Combo.Text, 200, 10))) & ")"
        End If
        ' Grouping on every selected column collapses the one-row-per-line join back to one row
        ' per header.
        SQL = SQL & " GROUP BY stkhmas.a_tur, stkhmas.a_id, stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih, maxid.a_adi, stkhmas.a_ack, stkhmas.a_kdvtevora, stkhmas.a_cari_id"

        FARE(Me, 1)
        table2 = SQL_TABLO(SQL, KUL.tper & "stkhmas", False, False, False)
        DGV1.DataSource = table2
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Fills DGV2 with the headers that own lines attached to the current document, that is lines
    ''' whose a_fattur/a_fatid equal FTUR.Tag and K_ID.Text.
    ''' </summary>
    Public Sub IRSALIYE_BUL_Faturali()
        Dim SQL As String
        Dim Data_I As New DataSet
        Dim table2 As New DataTable

        SQL = ""

        SQL = "SELECT "
        SQL = SQL & " stkhmas.a_tur, "
        SQL = SQL & " stkhmas.a_id, "
        SQL = SQL & " stkhmas.a_kod, "
        SQL = SQL & " stkhmas.a_bno, "
        SQL = SQL & " stkhmas.a_tarih, "
        SQL = SQL & " maxid.a_adi, "
        SQL = SQL & " stkhmas.a_ack, "
        SQL = SQL & " stkhmas.a_kdvtevora "
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        SQL = SQL & " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id INNER JOIN"
        ' Here the join is on the line's own a_tur/a_id, so the header found is the one that owns
        ' the line, not the document the line points to.
        SQL = SQL & " " & KUL.tper & "stkhdet AS stkhdet ON stkhmas.a_tur = stkhdet.a_tur AND stkhmas.a_id = stkhdet.a_id"
        ' Only lines with a null a_refsira are tested; rows that name another line in a_refsira
        ' are rewritten together with that line by the move handlers.
        SQL = SQL & " WHERE (stkhdet.a_fattur = " & Val(FTUR.Tag) & ") AND (stkhdet.a_fatid = " & Val(K_ID.Text) & ") and (stkhdet.a_refsira is null) "
        SQL = SQL & " GROUP BY stkhmas.a_tur, stkhmas.a_id, stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih, maxid.a_adi, stkhmas.a_ack, stkhmas.a_kdvtevora"
        ' Headers whose own type equals the current tag are excluded, so none of the current
        ' document's own type are listed, the current document included.
        SQL = SQL & " HAVING(stkhmas.a_tur <> " & Val(FTUR.Tag) & ")"

        FARE(Me, 1)
        table2 = SQL_TABLO(SQL, KUL.tper & "stkhmas", False, True, False)
        DGV2.DataSource = table2
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Rebuilds D_Combo with a leading all-entries item followed by one item per ambar row sorted
    ''' by a_adi, each being the name padded by Yasla to width 200 with the id appended;
    ''' IRSALIYE_BUL_Faturasiz parses the id back out of that fixed position.
    ''' </summary>
    Public Sub depo_doldur()

        Dim SQL As String
        Dim table As New DataTable
        Dim i As Long

        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL = SQL & " FROM " & KUL.tfrm & "ambar"
        SQL = SQL & " ORDER BY a_adi"

        table = SQL_TABLO(SQL, "T", False, False, False)

        D_Combo.Items.Clear()
        D_Combo.Items.Add(Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        For i = 0 To table.Rows.Count - 1
            D_Combo.Items.Add((Yasla(NULA(table, i, "a_adi"), 200, "SOL")) & NULN(table, i, "a_id"))
        Next
        ' Selecting the first item makes the next IRSALIYE_BUL_Faturasiz call run without an
        ' a_ambar_id filter.
        D_Combo.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Renumbering runs once, at close, and only if a move happened; SiraDuzelt then covers every
    ''' line attached to the document, not only the moved ones.
    ''' </summary>
    Private Sub FAT_IRS_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If SiraGuncelle = 1 Then SiraDuzelt()
    End Sub

    ''' <summary>
    ''' Builds the four grids' columns, fills D_Combo and runs both header queries; depo_doldur has
    ''' to run before IRSALIYE_BUL_Faturasiz because that query reads D_Combo.Text.
    ''' </summary>
    Private Sub FAT_IRS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Default range ends today and starts 15 days earlier: TextBox2 copies today's date first,
        ' then TextBox1 is moved back by DateAdd, so a day D gives the range D-15 to D.
        TextBox1.Text = TTAR.TARIH()
        TextBox2.Text = TextBox1.Text
        TextBox1.Text = DateAdd("d", -15, TextBox1.Text)

        Dim font2 As New Font("Arial", 8, FontStyle.Bold)
        ' Field names here must match the columns Faturasiz_Detay selects, since SimpleButton1
        ' reads a_tur, a_id and a_sira from DGV1_D by name.
        DGV1_D.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 2, "Satir Sira", "a_sira", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 3, "Stok Id", "a_stok_id", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 4, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 5, "Stok Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 5, "Miktarı", "a_mik", 100, 20, "0", "", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 6, "Birim Fiyat", "a_brmfiy", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 7, "Kdv %", "a_kdv", 100, 20, "0", "", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 8, "Kdv Tutarı", "a_kdvtut", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 9, "İskonto Tutarı", "a_isktut", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 10, "Tutar", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 11, "Fat.Tur", "a_fattur", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Kolon_Ekle("T", 12, "Fat.Id", "a_fatid", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font2)
        DGV1_D.X_Tasarim_Yukle()
        DGV1_D.GridView1.GroupPanelText = Sozlukde_Bul("Bu Faturaya Bağlı Olmayan İrsaliye Satırları", L_LISAN)

        Dim font3 As New Font("Arial", 8, FontStyle.Bold)
        ' DGV2_D uses the same field list because Faturali_Detay returns the same columns, and
        ' SimpleButton4 reads a_tur, a_id and a_sira from it by name.
        DGV2_D.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 2, "Satir Sira", "a_sira", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 3, "Stok Id", "a_stok_id", 0, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 4, "Stok Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 5, "Stok Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 5, "Miktarı", "a_mik", 100, 20, "0", "", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 6, "Birim Fiyat", "a_brmfiy", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 7, "Kdv %", "a_kdv", 100, 20, "0", "", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 8, "Kdv Tutarı", "a_kdvtut", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 9, "İskonto Tutarı", "a_isktut", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 10, "Tutar", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 11, "Fat.Tur", "a_fattur", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Kolon_Ekle("T", 12, "Fat.Id", "a_fatid", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font3)
        DGV2_D.X_Tasarim_Yukle()
        DGV2_D.GridView1.GroupPanelText = Sozlukde_Bul("Bu Faturaya Bağlı Olan İrsaliye Satırları", L_LISAN)

        Dim font As New Font("Arial", 8, FontStyle.Bold)
        ' Header fields match IRSALIYE_BUL_Faturasiz; a_cari_id is bound only in this grid because
        ' IRSALIYE_BUL_Faturali does not select it.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 5, "Evrak Türü", "a_adi", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 6, "Evrak Açıklaması", "a_ack", 150, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 7, "Kdv Tev.Oran", "a_kdvtevora", 50, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Kolon_Ekle("T", 8, "Cari Id", "a_cari_id", 50, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font)
        DGV1.X_Tasarim_Yukle()
        DGV1.GridView1.GroupPanelText = Sozlukde_Bul("Bağlı Olmayan İrsaliyeler", L_LISAN)

        Dim font4 As New Font("Arial", 8, FontStyle.Bold)
        ' DGV2 binds IRSALIYE_BUL_Faturali's columns; Button4 reads a_tur and a_id from it as the
        ' values to restore into each detached line.
        DGV2.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 5, "Evrak Türü", "a_adi", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 6, "Evrak Açıklaması", "a_ack", 150, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Kolon_Ekle("T", 7, "Kdv Tev.Oran", "a_kdvtevora", 50, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, font4)
        DGV2.X_Tasarim_Yukle()
        DGV2.GridView1.GroupPanelText = Sozlukde_Bul("Bu Faturaya Bağlı Olan İrsaliyeler", L_LISAN)
        ' Several notes and lines are selected for the move buttons, which work on the selected rows (+ selects them all).
        For Each G In {DGV1, DGV2, DGV1_D, DGV2_D} : G.GridView1.OptionsSelection.MultiSelect = True : Next

        ' Fills D_Combo, which the Faturasiz query reads, before either header grid is loaded.
        depo_doldur()

        IRSALIYE_BUL_Faturali()
        IRSALIYE_BUL_Faturasiz()

        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter advances focus to TextBox2; KeyPress_DATE still runs afterwards, with e.Handled
        ' already True.
        If e.KeyChar = ChrW(13) Then
            TextBox2.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        ' Replaces the typed text with what tarih_mi returns for the box each time it loses focus,
        ' so the query reads that result rather than the raw input.
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter on the end date moves focus to Button3, so one more Enter can run the header
        ' queries.
        If e.KeyChar = ChrW(13) Then
            Button3.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub

    ''' <summary>
    ''' Has to be called before the grids are requeried, since X_Secili_Satir reads the position
    ''' shown at that moment.
    ''' </summary>
    Private Sub IndexleriKaydet()
        DGV1index = DGV1.X_Secili_Satir
        DGV2index = DGV2.X_Secili_Satir
        DGV1Dindex = DGV1_D.X_Secili_Satir
        DGV2Dindex = DGV2_D.X_Secili_Satir
    End Sub

    ''' <summary>
    ''' Header grids get their saved rows back while line grids shift by one: after attaching
    ''' (eklendi True) DGV1_D moves up one and DGV2_D down one, after detaching the opposite. For
    ''' example with DGV1_D saved at 4 and DGV2_D at 2, attaching restores 3 and 3.
    ''' </summary>
    Private Sub IndexleriYukle(eklendi As Boolean)
        ' Header grids are set first, so any line-grid reload their focus change triggers happens
        ' before the line positions are set below.
        DGV1.GridView1.FocusedRowHandle = DGV1index
        DGV2.GridView1.FocusedRowHandle = DGV2index
        DGV1_D.GridView1.FocusedRowHandle = DGV1Dindex + IIf(eklendi, -1, 1)
        DGV2_D.GridView1.FocusedRowHandle = DGV2Dindex + IIf(eklendi, 1, -1)
    End Sub

    ''' <summary>
    ''' Reruns both header queries with the current dates and D_Combo choice; this handler does not
    ''' itself call the line-loading methods.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        IRSALIYE_BUL_Faturasiz()
        IRSALIYE_BUL_Faturali()
    End Sub

    ''' <summary>
    ''' Attaches every line of each selected DGV1 header to the current document. Faturasiz_Detay
    ''' supplies the header's unattached base lines, and each one is rewritten in stkcdet, stkgdet
    ''' and stkhdet so all three tables carry the same a_fattur/a_fatid.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim Data As String = ""
        Dim i, t As Integer

        i = 0
        t = 0
        Dim SQL2 As String = ""
        Dim table As New DataTable
        Dim KdvSifirFirmaSayisi As Long = 0
        Dim table2 As New DataTable
        ' An exception leaves the loop and its message is shown. Updates already run stay in place, and the
        ' lists below are still refreshed.
        Try
            ' Rows are visited by index and tested for selection, so with nothing selected no
            ' update runs and SiraGuncelle keeps its value.
            For i = 0 To DGV1.RowCount - 1
                If DGV1.Rows(i).Selected Then
                    SiraGuncelle = 1
                    ' Counts selected headers with a nonzero a_kdvtevora for the warning shown
                    ' after the refresh; the count is per header, not per line.
                    If NULD(DGV1, i, "a_kdvtevora") <> 0 Then KdvSifirFirmaSayisi = KdvSifirFirmaSayisi + 1
                    table2 = Faturasiz_Detay(NULN(DGV1, i, "a_tur"), NULN(DGV1, i, "a_id"))
                    For t = 0 To table2.Rows.Count - 1
                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkcdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & Val(FTUR.Tag) & ", "
                        SQL2 = SQL2 & " a_fatid  = " & Val(K_ID.Text) & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(table2, t, "a_tur") & ") AND (a_id =" & NULN(table2, t, "a_id") & ")" & " AND (a_sira = " & NULN(table2, t, "a_sira") & " or a_refsira =" & NULN(table2, t, "a_sira") & ")"
                        ' The loop carries on to the next statement whatever SQL_KOS returns; only
                        ' an exception leaves it.
                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkgdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & Val(FTUR.Tag) & ", "
                        SQL2 = SQL2 & " a_fatid  = " & Val(K_ID.Text) & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(table2, t, "a_tur") & ") AND (a_id =" & NULN(table2, t, "a_id") & ")" & " AND (a_sira = " & NULN(table2, t, "a_sira") & " or a_refsira =" & NULN(table2, t, "a_sira") & ")"
                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkhdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & Val(FTUR.Tag) & ", "
                        SQL2 = SQL2 & " a_fatid  = " & Val(K_ID.Text) & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(table2, t, "a_tur") & ") AND (a_id =" & NULN(table2, t, "a_id") & ")" & " AND (a_sira = " & NULN(table2, t, "a_sira") & " or a_refsira =" & NULN(table2, t, "a_sira") & ")"
                        If SQL_KOS(SQL2, False) Then
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Both header grids are requeried even after an error, so they show what the database
        ' holds at that point.
        IRSALIYE_BUL_Faturali()
        IRSALIYE_BUL_Faturasiz()

        ' Reports the count from the loop; for example two headers with nonzero a_kdvtevora among
        ' five selected give 2.
        If KdvSifirFirmaSayisi <> 0 Then SORU("Uyarı", Sozlukde_Bul("Dikkat bağlanılan irsaliyelerden ", L_LISAN) & KdvSifirFirmaSayisi & Sozlukde_Bul(" adedinde Kdv Tevkifatı uygulanmıştır.", L_LISAN), "T")
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Detaches every line of each selected DGV2 header by setting a_fattur/a_fatid back to that
    ''' header's own a_tur/a_id, the state IRSALIYE_BUL_Faturasiz and Faturasiz_Detay list as
    ''' unattached.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim SQL As String = ""
        Dim Data As String = ""
        Dim i, t As Integer
        Dim SQL2 As String
        i = 0
        t = 0

        Dim KdvSifirFirmaSayisi As Long = 0
        Dim table2 As New DataTable

        ' An ONAY text of exactly "1" blocks detaching before any row is examined.
        If ONAY.Text = "1" Then
            SORU("Uyarı", "Onaylanmış fatura değiştirilemez. ", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        Try
            For i = 0 To DGV2.RowCount - 1
                If DGV2.Rows(i).Selected Then
                    SiraGuncelle = 1
                    If NULD(DGV2, i, "a_kdvtevora") <> 0 Then KdvSifirFirmaSayisi = KdvSifirFirmaSayisi + 1
                    ' Faturali_Detay returns only that header's base lines that currently point at
                    ' this document, so its lines pointing elsewhere are left as they are.
                    table2 = Faturali_Detay(NULN(DGV2, i, "a_tur"), NULN(DGV2, i, "a_id"))
                    For t = 0 To table2.Rows.Count - 1

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkcdet"
                        SQL2 = SQL2 & " SET "

                        ' The restored pair comes from the DGV2 header row, which equals the
                        ' line's own a_tur/a_id because Faturali_Detay filters lines on that same
                        ' pair.
                        SQL2 = SQL2 & " a_fattur = " & NULN(DGV2, i, "a_tur") & ", "
                        SQL2 = SQL2 & " a_fatid  = " & NULN(DGV2, i, "a_id") & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(table2, t, "a_tur") & ") AND (a_id =" & NULN(table2, t, "a_id") & ")" & " AND (a_sira =" & NULN(table2, t, "a_sira") & " or a_refsira =" & NULN(table2, t, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkgdet"
                        SQL2 = SQL2 & " SET "

                        SQL2 = SQL2 & " a_fattur = " & NULN(DGV2, i, "a_tur") & ", "
                        SQL2 = SQL2 & " a_fatid  = " & NULN(DGV2, i, "a_id") & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(table2, t, "a_tur") & ") AND (a_id =" & NULN(table2, t, "a_id") & ")" & " AND (a_sira =" & NULN(table2, t, "a_sira") & " or a_refsira =" & NULN(table2, t, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkhdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & NULN(DGV2, i, "a_tur") & ", "
                        SQL2 = SQL2 & " a_fatid  = " & NULN(DGV2, i, "a_id") & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(table2, t, "a_tur") & ") AND (a_id =" & NULN(table2, t, "a_id") & ")" & " AND (a_sira =" & NULN(table2, t, "a_sira") & " or a_refsira =" & NULN(table2, t, "a_sira") & ")"


                        If SQL_KOS(SQL2, False) Then
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            ' A failure here is shown. Updates run before the failure remain.
            MsgBox(ex.Message)
        End Try
        IRSALIYE_BUL_Faturali()
        IRSALIYE_BUL_Faturasiz()

        ' Same per-header count as in Button2, reported for the headers being detached.
        If KdvSifirFirmaSayisi <> 0 Then SORU("Uyarı", Sozlukde_Bul("Dikkat faturadan çıkarılan irsaliyelerden ", L_LISAN) & KdvSifirFirmaSayisi & Sozlukde_Bul(" adedinde Kdv Tevkifatı uygulanmıştır.", L_LISAN), "T")
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Select-all and clear for DGV1 set the row selection that Button2 walks through.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DGV1.GridView1.SelectAll()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        DGV1.GridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Select-all for DGV2 sets the row selection that Button4 walks through.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DGV2.GridView1.SelectAll()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        DGV2.GridView1.ClearSelection()
    End Sub

    Private Sub DGV2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Select-all for DGV1_D sets the line selection that SimpleButton1 walks through.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        DGV1_D.GridView1.SelectAll()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        DGV1_D.GridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Select-all for DGV2_D sets the line selection that SimpleButton4 walks through.
    ''' </summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        DGV2_D.GridView1.SelectAll()
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        DGV2_D.GridView1.ClearSelection()
    End Sub

    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load

    End Sub

    ''' <summary>
    ''' Returns the base lines of header (Tur, Id) that still point at their own header, ordered by
    ''' a_sira, with a_kod and a_adi taken from stok; rows carrying an a_refsira are left out
    ''' because the update statements move them with their base line. The -1 keys
    ''' FaturasizEvrakSatirlari may pass go into the query unchanged.
    ''' </summary>
    Public Function Faturasiz_Detay(Tur As Long, Id As Long) As DataTable
        Dim SQL As String = ""
        Dim table As New DataTable

        SQL = ""
        SQL = "SELECT "
        SQL = SQL & " stkhdet.a_tur, "
        SQL = SQL & " stkhdet.a_id, "
        SQL = SQL & " stkhdet.a_sira, "
        SQL = SQL & " stkhdet.a_stok_id, "
        SQL = SQL & " STOK.a_kod, "
        SQL = SQL & " STOK.a_adi, "
        SQL = SQL & " stkhdet.a_mik, "
        SQL = SQL & " stkhdet.a_brmfiy, "
        SQL = SQL & " stkhdet.a_kdv, "
        SQL = SQL & " stkhdet.a_kdvtut, "
        SQL = SQL & " stkhdet.a_isktut, "
        SQL = SQL & " stkhdet.a_tutar, "
        SQL = SQL & " stkhdet.a_fattur, "
        SQL = SQL & " stkhdet.a_fatid "
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        ' The inner join drops any line whose a_stok_id has no stok row, so such a line is neither
        ' shown nor picked up by Button2.
        SQL = SQL & " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id"
        SQL = SQL & " WHERE "
        SQL = SQL & " (stkhdet.a_tur = " & Tur & ") AND (stkhdet.a_refsira is null) "
        SQL = SQL & " AND (stkhdet.a_id = " & Id & ")"
        ' Comparing a_fattur/a_fatid with the same Tur and Id is the test that defines an
        ' unattached line.
        SQL = SQL & " AND (stkhdet.a_fattur = " & Tur & ") "
        SQL = SQL & " AND (stkhdet.a_fatid = " & Id & ")"
        SQL = SQL & " ORDER BY stkhdet.a_sira"

        table = SQL_TABLO(SQL, "T", False, False, False)

        Return table
    End Function

    ''' <summary>
    ''' Same columns as Faturasiz_Detay, but keeps the lines of header (Tur, Id) that point at the
    ''' current document given by FTUR.Tag and K_ID.Text; Button4 and the DGV2_D reload depend on
    ''' this filter.
    ''' </summary>
    Public Function Faturali_Detay(Tur As Long, Id As Long) As DataTable
        Dim SQL As String = ""
        Dim table As New DataTable
        SQL = ""
        SQL = "SELECT "
        SQL = SQL & " stkhdet.a_tur, "
        SQL = SQL & " stkhdet.a_id, "
        SQL = SQL & " stkhdet.a_sira, "
        SQL = SQL & " stkhdet.a_stok_id, "
        SQL = SQL & " STOK.a_kod, "
        SQL = SQL & " STOK.a_adi, "
        SQL = SQL & " stkhdet.a_mik, "
        SQL = SQL & " stkhdet.a_brmfiy, "
        SQL = SQL & " stkhdet.a_kdv, "
        SQL = SQL & " stkhdet.a_kdvtut, "
        SQL = SQL & " stkhdet.a_isktut, "
        SQL = SQL & " stkhdet.a_tutar, "
        SQL = SQL & " stkhdet.a_fattur, "
        SQL = SQL & " stkhdet.a_fatid "
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id"
        SQL = SQL & " WHERE "
        SQL = SQL & " (stkhdet.a_tur = " & Tur & ") and (stkhdet.a_refsira is null) "
        SQL = SQL & " AND (stkhdet.a_id = " & Id & ") "
        SQL = SQL & " AND (stkhdet.a_fattur = " & Val(FTUR.Tag) & ") "
        SQL = SQL & " AND (stkhdet.a_fatid = " & Val(K_ID.Text) & ")"
        SQL = SQL & " ORDER BY stkhdet.a_sira"
        table = SQL_TABLO(SQL, "T", False, False, False)

        Return table
    End Function

    ''' <summary>
    ''' Any focus change in DGV1, row or column, reloads both line grids, so DGV2_D is requeried too
    ''' even though DGV2 did not change.
    ''' </summary>
    Private Sub DGV1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles DGV1.XGrid_FocusedColumnChanged
        FaturasizEvrakSatirlari()
        FaturaliEvrakSatirlari()
    End Sub

    Private Sub DGV1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV1.XGrid_FocusedRowChanged
        FaturasizEvrakSatirlari()
        FaturaliEvrakSatirlari()
    End Sub

    ''' <summary>
    ''' Loads DGV1_D with the unattached lines of DGV1's focused header; if reading the focused row
    ''' throws, both keys fall back to -1 and those values reach Faturasiz_Detay.
    ''' </summary>
    Private Sub FaturasizEvrakSatirlari()
        Dim FrmKod, FrmID As Long
        FrmKod = 0
        FrmID = 0
        Try
            FrmKod = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_tur")
            FrmID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            FrmKod = -1
            FrmID = -1
        End Try

        DGV1_D.DataSource = Faturasiz_Detay(FrmKod, FrmID)
    End Sub
    ''' <summary>
    ''' Loads DGV2_D with the attached lines of DGV2's focused header, using the same -1 fallback
    ''' when the focused row cannot be read.
    ''' </summary>
    Private Sub FaturaliEvrakSatirlari()
        Dim FrmKod, FrmID As Long
        FrmKod = 0
        FrmID = 0

        Try
            FrmKod = DGV2.X_NULN(DGV2.X_Secili_Satir, "a_tur")
            FrmID = DGV2.X_NULN(DGV2.X_Secili_Satir, "a_id")
        Catch ex As Exception
            FrmKod = -1
            FrmID = -1
        End Try

        DGV2_D.DataSource = Faturali_Detay(FrmKod, FrmID)
    End Sub

    Private Sub DGV2_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles DGV2.XGrid_FocusedColumnChanged
        FaturasizEvrakSatirlari()
        FaturaliEvrakSatirlari()
    End Sub

    Private Sub DGV2_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV2.XGrid_FocusedRowChanged
        FaturasizEvrakSatirlari()
        FaturaliEvrakSatirlari()
    End Sub

    ''' <summary>
    ''' Attaches single lines chosen in DGV1_D rather than whole headers. Each selected line is
    ''' first re-read from stkhdet and rewritten only if it, or a row referencing it, still points
    ''' at its own header, so a line already attached since the grid loaded is skipped.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim SQL As String = ""
        Dim Data As String = ""
        Dim i As Integer

        i = 0
        Dim SQL2 As String = ""
        Dim KdvSifirFirmaSayisi As Long = 0
        Dim table2 As New DataTable

        Try
            For i = 0 To DGV1_D.RowCount - 1
                If DGV1_D.Rows(i).Selected Then
                    SiraGuncelle = 1
                    SQL2 = ""
                    SQL2 = "Select a_tur, a_id, a_sira, a_fattur, a_fatid"
                    SQL2 = SQL2 & " From " & KUL.tper & "stkhdet"
                    SQL2 = SQL2 & " WHERE (a_tur = " & NULN(DGV1_D, i, "a_tur") & ") AND (a_id = " & NULN(DGV1_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV1_D, i, "a_sira") & " or a_refsira =" & NULN(DGV1_D, i, "a_sira") & ")"
                    ' Comparing a_fattur/a_fatid with the line's own a_tur/a_id is the unattached
                    ' test, as in Faturasiz_Detay.
                    SQL2 = SQL2 & " AND (a_fattur = " & NULN(DGV1_D, i, "a_tur") & ") AND (a_fatid = " & NULN(DGV1_D, i, "a_id") & ")"
                    table2 = SQL_TABLO(SQL2, "T", False, False, False)
                    ' With no match nothing is updated for this line, though SiraGuncelle has
                    ' already been set.
                    If table2.Rows.Count > 0 Then
                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkcdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & Val(FTUR.Tag) & ", "
                        SQL2 = SQL2 & " a_fatid  = " & Val(K_ID.Text) & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(DGV1_D, i, "a_tur") & ") AND (a_id =" & NULN(DGV1_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV1_D, i, "a_sira") & " or a_refsira =" & NULN(DGV1_D, i, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkgdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & Val(FTUR.Tag) & ", "
                        SQL2 = SQL2 & " a_fatid  = " & Val(K_ID.Text) & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(DGV1_D, i, "a_tur") & ") AND (a_id =" & NULN(DGV1_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV1_D, i, "a_sira") & " or a_refsira =" & NULN(DGV1_D, i, "a_sira") & " )"

                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkhdet"
                        SQL2 = SQL2 & " SET "

                        SQL2 = SQL2 & " a_fattur = " & Val(FTUR.Tag) & ", "
                        SQL2 = SQL2 & " a_fatid  = " & Val(K_ID.Text) & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(DGV1_D, i, "a_tur") & ") AND (a_id =" & NULN(DGV1_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV1_D, i, "a_sira") & " or a_refsira =" & NULN(DGV1_D, i, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Positions are saved after the updates and before the requery, then restored with eklendi
        ' True so the line grids shift by one.
        IndexleriKaydet()
        IRSALIYE_BUL_Faturali()
        IRSALIYE_BUL_Faturasiz()
        ' Line grids are reloaded explicitly here, because the header queries themselves do not
        ' call FaturaliEvrakSatirlari or FaturasizEvrakSatirlari.
        FaturaliEvrakSatirlari()
        FaturasizEvrakSatirlari()
        IndexleriYukle(True)
    End Sub

    ''' <summary>
    ''' Detaches single lines chosen in DGV2_D, blocked like Button4 when ONAY is "1". A line is
    ''' rewritten only if stkhdet still shows it, or a row referencing it, attached to this
    ''' document; its a_fattur/a_fatid are then set to its own a_tur/a_id.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim SQL As String = ""
        Dim Data As String = ""
        Dim i As Integer
        Dim SQL2 As String = ""

        i = 0
        Dim KdvSifirFirmaSayisi As Long = 0
        Dim table2 As New DataTable

        If ONAY.Text = "1" Then
            SORU("Uyarı", "Onaylanmış fatura değiştirilemez. ", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        Try
            For i = 0 To DGV2_D.RowCount - 1
                If DGV2_D.Rows(i).Selected Then
                    SiraGuncelle = 1
                    SQL2 = ""
                    SQL2 = "Select a_tur, a_id, a_sira, a_fattur, a_fatid"
                    SQL2 = SQL2 & " From " & KUL.tper & "stkhdet"
                    SQL2 = SQL2 & " WHERE (a_tur = " & NULN(DGV2_D, i, "a_tur") & ") AND (a_id = " & NULN(DGV2_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV2_D, i, "a_sira") & " or a_refsira =" & NULN(DGV2_D, i, "a_sira") & ")"
                    ' Unlike SimpleButton1, the check is against the current document, since a
                    ' line has to be attached before it can be detached.
                    SQL2 = SQL2 & " AND (a_fattur = " & Val(FTUR.Tag) & ") AND (a_fatid = " & Val(K_ID.Text) & ")"
                    table2 = SQL_TABLO(SQL2, "T", False, False, False)
                    If table2.Rows.Count > 0 Then
                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkcdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & NULN(DGV2_D, i, "a_tur") & ", "
                        SQL2 = SQL2 & " a_fatid  = " & NULN(DGV2_D, i, "a_id") & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(DGV2_D, i, "a_tur") & ") AND (a_id =" & NULN(DGV2_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV2_D, i, "a_sira") & " or a_refsira =" & NULN(DGV2_D, i, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkgdet"
                        SQL2 = SQL2 & " SET "
                        SQL2 = SQL2 & " a_fattur = " & NULN(DGV2_D, i, "a_tur") & ", "
                        SQL2 = SQL2 & " a_fatid  = " & NULN(DGV2_D, i, "a_id") & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(DGV2_D, i, "a_tur") & ") AND (a_id =" & NULN(DGV2_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV2_D, i, "a_sira") & " or a_refsira =" & NULN(DGV2_D, i, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If

                        SQL2 = ""
                        SQL2 = SQL2 & " UPDATE " & KUL.tper & "stkhdet"
                        SQL2 = SQL2 & " SET "

                        SQL2 = SQL2 & " a_fattur = " & NULN(DGV2_D, i, "a_tur") & ", "
                        SQL2 = SQL2 & " a_fatid  = " & NULN(DGV2_D, i, "a_id") & " "
                        SQL2 = SQL2 & " WHERE (a_tur =" & NULN(DGV2_D, i, "a_tur") & ") AND (a_id =" & NULN(DGV2_D, i, "a_id") & ")" & " AND (a_sira = " & NULN(DGV2_D, i, "a_sira") & " or a_refsira =" & NULN(DGV2_D, i, "a_sira") & ")"

                        If SQL_KOS(SQL2, False) Then
                        End If

                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        IndexleriKaydet()
        IRSALIYE_BUL_Faturali()
        IRSALIYE_BUL_Faturasiz()
        FaturaliEvrakSatirlari()
        FaturasizEvrakSatirlari()
        ' eklendi False reverses the shift, DGV1_D moving down one and DGV2_D up one.
        IndexleriYukle(False)
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        Me.Dispose()
    End Sub
    Private Sub SiraDuzelt()
        Dim table As New DataTable
        Dim SQL As String
        Dim i As Integer

        i = 0

        SQL = ""
        SQL = "SELECT "
        SQL = SQL & " stkhdet.a_tur, "
        SQL = SQL & " stkhdet.a_id, "
        SQL = SQL & " stkhdet.a_sira, "
        SQL = SQL & " stkhdet.a_sirano, "
        SQL = SQL & " stkhdet.a_stok_id, "
        SQL = SQL & " STOK.a_kod, "
        SQL = SQL & " STOK.a_adi, "
        SQL = SQL & " stkhdet.a_mik, "
        SQL = SQL & " stkhdet.a_brmfiy, "
        SQL = SQL & " stkhdet.a_kdv, "
        SQL = SQL & " stkhdet.a_kdvtut, "
        SQL = SQL & " stkhdet.a_isktut, "
        SQL = SQL & " stkhdet.a_tutar, "
        SQL = SQL & " stkhdet.a_fattur, "
        SQL = SQL & " stkhdet.a_fatid "
        SQL = SQL & " FROM "

        ' Tags 10 to 13 and 75 read stkcdet, and 17, 20 and 54 read stkgdet; the alias stkhdet
        ' lets one column list and one filter serve both tables.
        Select Case Val(FTUR.Tag)
            Case 10, 11, 12, 13
                SQL = SQL & " " & KUL.tper & "stkcdet AS stkhdet INNER JOIN"
            Case 75
                SQL = SQL & " " & KUL.tper & "stkcdet AS stkhdet INNER JOIN"
            Case 17, 20
                SQL = SQL & " " & KUL.tper & "stkgdet AS stkhdet INNER JOIN"
            Case 54
                SQL = SQL & " " & KUL.tper & "stkgdet AS stkhdet INNER JOIN"
        End Select

        SQL = SQL & " " & KUL.tfrm & "stok AS stok ON stkhdet.a_stok_id = stok.a_id"
        SQL = SQL & " WHERE "
        SQL = SQL & " (stkhdet.a_fattur = " & Val(FTUR.Tag) & ") "
        SQL = SQL & " AND (stkhdet.a_fatid = " & Val(K_ID.Text) & ")"
        ' Only a_tur and a_id are sorted on, so lines of one header come out in whatever order the
        ' database returns them.
        SQL = SQL & " ORDER BY stkhdet.a_tur,stkhdet.a_id"
        table = SQL_TABLO(SQL, "T", False, False, False)

        For i = 0 To table.Rows.Count - 1
            SQL = ""
            SQL = "UPDATE "

            ' The UPDATE target follows the same tag mapping as the SELECT, so each number goes
            ' back to the table it was read from.
            Select Case Val(FTUR.Tag)
                Case 10, 11, 12, 13
                    SQL = SQL & " " & KUL.tper & "stkcdet "
                Case 75
                    SQL = SQL & " " & KUL.tper & "stkcdet "
                Case 17, 20
                    SQL = SQL & " " & KUL.tper & "stkgdet"
                Case 54
                    SQL = SQL & " " & KUL.tper & "stkgdet"
            End Select

            SQL = SQL & " SET "
            SQL = SQL & " a_sirano =" & (i + 1)
            SQL = SQL & " WHERE "
            SQL = SQL & " a_tur = " & NULN(table, i, "a_tur")
            SQL = SQL & " AND a_id = " & NULN(table, i, "a_id")
            SQL = SQL & " AND a_sira =" & NULN(table, i, "a_sira")
            SQL_KOS(SQL, False)

            SQL = ""
            SQL = "UPDATE "

            ' stkhdet receives the same number for the same key, keeping both tables in step.
            SQL = SQL & " " & KUL.tper & "stkhdet"
            SQL = SQL & " SET "
            SQL = SQL & " a_sirano =" & (i + 1)
            SQL = SQL & " WHERE "
            SQL = SQL & " a_tur = " & NULN(table, i, "a_tur")
            SQL = SQL & " AND a_id = " & NULN(table, i, "a_id")
            SQL = SQL & " AND a_sira =" & NULN(table, i, "a_sira")
            SQL_KOS(SQL, False)
        Next
        FARE(Me, 0)
    End Sub
End Class
