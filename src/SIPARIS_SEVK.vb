' Lists the open, confirmed order lines of one order type for a date range, and optionally for one
' account, then turns the shipment quantity typed on each line into finished documents. B_BUL
' loads the lines into XGrid1 and works out the remaining quantity per line. The cell handlers cap
' or fill the a_sevk column while the user types. Button7 checks the entries and calls Hazirlan,
' which stages every grid row in tbl_gsipsevk, groups the rows by account and passes each group to
' On_Satis_Kes or FI_Satis_Kes; each of these builds, saves and confirms one X_Fatura. XTUR must
' be set before the form loads, and SW is shared state that guards programmatic writes to a_sevk.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz
Imports eyaz.eyazdll4

Public Class SIPARIS_SEVK
    ''' <summary>
    ''' Set to True only around code that writes a_sevk itself, so that CellValueChanged returns at
    ''' once instead of checking the value it has just written.
    ''' </summary>
    Public SW As Boolean = False
    ''' <summary>
    ''' Order type set by the caller before Load runs. A value of 0 is rejected in Load, B_BUL and
    ''' Button7. Only 33 and 34 have branches, so any other nonzero value gets past those checks and
    ''' leaves FatTur and FaturaTur at 0 in the document builders.
    ''' </summary>
    Public XTUR As Long = 0
    Private Sub SIPARIS_SEVK_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        HL_CARI.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        HL_CARI.T_BASLIK.Tag = "CARI_Y"
        HL_CARI.T_ENT_GIT = B_BUL
        ' Both date boxes start at the current program date, so a first search without edits
        ' covers a single day.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH
        ' Tmetin1 is wired to Button7 and ComboBox2. Its Metin text later becomes the header
        ' description of every document created in this run.
        Tmetin1.Yukle2("Tmetin1", Button7, ComboBox2, Color.Green, Color.WhiteSmoke, Color.Black, Color.White, 100, "", Me)
        Dim RepoFonT As New Font("Arial", 8, FontStyle.Bold)
        ' Each field name given here must match a column alias in B_BUL's SELECT, because the grid
        ' binds by name. Hazirlan and the handlers read the rows back through these same names.
        XGrid1.X_Kolon_Ekle("T", 0, "İşlem No", "a_kod", 70, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 1, "Belge No", "a_bno", 70, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 2, "Tarih", "a_tarih", 70, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok.Kodu", "s_kod", 50, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 4, "Stok.Adı", "s_adi", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 5, "Tes.Tarih", "a_teslim", 70, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 6, "Durum", "a_durum", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 7, "Drm.Tarih", "a_atar", 70, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 8, "Miktar", "a_mik", 60, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 9, "Birim", "a_birim", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 10, "Kapanan", "a_kapamik", 60, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 11, "Kalan", "a_kalan", 60, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        ' a_sevk is the only column with False in this slot and with an orange back colour. It
        ' holds the quantity to ship, starts at 0 on every search, and is the column the
        ' cell-change handlers react to.
        XGrid1.X_Kolon_Ekle("T", 12, "Sevk", "a_sevk", 60, 20, "0", "##,###.#0", 4, False, True, Color.Orange, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 13, "Fiyat", "a_brmfiy", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 14, "Tutar", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 15, "Kdv(%)", "a_sakdvor", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        ' Columns 16 to 20 have zero width but carry the order key (a_tur, a_id, a_sira) and the
        ' account and stock ids. The handlers and Hazirlan read them by name.
        XGrid1.X_Kolon_Ekle("T", 16, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 17, "Evrak Id", "a_id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 18, "Evrak Sıra", "a_sira", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 19, "Cari Id", "a_cari_id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 20, "Stok Id", "a_stok_id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 21, "Belge Açıklaması", "a_ack", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 22, "Barkod", "a_barkod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 23, "Stok Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 24, "Stok Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 25, "Stok Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 26, "Stok Grup4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 27, "Stok Grup5", "a_grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 28, "Stok Grup6", "a_grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 29, "Marka", "a_marka", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 30, "Model", "a_model", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 31, "C.Yansit", "a_cyansit", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        ' The depot and branch ids are taken into tbl_gsipsevk by Hazirlan and later set the
        ' document header and line depots.
        XGrid1.X_Kolon_Ekle("T", 32, "Depo Id", "a_ambar_id", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 33, "Şube Id", "a_sube_id", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 34, "İsk(%)", "a_isk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 35, "İsk1(%)", "a_isk1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 36, "İsk2(%)", "a_isk2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 37, "İsk3(%)", "a_isk3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 38, "İsk4(%)", "a_isk4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 39, "İsk5(%)", "a_isk5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 40, "Stok Miktar", "a_skalan", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 41, "Cari.Kodu", "c_kod", 50, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 42, "Cari.Adı", "c_adi", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 43, "Genel Isk Oran", "a_gsisko", 80, 80, "", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 44, "Sıra No", "a_sirano", 0, 0, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        ' a_reftip decides how CellValueChanging behaves: "A" opens the stock dialog for a_sevk
        ' and "T" closes the editor. Both this column and the next are registered with index 45.
        XGrid1.X_Kolon_Ekle("T", 45, "Ref Tip", "a_reftip", 0, 0, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 45, "Ref Sira", "a_refsira", 0, 0, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 46, "Rez Depo Id", "a_cambar_id", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 47, "Doviz Tur", "a_did", 80, 80, "", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 48, "Doviz Kur", "a_dkur", 80, 80, "", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        XGrid1.X_Kolon_Ekle("T", 49, "Doviz Tutar", "a_dtut", 80, 80, "", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, RepoFonT)
        ' The saved layout is applied only after every column has been defined. The sorting is
        ' then cleared so rows keep the ORDER BY order from B_BUL.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.ClearSorting()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Multi-select in cell mode lets Button7 highlight several rows at once with SelectRow
        ' when shipments exceed stock.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid1.Renk_Tayfi = True

        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()
        ' The three items must keep these exact translated texts, because FI_Satis_Kes picks the
        ' document type by comparing ComboBox2.Text against the same Sozlukde_Bul results. Index 0
        ' makes the first entry the default.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Fatura", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("İrsaliye", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Fiş", L_LISAN))
        ComboBox2.SelectedIndex = 0


        ' A value of 0 warns and leaves Load early, which skips Lisan_Yukle. Type 33 hides
        ' CheckBox1 and forces it on. Type 34 shows it so the user can turn off the cap in
        ' CellValueChanged.
        Select Case XTUR
            Case 0
                MKUTU("Sipariş Tür Hatası.", "T", "Uyarı")
                Exit Sub
            Case 33
                Me.Text = Sozlukde_Bul("Alınan Siparişlerin Sevk Edilmesi", L_LISAN)
                CheckBox1.Visible = False
                CheckBox1.Checked = True
            Case 34
                Me.Text = Sozlukde_Bul("Verilen Siparişlerin Teslim Alınması", L_LISAN)
                CheckBox1.Visible = True
                CheckBox1.Checked = True
        End Select
        ' Runs last, after the title and combo texts have been set above.
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_CIK_Click(sender As System.Object, e As System.EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it. Any data still in the grid is discarded without being
        ' staged.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from the database each time it is called. Button7 also calls it after
    ''' creating documents, so lines that are now closed drop off the list.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As System.EventArgs) Handles B_BUL.Click
        Dim SQLCum As String = ""
        Dim GDt As New DataTable

        If XTUR = 0 Then
            MKUTU("Sipariş Tür Hatası.", "T", "Uyarı")
            Exit Sub
        End If

        Dim I As Integer
        ' Switches the cursor state on, and the matching FARE(Me, 0) at the end switches it back
        ' after the grid has been bound.
        FARE(Me, 1)
        SQLCum = ""
        SQLCum = "SELECT "
        SQLCum += " sipmas.a_kod, "
        SQLCum += " sipmas.a_bno, "
        SQLCum += " sipmas.a_ack, "
        SQLCum += " sipmas.a_tarih, "
        SQLCum += " sipmas.a_cyansit, "
        SQLCum += " sipmas.a_cambar_id, "
        SQLCum += " sipdet.a_ambar_id, "
        SQLCum += " sipmas.a_sube_id, "
        SQLCum += " sipdet.a_tur, "
        SQLCum += " sipdet.a_id, "
        SQLCum += " sipdet.a_sira, "
        SQLCum += " sipdet.a_sirano, "
        SQLCum += " sipdet.a_cari_id, "
        SQLCum += " sipdet.a_stok_id, "
        SQLCum += " sipdet.a_mik, "
        SQLCum += " sipdet.a_kapamik, "
        ' a_mik and a_kapamik are selected a second time. a_kalan comes back as a 0.0 placeholder
        ' that the loop below fills. a_sevk is a constant 0.00, so every search starts with no
        ' shipment quantities.
        SQLCum += " sipdet.a_mik , sipdet.a_kapamik , 0.0 a_kalan, "
        SQLCum += " 0.00 AS a_sevk, "
        SQLCum += " sipdet.a_brmfiy, "
        SQLCum += " sipdet.a_tutar, "
        SQLCum += " sipdet.a_teslim, "
        SQLCum += " sipdet.a_durum, "
        SQLCum += " sipdet.a_atar, "
        SQLCum += " sipdet.a_isk ,"
        SQLCum += " sipdet.a_isk1 ,"
        SQLCum += " sipdet.a_isk2 ,"
        SQLCum += " sipdet.a_isk3 ,"
        SQLCum += " sipdet.a_isk4 ,"
        SQLCum += " sipdet.a_isk5 ,"
        SQLCum += " STOK.a_sakdvor, "
        SQLCum += " STOK.a_grup1, "
        SQLCum += " STOK.a_grup2, "
        SQLCum += " STOK.a_grup3, "
        SQLCum += " STOK.a_grup4, "
        SQLCum += " STOK.a_grup5, "
        SQLCum += " STOK.a_grup6, "
        SQLCum += " STOK.a_marka, "
        SQLCum += " STOK.a_model, "
        SQLCum += " stok.a_kod AS s_kod, "
        SQLCum += " stok.a_adi AS s_adi, "
        SQLCum += " stok.a_birim, "
        SQLCum += " stok.a_barkod, "
        SQLCum += " stok.a_reftip,"
        SQLCum += " stok.a_kalan AS a_skalan,"
        SQLCum += " cari.a_kod AS c_kod,"
        SQLCum += " cari.a_adi AS c_adi,"
        SQLCum += " sipdet.a_gsisko,"
        SQLCum += " sipdet.a_refsira,"
        SQLCum += " sipdet.a_did , "
        SQLCum += " sipdet.a_dtut , "
        SQLCum += " sipdet.a_dkur  "
        SQLCum += " FROM "
        ' The order tables take the KUL.TPER prefix and the stock and account tables take
        ' KUL.TFRM. Inner joins drop any order line whose order header, stock row or account row
        ' is missing.
        SQLCum += " " & KUL.TPER & "sipdet AS sipdet INNER JOIN"
        SQLCum += " " & KUL.TPER & "sipmas AS sipmas ON sipdet.a_tur = sipmas.a_tur AND sipdet.a_id = sipmas.a_id INNER JOIN"
        SQLCum += " " & KUL.TFRM & "stok AS stok ON sipdet.a_stok_id = stok.a_id  INNER JOIN"
        SQLCum += " " & KUL.TFRM & "cari AS cari ON sipmas.a_cari_id = cari.a_id "
        ' A line is kept only if it matches the current order type, still has quantity left (for
        ' example 10 ordered and 10 closed gives 0 and is excluded), and belongs to an order with
        ' a_kesin 1 and a_kapat 0 whose date falls in the inclusive range.
        SQLCum += " WHERE (sipdet.a_tur = " & XTUR & ")  AND (sipdet.a_mik - sipdet.a_kapamik > 0)"
        SQLCum += " AND (sipmas.a_kesin = 1)"
        SQLCum += " AND (sipmas.a_kapat = 0 )"
        SQLCum += " AND (sipmas.a_tarih Between '" & TbTarih1.TarihUk & "' and '" & TbTarih2.TarihUk & "')"
        ' Val of an empty account id gives 0, so with no account chosen the search covers every
        ' account.
        If Val(HL_CARI.T_TId) <> 0 Then SQLCum += " AND (sipdet.a_cari_id = " & Val(HL_CARI.T_TId) & ")"
        ' This order (line date, document number, line order) is also the row order that Hazirlan
        ' stages.
        SQLCum += " ORDER BY sipdet.a_tarih ,sipmas.a_bno, sipdet.a_sira"

        GDt = SQL_TABLO(SQLCum, "T", False, True, False)
        ' The remaining quantity is ordered minus closed. For example, a_mik 10 and a_kapamik 4
        ' give a_kalan 6. Because of the WHERE clause, this is always above 0 for the rows
        ' returned.
        For I = 0 To GDt.Rows.Count - 1
            GDt.Rows(I).Item("a_kalan") = NULD(GDt, I, "a_mik") - NULD(GDt, I, "a_kapamik")
        Next
        XGrid1.DataSource = GDt
        FARE(Me, 0)
    End Sub

    Private Sub XGrid1_Load(sender As System.Object, e As System.EventArgs) Handles XGrid1.Load

    End Sub

    ''' <summary>
    ''' Caps an a_sevk entry at the line's remaining quantity. The write-back happens under SW, so
    ''' this handler does not react to its own change.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        If SW = True Then Exit Sub
        Dim Kalan As Double = 0, Sevk As Double = 0
        Dim EvrakTur As String = ""
        Dim StokKod As String = ""
        Dim KolonNo As Integer = 0, SatirNo As Integer = 0
        Dim EvrakTuru As Long = 0, EvrakID As Long = 0, EvrakSira As Long = 0, StokID As Long = 0
        KolonNo = e.Column.ColumnHandle
        ' A negative row handle is read as row 0.
        SatirNo = e.RowHandle : If SatirNo < 0 Then SatirNo = 0
        ' The column Name is compared with the field name "a_sevk", so this relies on the column
        ' Name matching its field.
        EvrakTur = e.Column.Name

        EvrakTuru = XGrid1.X_NULN(SatirNo, "a_tur") : EvrakID = XGrid1.X_NULN(SatirNo, "a_id") : EvrakSira = XGrid1.X_NULN(SatirNo, "a_sira")
        StokID = XGrid1.X_NULN(SatirNo, "a_stok_id") : StokKod = XGrid1.X_NULA(SatirNo, "s_kod")
        Kalan = XGrid1.X_NULD(SatirNo, "a_kalan") : Sevk = XGrid1.X_NULD(SatirNo, "a_sevk")

        ' For example, with Kalan 6 an entry of 8 is written back as 6, while 5 is kept. Entries
        ' of 0 or below are never changed. For type 34 the cap applies only while CheckBox1 is
        ' checked, so unchecking it allows more than the remaining quantity.
        If EvrakTur = "a_sevk" Then
            If XTUR = 34 Then
                If CheckBox1.Checked = True Then
                    If Sevk > 0 Then
                        If Sevk > Kalan Then
                            SW = True
                            XGrid1.GridView1.SetRowCellValue(SatirNo, "a_sevk", Kalan)
                            SW = False
                        End If
                    End If
                End If
            End If
            ' For type 33 the cap always applies, since Load forces CheckBox1 on and hides it.
            If XTUR = 33 Then
                If Sevk > 0 Then
                    If Sevk > Kalan Then
                        SW = True
                        XGrid1.GridView1.SetRowCellValue(SatirNo, "a_sevk", Kalan)
                        SW = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the entries, then creates the documents through Hazirlan and reloads the grid.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Dim I As Integer = 0
        Dim ID As Long = 0, Derece As Boolean = False, SW1 As Boolean = False, SW2 As Boolean = False, Sevk As Double = 0, SSEK As Long = 0
        If XTUR = 0 Then
            MKUTU("Sipariş Tür Hatası.", "T", "Uyarı")
            Exit Sub
        End If
        ' The a_sevk values are summed across every row. Processing goes ahead only when the total
        ' is above 0, so entries of 5 and -5 together still stop here.
        For I = 0 To XGrid1.RowCount - 1
            Sevk += XGrid1.X_NULD(I, "a_sevk")
        Next
        If Sevk <= 0 Then
            MKUTU("Sevkiyat miktarları belirtilmeden işleme devam edilemez.", "T", "Uyarı")
            Exit Sub
        End If
        ' A nonzero value of this setting turns on the stock check. Value 1 asks whether to
        ' continue, 2 always stops, and any other nonzero value only highlights the rows.
        SSEK = Val(Trim(Parametre(-1, "093")))
        If SSEK <> 0 Then
            ' The check runs only for type 33. Each row whose a_sevk exceeds its stock quantity
            ' a_skalan is selected so the user can see it. For example, a_sevk 8 against a_skalan
            ' 5 is flagged.
            If XTUR = 33 Then
                For I = 0 To XGrid1.RowCount - 1
                    If XGrid1.X_NULD(I, "a_sevk") > 0 Then
                        If XGrid1.X_NULD(I, "a_sevk") > XGrid1.X_NULD(I, "a_skalan") Then
                            SW1 = True
                            XGrid1.GridView1.SelectRow(I)
                        End If
                    End If
                Next
            End If
            If SW1 = True Then
                Select Case SSEK
                    Case 1
                        If MKUTU("Stok Miktarından Fazla Sevkiyat Yapılıyor. İşleme Devam Edilsin mi?.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
                    Case 2
                        MKUTU("Stok Miktarından Fazla Sevkiyat Yapılıyor. İşlem Durduruldu.", "T", "Uyarı")
                        Exit Sub
                End Select
            End If
        End If


        ' When an account is chosen, Onceki_Taksit_Borcu must return True for the current date
        ' before anything is written. With no account chosen this check is skipped.
        If Val(HL_CARI.T_TId) <> 0 Then If Onceki_Taksit_Borcu(Val(HL_CARI.T_TId), TTAR.TARIH) = False Then Exit Sub


        ' The success message is shown even if a document inside Hazirlan failed, because
        ' On_Satis_Kes and FI_Satis_Kes report their own errors and return nothing. The reload
        ' afterwards refreshes the remaining quantities.
        Hazirlan()
        MKUTU(ComboBox2.Text & " Aktarımları Tamamlandı", "T", "Bilgi")
        B_BUL.PerformClick()

    End Sub

    ''' <summary>
    ''' Works in three steps: it writes every grid row to tbl_gsipsevk, issues documents per account
    ''' from that table, and then empties the table again.
    ''' </summary>
    Private Sub Hazirlan()
        Dim TabloCari As New DataTable
        Dim TabloFatura As New DataTable
        Dim TabloFatura2 As New DataTable
        Dim SQLCum As String
        Dim I As Integer
        'Satırları tbl_gsipsevk tablosuna ekleyerek önsatış faturası kesilecek veriyi oluşturalım.
        SQLCum = ""
        ' This DELETE has no WHERE clause, so it empties the whole staging table. Rows left over
        ' from an earlier run therefore cannot end up in this run's documents.
        SQLCum = "DELETE "
        SQLCum += " FROM tbl_gsipsevk"
        SQL_KOS(SQLCum, False)
        ' Every grid row is staged, including rows with a_sevk 0. The later SELECTs keep only
        ' a_sevk > 0.
        For I = 0 To XGrid1.Rows.Count - 1
            SQLCum = ""
            SQLCum = "INSERT INTO tbl_gsipsevk"
            SQLCum += " (a_tur,a_id,a_sira,a_sirano,a_kod,a_bno,a_ack,a_tarih,a_cyansit,a_ambar_id,a_sube_id"
            SQLCum += " ,a_cari_id,a_stok_id,a_mik,a_kapamik,a_isk,a_tutar,a_durum,a_atar,a_teslim"
            SQLCum += " ,s_kod,s_adi,a_birim,a_barkod,a_sakdvor,a_grup1,a_grup2,a_grup3,a_grup4,a_grup5"
            SQLCum += " ,a_grup6,a_marka,a_model ,a_kalan ,a_sevk, a_gsisko, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5,a_refsira,"
            SQLCum += " a_did, a_dkur,a_brmfiy)"
            SQLCum += " VALUES ("
            SQLCum += " " & NULN(XGrid1, I, "a_tur") & ","
            SQLCum += " " & NULN(XGrid1, I, "a_id") & ","
            SQLCum += " " & NULN(XGrid1, I, "a_sira") & ","
            SQLCum += " " & NULN(XGrid1, I, "a_sirano") & ","
            ' Each text value is sent as an N'' literal with its single quotes doubled, so a quote
            ' in a name or code does not end the literal.
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_kod"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_bno"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_ack"), "'", "''") & "',"
            ' Dates are shown in the grid in dd.MM.yyyy format and are converted by TTAR.TR2UK
            ' before they go into the SQL text.
            SQLCum += " '" & TTAR.TR2UK(NULA(XGrid1, I, "a_tarih")) & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_cyansit"), "'", "''") & "',"
            ' A nonzero a_cambar_id from the order header replaces the line's own depot in the
            ' staged a_ambar_id column. For example, a_cambar_id 3 with a_ambar_id 1 stages 3, and
            ' the documents then use that depot.
            If NULN(XGrid1, I, "a_cambar_id") <> 0 Then
                SQLCum += " " & NULN(XGrid1, I, "a_cambar_id") & ","
            Else
                SQLCum += " " & NULN(XGrid1, I, "a_ambar_id") & ","
            End If
            SQLCum += " " & NULN(XGrid1, I, "a_sube_id") & ","
            SQLCum += " " & NULN(XGrid1, I, "a_cari_id") & ","
            SQLCum += " " & NULN(XGrid1, I, "a_stok_id") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_mik") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_kapamik") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_isk") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_tutar") & ","
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_durum"), "'", "''") & "',"
            SQLCum += " '" & TTAR.TR2UK(NULA(XGrid1, I, "a_atar")) & "',"
            SQLCum += " '" & TTAR.TR2UK(NULA(XGrid1, I, "a_teslim")) & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "s_kod"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "s_adi"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_birim"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_barkod"), "'", "''") & "',"
            SQLCum += " " & NULD(XGrid1, I, "a_sakdvor") & ","
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_grup1"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_grup2"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_grup3"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_grup4"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_grup5"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_grup6"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_marka"), "'", "''") & "',"
            SQLCum += " N'" & Replace(NULA(XGrid1, I, "a_model"), "'", "''") & "',"
            SQLCum += " " & NULD(XGrid1, I, "a_kalan") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_sevk") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_gsisko") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_isk1") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_isk2") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_isk3") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_isk4") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_isk5") & ","
            SQLCum += " " & NULD(XGrid1, I, "a_refsira") & ","
            ' The values after a_did, namely a_dkur and a_brmfiy, depend on whether the line has a
            ' currency, and are chosen in the branches below.
            SQLCum += " " & NULD(XGrid1, I, "a_did") & ","

            ' For a line with a currency, the latest a_spsatis for that currency, taken by a_tarih
            ' descending, is read as a_kur.
            If NULN(XGrid1, I, "a_did") <> 0 Then
                Dim Tablo As New DataTable
                Dim SQLCum1 As String = "SELECT TOP (1) a_spsatis AS a_kur"
                SQLCum1 += " FROM tbl_dovkur"
                SQLCum1 += " WHERE(a_did = " & NULN(XGrid1, I, "a_did") & ")"
                SQLCum1 += " ORDER BY a_tarih DESC"
                Tablo = SQL_TABLO(SQLCum1, "T", False, False, False)

                If NULD(XGrid1, I, "a_dkur") <> 0 AndAlso NULD(Tablo, 0, "a_kur") > NULD(XGrid1, I, "a_dkur") Then
                    SQLCum += " " & NULD(Tablo, 0, "a_kur") & ","
                    ' When the latest selling rate in tbl_dovkur is above the order's nonzero rate,
                    ' a_dkur gets the latest rate and a_brmfiy gets the unit price rescaled to it.
                    ' For example, a_brmfiy 100 at a_dkur 20 with a latest rate of 25 gives
                    ' 100 / 20 * 25 = 125. Otherwise the order's own rate and unit price are kept.
                    SQLCum += " " & NULD(XGrid1, I, "a_brmfiy") / NULD(XGrid1, I, "a_dkur") * NULD(Tablo, 0, "a_kur") & ""
                Else
                    SQLCum += " " & NULD(XGrid1, I, "a_dkur") & ","
                    SQLCum += " " & NULD(XGrid1, I, "a_brmfiy") & ""
                End If
            Else
                ' A line without a currency keeps its own rate and unit price unchanged.
                SQLCum += " " & NULD(XGrid1, I, "a_dkur") & ","
                SQLCum += " " & NULD(XGrid1, I, "a_brmfiy") & ""
            End If
            SQLCum += ")"
            ' Each row is sent as its own INSERT statement.
            SQL_KOS(SQLCum, False)
        Next

        'Cari Hesaba Tutar Olarak Yansıtılıyorsa Ön Satış Faturası kesiliyor.
        SQLCum = ""
        ' One result row is returned per account found in the staging table. Accounts whose staged
        ' rows all have a_sevk 0 produce no documents below.
        SQLCum = "SELECT a_cari_id, SUM(a_sevk) as Mik"
        SQLCum += " FROM tbl_gsipsevk"
        SQLCum += " GROUP BY a_cari_id"

        TabloCari = SQL_TABLO(SQLCum, "T", False, False, False)

        ' Each account can get up to two documents: one built from its rows with a_cyansit 'E' and
        ' one built from all its other rows.
        For I = 0 To TabloCari.Rows.Count - 1
            ''ÖN SATIŞ FATURASI KESİMİ
            SQLCum = ""
            SQLCum = "SELECT     a_sevk, a_kalan, a_model, a_marka, a_grup6, a_grup5, a_grup4, a_grup3, a_grup2, a_grup1, a_sakdvor, a_barkod, a_birim, s_adi, s_kod, a_teslim, a_atar, a_durum, "
            SQLCum += "  a_tutar, a_isk, a_brmfiy, a_kapamik, a_mik, a_stok_id, a_cari_id, a_sube_id, a_ambar_id, a_cyansit, a_tarih, A_ACK, a_bno, a_kod, a_sira, a_sirano, a_id, a_tur, a_gsisko,"
            SQLCum += "  a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_refsira, a_did, a_dkur"
            SQLCum += "  FROM tbl_gsipsevk"
            ' Only rows with a_cyansit = 'E' and a positive shipment go to On_Satis_Kes, sorted by
            ' a_sirano so the document lines follow that order.
            SQLCum += " WHERE  (a_cari_id = " & NULN(TabloCari, I, "a_cari_id") & ") AND (a_cyansit = 'E') AND (a_sevk > 0)"
            SQLCum += " ORDER BY a_sirano"
            TabloFatura = SQL_TABLO(SQLCum, "T", False, False, False)
            If TabloFatura.Rows.Count <> 0 Then On_Satis_Kes(NULN(TabloCari, I, "a_cari_id"), TabloFatura)

            ''FİYATLI SATIŞ FATURASI KESİMİ
            SQLCum = ""
            SQLCum = "SELECT     a_sevk, a_kalan, a_model, a_marka, a_grup6, a_grup5, a_grup4, a_grup3, a_grup2, a_grup1, a_sakdvor, a_barkod, a_birim, s_adi, s_kod, a_teslim, a_atar, a_durum, "
            SQLCum += "  a_tutar, a_isk, a_brmfiy, a_kapamik, a_mik, a_stok_id, a_cari_id, a_sube_id, a_ambar_id, a_cyansit, a_tarih, A_ACK, a_bno, a_kod, a_sira, a_sirano, a_id, a_tur, a_gsisko,"
            SQLCum += "  a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_refsira, a_did, a_dkur"
            SQLCum += "  FROM tbl_gsipsevk"
            ' Rows with any other a_cyansit go to FI_Satis_Kes. The builders are called only when
            ' the selection is not empty.
            SQLCum += " WHERE  (a_cari_id = " & NULN(TabloCari, I, "a_cari_id") & ") AND (a_cyansit <> 'E') AND (a_sevk > 0)"
            SQLCum += " ORDER BY a_sirano"
            TabloFatura2 = SQL_TABLO(SQLCum, "T", False, False, False)
            If TabloFatura2.Rows.Count <> 0 Then FI_Satis_Kes(NULN(TabloCari, I, "a_cari_id"), TabloFatura2)
        Next

        ' The staging table is emptied once every account has been processed.
        SQLCum = ""
        SQLCum = "DELETE "
        SQLCum += " FROM tbl_gsipsevk"
        SQL_KOS(SQLCum, False)

    End Sub

    ''' <summary>
    ''' Builds one document for the given account from the staged rows in GelenDGV, then saves and
    ''' confirms it. The document type is fixed by XTUR, and no document number or account name is
    ''' filled in.
    ''' </summary>
    Public Sub On_Satis_Kes(CariID As Long, GelenDGV As DataTable)

        Dim ISLEM_TARIH As DateTime
        Dim I As Integer = 0, FaturaID As Long = 0, SRSAy As Integer = 0
        Dim SQLCum As String = ""
        Dim Data As New DataTable

        SQLCum = ""
        ' Only the two day counts are needed here. They set the due date below.
        SQLCum = "SELECT a_vguna, a_vguns"
        SQLCum = SQLCum & " FROM " & KUL.TFRM & "cari"
        SQLCum = SQLCum & " WHERE a_id=" & CariID
        Data = SQL_TABLO(SQLCum, "T", False, False, False)

        Dim XFatura As New X_Fatura
        Dim VDetay As New X_Fatura.Veri_Detay
        Dim FatTur As Long = 0, SRSAK As Long = 0

        Select Case XTUR
            ' The due date is the program date plus the account's day count: a_vguns for type 33
            ' and a_vguna for type 34. For example, 30 days gives a due date 30 days after
            ' TTAR.TARIH. The document type is set to 75 or 87.
            Case 33 : FatTur = 75 : ISLEM_TARIH = DateAdd(DateInterval.Day, NULN(Data, 0, "a_vguns"), TTAR.TARIH)
            Case 34 : FatTur = 87 : ISLEM_TARIH = DateAdd(DateInterval.Day, NULN(Data, 0, "a_vguna"), TTAR.TARIH)
        End Select


        XFatura.Fatura_Baslik.Fatura_Turu = FatTur
        XFatura.Fatura_Baslik.Acik_Kapali = "A"
        XFatura.Fatura_Baslik.Aciklaması = Tmetin1.Metin.Text
        XFatura.Fatura_Baslik.Adres_Id = 0
        XFatura.Fatura_Baslik.Belge_Nosu = ""
        XFatura.Fatura_Baslik.Cari_Id = CariID
        XFatura.Fatura_Baslik.Cikti_Turu = "E"
        ' The header depot and branch come from the first staged row only. Each line still carries
        ' its own depot below.
        XFatura.Fatura_Baslik.Depo_Id = NULN(GelenDGV, 0, "a_ambar_id")
        XFatura.Fatura_Baslik.Depo_Id_Ters = 0
        ' The header has no currency and a rate of 1, while each line carries its own a_did and
        ' a_dkur.
        XFatura.Fatura_Baslik.Doviz_Id = 0
        XFatura.Fatura_Baslik.Doviz_Kuru = 1
        XFatura.Fatura_Baslik.Fatura_Baglantisi = 0
        XFatura.Fatura_Baslik.Fatura_Cari_Adi = ""
        XFatura.Fatura_Baslik.Fatura_Cari_AdresSat1 = ""
        XFatura.Fatura_Baslik.Fatura_Cari_AdresSat2 = ""
        XFatura.Fatura_Baslik.Fatura_Cari_VergiDairesi = ""
        XFatura.Fatura_Baslik.Fatura_Cari_VergiNo = ""
        XFatura.Fatura_Baslik.Fatura_Grup_Turu = 0
        XFatura.Fatura_Baslik.Fiyat_Listesi_Id = 0
        XFatura.Fatura_Baslik.Genel_Iskontosu = 0
        XFatura.Fatura_Baslik.Irsaliye_Nosu = ""
        XFatura.Fatura_Baslik.Irsaliye_Tarihi = TTAR.TARIH
        XFatura.Fatura_Baslik.Islem_Nosu = ""
        XFatura.Fatura_Baslik.Islem_Yeri = "FATURA"
        XFatura.Fatura_Baslik.Islem_Yeri_Id = 0
        XFatura.Fatura_Baslik.Islem_Yeri_Tur = FatTur
        XFatura.Fatura_Baslik.Kapama_Taksit_Sayisi = 0
        XFatura.Fatura_Baslik.Kapama_Turu = 1
        XFatura.Fatura_Baslik.Kapama_Yeri = 0
        XFatura.Fatura_Baslik.Kdv_Tevkifat_Orani = 0
        XFatura.Fatura_Baslik.Komisyon_Tutari = 0
        XFatura.Fatura_Baslik.Ozel_Iletisim_Vergi_Orani = 0
        XFatura.Fatura_Baslik.Komisyon_Tutari = 0
        XFatura.Fatura_Baslik.Personel_Id = 0
        XFatura.Fatura_Baslik.Puan_Kapama_Taksit_Sayisi = 0
        XFatura.Fatura_Baslik.Puan_Kapama_Turu = 0
        XFatura.Fatura_Baslik.Puan_Kapama_Yeri = 0
        XFatura.Fatura_Baslik.Siparis_Nosu = ""
        XFatura.Fatura_Baslik.Sube_Id = NULN(GelenDGV, 0, "a_sube_id")
        XFatura.Fatura_Baslik.Tarihi = TTAR.TARIH
        XFatura.Fatura_Baslik.Vade_Tarihi = ISLEM_TARIH.ToString()
        XFatura.Fatura_Baslik.Vardiya_Id = 0

        ' Each staged row becomes one document line. The quantity is a_sevk and the price is
        ' a_brmfiy, which may already have been rescaled to the latest rate in Hazirlan.
        For I = 0 To GelenDGV.Rows.Count - 1
            VDetay = New X_Fatura.Veri_Detay
            VDetay.Depo_Id = NULN(GelenDGV, I, "a_ambar_id")
            VDetay.Fatura_Cikti = "E"
            VDetay.Fatura_Fiyat = NULD(GelenDGV, I, "a_brmfiy")
            VDetay.Masref_Merkezi = 0
            VDetay.Masref_Yeri = 0
            VDetay.Satir_Aciklamasi = NULA(GelenDGV, I, "s_adi")
            VDetay.Satir_Doviz_Id = NULN(GelenDGV, I, "a_did")
            VDetay.Satir_Doviz_Kuru = NULD(GelenDGV, I, "a_dkur")
            VDetay.Satir_Durum_Tarihi = TTAR.TARIH
            VDetay.Satir_Durumu = ""
            VDetay.Satir_Genel_İskonto_Orani = NULD(GelenDGV, I, "a_gsisko")
            VDetay.Satir_Genel_İskonto_Tutari = 0
            ' The discount fields are shifted by one: a_isk fills slot 1 and a_isk1 to a_isk5 fill
            ' slots 2 to 6.
            VDetay.Satir_Iskonto_1_Oran = NULD(GelenDGV, I, "a_isk")
            VDetay.Satir_Iskonto_2_Oran = NULD(GelenDGV, I, "a_isk1")
            VDetay.Satir_Iskonto_3_Oran = NULD(GelenDGV, I, "a_isk2")
            VDetay.Satir_Iskonto_4_Oran = NULD(GelenDGV, I, "a_isk3")
            VDetay.Satir_Iskonto_5_Oran = NULD(GelenDGV, I, "a_isk4")
            VDetay.Satir_Iskonto_6_Oran = NULD(GelenDGV, I, "a_isk5")
            VDetay.Satir_Islem_Birim_Fiyati = NULD(GelenDGV, I, "a_brmfiy")
            VDetay.Satir_Islem_Birim_Miktari = NULD(GelenDGV, I, "a_sevk")
            ' The unit is always "ADET", whatever the line's a_birim says.
            VDetay.Satir_Islem_Birimi = "ADET"
            VDetay.Satir_Kdv_Orani = NULD(GelenDGV, I, "a_sakdvor")
            VDetay.Satir_Ozel_Iletisim_Vergi_Orani = 0
            VDetay.Satir_Ozel_Tuketim_Vergisi_Orani = 0
            VDetay.Satir_Personel_Id = 1
            VDetay.Stok_Id = NULN(GelenDGV, I, "a_stok_id")
            ' The order type, id and line number link each document line back to the order line it
            ' ships.
            VDetay.Siparis_Turu = NULN(GelenDGV, I, "a_tur")
            VDetay.Siparis_Id = NULN(GelenDGV, I, "a_id")
            VDetay.Siparis_Sira = NULN(GelenDGV, I, "a_sira")
            VDetay.Satir_Sira_No = NULN(GelenDGV, I, "a_sirano")
            VDetay.Satir_Bagli_Satir_Id = NULN(GelenDGV, I, "a_refsira")
            ' Lines are added straight to the Fatura_Satirlari collection, whereas FI_Satis_Kes
            ' adds them through Fatura_Satir_Ekle.
            XFatura.Fatura_Satirlari.Add(VDetay)
            SRSAK += 1
        Next
        If SRSAK > 0 Then
            ' Fatura_Ekle returns the new id, and 0 means it failed. On failure, Hata_text is
            ' shown and confirmation is skipped, and Hazirlan goes on with the next account.
            FaturaID = XFatura.Fatura_Ekle()
            If FaturaID = 0 Then
                MKUTU("Hata : " & XFatura.Hata_text, "T", "Uyarı")
                Exit Sub
            Else
                XFatura.Fatura_Onayla()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one document for the given account like On_Satis_Kes, but takes the type from
    ''' ComboBox2 and fills in the account's name, address and tax details. For type 33 it also
    ''' assigns a document number.
    ''' </summary>
    Public Sub FI_Satis_Kes(CariID As Long, GelenDGV As DataTable)
        Dim I As Integer = 0, FaturaID As Long = 0, SRSAy As Integer = 0, SRSAK As Long = 0, FaturaTur As Long = 0, FaturaNo As String, ISLEM_TARIH As DateTime
        Dim SQLCum As String = ""
        Dim Data As New DataTable


        FaturaNo = ""
        SQLCum = ""
        ' The account row supplies both the header identity fields and the day counts used for the
        ' due date.
        SQLCum = "SELECT  a_adi, a_fadres1, a_fadres2, a_vd, a_vn, a_vguna, a_vguns"
        SQLCum = SQLCum & " FROM " & KUL.TFRM & "cari"
        SQLCum = SQLCum & " WHERE a_id=" & CariID
        Data = SQL_TABLO(SQLCum, "T", False, False, False)

        Select Case XTUR
            Case 33 : ISLEM_TARIH = DateAdd(DateInterval.Day, NULN(Data, 0, "a_vguns"), TTAR.TARIH)
                ' The combo text is matched against the same translated strings that Load added.
                ' If the text matches none of them, FaturaTur stays 0.
                Select Case ComboBox2.Text
                    Case Sozlukde_Bul("Fatura", L_LISAN) : FaturaTur = 11 : FaturaNo = X_Belge_No(FaturaTur)
                    Case Sozlukde_Bul("İrsaliye", L_LISAN) : FaturaTur = 41 : FaturaNo = X_Belge_No(FaturaTur)
                    Case Sozlukde_Bul("Fiş", L_LISAN) : FaturaTur = 70 : FaturaNo = X_Belge_No(FaturaTur)
                End Select

            Case 34 : ISLEM_TARIH = DateAdd(DateInterval.Day, NULN(Data, 0, "a_vguna"), TTAR.TARIH)
                Select Case ComboBox2.Text
                    Case Sozlukde_Bul("Fatura", L_LISAN) : FaturaTur = 17
                    Case Sozlukde_Bul("İrsaliye", L_LISAN) : FaturaTur = 43
                    Case Sozlukde_Bul("Fiş", L_LISAN) : FaturaTur = 71
                End Select
        End Select

        Dim XFatura As New X_Fatura
        Dim VDetay As New X_Fatura.Veri_Detay

        XFatura.Fatura_Baslik.Fatura_Turu = FaturaTur
        XFatura.Fatura_Baslik.Acik_Kapali = "A"
        XFatura.Fatura_Baslik.Aciklaması = Tmetin1.Metin.Text
        XFatura.Fatura_Baslik.Adres_Id = 0
        XFatura.Fatura_Baslik.Belge_Nosu = FaturaNo
        XFatura.Fatura_Baslik.Cari_Id = CariID
        XFatura.Fatura_Baslik.Cikti_Turu = "E"
        XFatura.Fatura_Baslik.Depo_Id = NULN(GelenDGV, 0, "a_ambar_id")
        XFatura.Fatura_Baslik.Depo_Id_Ters = 0
        XFatura.Fatura_Baslik.Doviz_Id = 0
        XFatura.Fatura_Baslik.Doviz_Kuru = 1
        XFatura.Fatura_Baslik.Fatura_Baglantisi = 0
        ' These fields are copied from the account row. If the account is not found, NULA reads
        ' row 0 of an empty table.
        XFatura.Fatura_Baslik.Fatura_Cari_Adi = NULA(Data, 0, "a_adi")
        XFatura.Fatura_Baslik.Fatura_Cari_AdresSat1 = NULA(Data, 0, "a_fadres1")
        XFatura.Fatura_Baslik.Fatura_Cari_AdresSat2 = NULA(Data, 0, "a_fadres2")
        XFatura.Fatura_Baslik.Fatura_Cari_VergiDairesi = NULA(Data, 0, "a_vd")
        XFatura.Fatura_Baslik.Fatura_Cari_VergiNo = NULA(Data, 0, "a_vn")
        XFatura.Fatura_Baslik.Fatura_Grup_Turu = 0
        XFatura.Fatura_Baslik.Fiyat_Listesi_Id = 0
        XFatura.Fatura_Baslik.Genel_Iskontosu = 0
        XFatura.Fatura_Baslik.Irsaliye_Nosu = ""
        XFatura.Fatura_Baslik.Irsaliye_Tarihi = TTAR.TARIH
        XFatura.Fatura_Baslik.Islem_Nosu = ""
        XFatura.Fatura_Baslik.Islem_Yeri = "FATURA"
        XFatura.Fatura_Baslik.Islem_Yeri_Id = 0
        XFatura.Fatura_Baslik.Islem_Yeri_Tur = FaturaTur
        XFatura.Fatura_Baslik.Kapama_Taksit_Sayisi = 0
        XFatura.Fatura_Baslik.Kapama_Turu = 1
        XFatura.Fatura_Baslik.Kapama_Yeri = 0
        XFatura.Fatura_Baslik.Kdv_Tevkifat_Orani = 0
        XFatura.Fatura_Baslik.Komisyon_Tutari = 0
        XFatura.Fatura_Baslik.Ozel_Iletisim_Vergi_Orani = 0
        XFatura.Fatura_Baslik.Komisyon_Tutari = 0
        XFatura.Fatura_Baslik.Personel_Id = 0
        XFatura.Fatura_Baslik.Puan_Kapama_Taksit_Sayisi = 0
        XFatura.Fatura_Baslik.Puan_Kapama_Turu = 0
        XFatura.Fatura_Baslik.Puan_Kapama_Yeri = 0
        XFatura.Fatura_Baslik.Siparis_Nosu = ""
        XFatura.Fatura_Baslik.Sube_Id = NULN(GelenDGV, 0, "a_sube_id")
        XFatura.Fatura_Baslik.Tarihi = TTAR.TARIH
        XFatura.Fatura_Baslik.Vade_Tarihi = ISLEM_TARIH.ToString()
        XFatura.Fatura_Baslik.Vardiya_Id = 0

        For I = 0 To GelenDGV.Rows.Count - 1
            VDetay = New X_Fatura.Veri_Detay
            ' Every line takes the depot of its own staged row.
            VDetay.Depo_Id = NULN(GelenDGV, I, "a_ambar_id")
            VDetay.Fatura_Cikti = "E"
            VDetay.Fatura_Fiyat = NULD(GelenDGV, I, "a_brmfiy")
            VDetay.Masref_Merkezi = 0
            VDetay.Masref_Yeri = 0
            VDetay.Satir_Aciklamasi = NULA(GelenDGV, I, "s_adi")
            VDetay.Satir_Doviz_Id = NULN(GelenDGV, I, "a_did")
            VDetay.Satir_Doviz_Kuru = NULD(GelenDGV, I, "a_dkur")
            VDetay.Satir_Durum_Tarihi = TTAR.TARIH
            VDetay.Satir_Durumu = ""
            VDetay.Satir_Genel_İskonto_Orani = NULD(GelenDGV, I, "a_gsisko")
            VDetay.Satir_Genel_İskonto_Tutari = 0
            VDetay.Satir_Iskonto_1_Oran = NULD(GelenDGV, I, "a_isk")
            VDetay.Satir_Iskonto_2_Oran = NULD(GelenDGV, I, "a_isk1")
            VDetay.Satir_Iskonto_3_Oran = NULD(GelenDGV, I, "a_isk2")
            VDetay.Satir_Iskonto_4_Oran = NULD(GelenDGV, I, "a_isk3")
            VDetay.Satir_Iskonto_5_Oran = NULD(GelenDGV, I, "a_isk4")
            VDetay.Satir_Iskonto_6_Oran = NULD(GelenDGV, I, "a_isk5")
            VDetay.Satir_Islem_Birim_Fiyati = NULD(GelenDGV, I, "a_brmfiy")
            VDetay.Satir_Islem_Birim_Miktari = NULD(GelenDGV, I, "a_sevk")
            VDetay.Satir_Islem_Birimi = "ADET"
            VDetay.Satir_Kdv_Orani = NULD(GelenDGV, I, "a_sakdvor")
            VDetay.Satir_Ozel_Iletisim_Vergi_Orani = 0
            VDetay.Satir_Ozel_Tuketim_Vergisi_Orani = 0
            VDetay.Satir_Personel_Id = 1
            VDetay.Stok_Id = NULN(GelenDGV, I, "a_stok_id")
            VDetay.Siparis_Turu = NULN(GelenDGV, I, "a_tur")
            VDetay.Siparis_Id = NULN(GelenDGV, I, "a_id")
            VDetay.Siparis_Sira = NULN(GelenDGV, I, "a_sira")
            VDetay.Satir_Sira_No = NULN(GelenDGV, I, "a_sirano")
            VDetay.Satir_Bagli_Satir_Id = NULN(GelenDGV, I, "a_refsira")
            ' Lines go through Fatura_Satir_Ekle rather than being added to the collection
            ' directly.
            XFatura.Fatura_Satir_Ekle(VDetay)
            SRSAK += 1
        Next
        If SRSAK > 0 Then
            ' As in On_Satis_Kes, an id of 0 shows Hata_text and skips Fatura_Onayla.
            FaturaID = XFatura.Fatura_Ekle()
            If FaturaID = 0 Then
                MKUTU("Hata : " & XFatura.Hata_text, "T", "Uyarı")
                Exit Sub
            Else
                XFatura.Fatura_Onayla()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moving to another column or row opens the cell editor at once, so the user can type into
    ''' a_sevk without clicking first.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Call sat_sut_degisti()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Call sat_sut_degisti()
    End Sub

    ''' <summary>
    ''' Only ShowEditor does any work here. Any exception it throws is caught and ignored, so a
    ''' failed editor open does not interrupt navigation.
    ''' </summary>
    Public Sub sat_sut_degisti()
        Dim Sutun1 As Integer = 0
        Dim SActSutun As Integer = 0
        Dim SutunKod As String = ""
        Try
            XGrid1.GridView1.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs while a cell value is changing. For lines with a_reftip "A", editing a_sevk opens
    ''' STOK_RBK_GC_Y instead of accepting typed input. For lines with "T", the editor is closed.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanging(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanging
        Dim StokKod As String = "", Sira As Integer = 0, SatirNo As Integer = 0, I As Integer = 0, Toplam As Double = 0
        StokKod = e.Column.Name
        ' The row is taken from Sec_Sat, not from the event arguments.
        Sira = XGrid1.Sec_Sat()
        If XGrid1.X_NULA(Sira, "a_reftip") = "A" Then
            If StokKod = "a_sevk" Then
                Dim STR_P As New STOK_RBK_GC_Y
                STR_P.EvrakID = XGrid1.X_NULN(Sira, "a_id")
                STR_P.EvrakTur = XGrid1.X_NULN(Sira, "a_tur")
                STR_P.RefSira = XGrid1.X_NULN(Sira, "a_sira")
                STR_P.StokID = XGrid1.X_NULN(Sira, "a_stok_id")
                STR_P.ShowDialog()
                ' Only a dialog Tag of "1" applies the dialog's quantities; any other Tag leaves
                ' the grid as it was.
                If STR_P.Tag = "1" Then
                    For I = 0 To STR_P.DGV1.Rows.Count - 1
                        ' Each nonzero dialog row is matched to grid rows on a_id, a_tur and
                        ' a_sira. The matching rows get their a_sevk under SW, and the values are
                        ' added into Toplam.
                        If NULN(STR_P.DGV1, I, "a_sevk") <> 0 Then
                            For SatirNo = 0 To XGrid1.Rows.Count - 1
                                If NULN(STR_P.DGV1, I, "a_id") = NULN(XGrid1, SatirNo, "a_id") Then
                                    If NULN(STR_P.DGV1, I, "a_tur") = NULN(XGrid1, SatirNo, "a_tur") Then
                                        If NULN(STR_P.DGV1, I, "a_sira") = NULN(XGrid1, SatirNo, "a_sira") Then
                                            SW = True
                                            XGrid1.GridView1.SetRowCellValue(SatirNo, "a_sevk", NULD(STR_P.DGV1, I, "a_sevk"))
                                            Toplam += NULD(STR_P.DGV1, I, "a_sevk")
                                            SW = False
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    Next
                    ' The total of the applied quantities goes into the row being edited. For
                    ' example, dialog quantities of 2 and 3 give that row 5.
                    XGrid1.GridView1.SetRowCellValue(Sira, "a_sevk", Toplam)
                End If
                Exit Sub
            End If
        End If

        ' Any change on a "T" line closes the editor, so typed values are not kept there. Other
        ' a_reftip values fall through unchanged.
        If XGrid1.X_NULA(Sira, "a_reftip") = "T" Then
            XGrid1.GridView1.HideEditor()
            Exit Sub
        End If

    End Sub
End Class
