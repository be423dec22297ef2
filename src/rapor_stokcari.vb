' Builds a stock-by-customer movement report: it picks up filter choices from the form's controls,
' runs one aggregated query over stock movement lines, and binds the result to XGrid1. The Load
' handler fills every filter control and lays out the grid columns, and Button2 turns those
' controls into SQL. Its result is kept in the DAT field, which the print handler reuses. From the
' grid the user can queue SMS rows for the listed customers, open a customer card, or turn
' selected rows into one order for a customer chosen through SimpleButton1. Changes of the focused
' grid row or column refresh the shared stock movement form held in genel.F_STOKHRK while it is
' visible.
Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' A report form: filter controls on top, result grid below, with action buttons that work on the
''' grid's rows.
''' </summary>
Public Class rapor_stokcari
    ''' <summary>
    ''' Holds the last query result from Button2_Click so Button1_Click can send the same rows to
    ''' the printed report.
    ''' </summary>
    Dim DAT As DataTable
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Prepares every filter control and the grid before the user can run the query; it fills each
    ''' list from its own table using the KUL.tfrm table prefix.
    ''' </summary>
    Private Sub rapor_stokcari_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim Tablo1 As New DataTable
        Dim SAY As Int64 = 0

        ' Calis and Birlikte are set before Calistir so the group selector starts up with those
        ' settings.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

        SQL = ""
        SQL = "Select a_id, a_adi"
        SQL += " From " & KUL.tfrm & "stok_oznitelik"
        SQL += " Order By a_adi"
        Tablo1 = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        ' Stock attribute list keyed by a_id; Button2 reads the checked IDs from it to filter
        ' stocks by attribute.
        CbMs2.Ekle_Data(Tablo1, "a_id", "a_adi", False)


        ' Each column's field name matches a column alias produced by Button2's query, which is
        ' how the DataTable columns land in the grid.
        Dim FONTK As New Font("Arial", 8, FontStyle.Bold)

        'Grid tasarimini ayarla
        XGrid1.X_Kolon_Ekle("T", 0, "Depo Adı", "Depo_Adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 1, "Cari Kodu", "Cari_Kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 2, "Cari Adı", "Cari_Adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 3, "Ev Telefonu", "Cari_Tel", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 4, "Cep Telefonu", "Cari_Gsm", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 5, "Hesap Türü", "Cari_Tur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 6, "Stok Kodu", "Stok_Kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 7, "Stok Adı", "Stok_Adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        ' Quantity and amount columns take the numeric format "##,##0.#0"; the text columns above
        ' and below them use empty format arguments.
        XGrid1.X_Kolon_Ekle("T", 8, "Satış Miktar", "Satis_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 9, "Satış İade Miktar", "S_Iade_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 10, "Satış Net Miktar", "S_Net_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 11, "Satış Tutar", "Satis_Tutar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 12, "Satış İade Tutar", "S_Iade_Tutar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 13, "Satış Net Tutar", "S_Net_Tutar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 14, "Alış Miktar", "Alim_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 15, "Alış İade Miktar", "A_Iade_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 16, "Alış Net Miktar", "A_Net_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 17, "Alış Tutar", "Alim_Tutar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 18, "Alış İade Tutar", "A_Iade_Tutar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 19, "Alış Net Tutar", "A_Net_Tutar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 20, "Stok Grup 1", "Stok_Grup1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 21, "Yazar Adı", "YAzar_Adi", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 22, "Stok Grup 2", "Stok_Grup2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 23, "Stok Grup 3", "Stok_Grup3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 24, "Stok Grup 4", "Stok_Grup4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 25, "Stok Grup 5", "Stok_Grup5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 26, "Stok Grup 6", "Stok_Grup6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 27, "Yayın Evi", "Yayin_Evi", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        ' Stok_ID is read back from the focused row by Sat_Sut_Degisim and SimpleButton3 to drive
        ' the stock movement form.
        XGrid1.X_Kolon_Ekle("T", 28, "Stok ID", "Stok_ID", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)
        XGrid1.X_Kolon_Ekle("T", 29, "Hesap Grubu", "Cari_Grup", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FONTK)


        ' Runs after all columns are added so the saved design is applied to the complete column
        ' set.
        XGrid1.X_Tasarim_Yukle()

        ' The branch selector filled here decides the branch condition in Button2's WHERE clause.
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        ' Both ends of the date range start at the same date TTAR.TARIH, so the first query covers
        ' a single day unless the user widens it.
        Ttextbox1.TextBox1.Text = TTAR.TARIH
        Ttextbox2.TextBox1.Text = TTAR.TARIH
        ' Pressing Enter moves from the start date to the end date, then to the stock lookup.
        Ttextbox1.ENT_GIT = Ttextbox2
        Ttextbox2.ENT_GIT = HL_Stok1
        ' Lookup headings are looked up through Sozlukde_Bul in the current language.
        HL_Stok1.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Stok Kodu", eyazdll4.L_LISAN)
        HL_Stok1.T_BASLIK.Tag = "STOK_Y"
        HL_Yazar.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Yazar Kodu", eyazdll4.L_LISAN)
        HL_Yazar.T_BASLIK.Tag = "YAZAR_Y"
        ' Pressing Enter in the author or publisher lookup goes to Button2, so the query runs
        ' straight from the last filter.
        HL_Yazar.T_ENT_GIT = Button2

        HL_Yayinevi.T_BASLIK.Text = eyazdll4.Sozlukde_Bul("Yayın Evi", eyazdll4.L_LISAN)
        HL_Yayinevi.T_BASLIK.Tag = "YAYIN_EVI_Y"
        HL_Yayinevi.T_ENT_GIT = Button2

        'cari hesap türü
        SQL = ""
        ' Customer account types; the list starts with XL_Tumu, which Button2 treats as no filter
        ' on CR.a_htur.
        SQL = "Select a_adi"
        SQL += " FROM " & KUL.tfrm & "cariht"
        SQL += " ORDER BY a_adi"
        TABLO = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(XL_Tumu)
        For SAY = 0 To TABLO.Rows.Count - 1
            ComboBox2.Items.Add(eyazdll4.NULA(TABLO, SAY, "a_adi"))
        Next
        ' Selecting item 0 makes XL_Tumu the starting value, so the type filter is off until the
        ' user picks a real type.
        ComboBox2.SelectedIndex = 0


        'cari hesap grupları
        SQL = ""
        ' Customer account groups, filled the same way as the type list; XL_Tumu again means no
        ' filter on CR.a_hgrp.
        SQL = "Select a_adi"
        SQL += " FROM " & KUL.tfrm & "carihg"
        SQL += " ORDER BY a_adi"

        TABLO = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu)
        For SAY = 0 To TABLO.Rows.Count - 1
            ComboBox3.Items.Add(eyazdll4.NULA(TABLO, SAY, "a_adi"))
        Next

        ComboBox3.SelectedIndex = 0

        ' The author and publisher panel only appears when PRM_Faliyet equals the looked-up "Kitap
        ' Kırtasiye" text; otherwise it keeps its designed visibility.
        If KUL.PRM_Faliyet = eyazdll4.Sozlukde_Bul("Kitap Kırtasiye", eyazdll4.L_LISAN) Then
            PNL_YazarYayin.Visible = True
        End If

        'depolar
        Dim TAB As New DataTable
        ' Depots keyed by a_id; Button2 adds the depot filter only when at least one depot is
        ' selected.
        SQL = "Select a_id, a_kod, a_adi"
        SQL += " From " & KUL.tfrm & "ambar"
        SQL += " Order By a_adi"
        TAB = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
        CbM_Depo.Ekle_Data(TAB, "a_id", "a_adi", True)

        ' Each entry starts with the number that SimpleButton2 reads with Val, so "33 Alınan
        ' Sipariş" yields 33 and chooses the order kind and which net quantity is used.
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("33 Alınan Sipariş")
        ComboBox4.Items.Add("34 Verilen Sipariş")

        ComboBox4.SelectedIndex = 0
        Me.Location = New System.Drawing.Point(0, 0)


        ' Called last, after all controls and lists are filled.
        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Builds and runs the report query from the current filters, binds it to the grid, and keeps
    ''' it in DAT.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim SAY As Int64
        Dim TOP_BOR As Double
        Dim TOP_ALA As Double
        Dim SeciliOzellik As String = ""
        ' Comma-separated attribute IDs, or an empty string when none are checked, which skips the
        ' attribute filter.
        SeciliOzellik = CbMs2.X_Secilenler("ID")

        ' At least one of stock, group 1, author, publisher, group 5 or group 6 must be set;
        ' groups 2 to 4, attributes, depots, branch and customer filters alone do not count.
        If Val(HL_Stok1.T_Kod.Tag) = 0 And SGruplar1.G1.Text = XL_Tumu And Val(HL_Yazar.T_Kod.Tag) = 0 And Val(HL_Yayinevi.T_Kod.Tag) = 0 And TextBox8.Text = "" And TextBox9.Text = "" Then
            If KUL.PRM_Faliyet = eyazdll4.Sozlukde_Bul("Kitap Kırtasiye", eyazdll4.L_LISAN) Then
                eyazdll4.SORU("Uyarı", "Sorgu Kriterleri boş olamaz. Stok, Grup, Yazar veya Yayın evi seçilmelidir.", "T")
            Else
                eyazdll4.SORU("Uyarı", "Sorgu Kriterleri boş olamaz. Stok veya Grup seçilmelidir.", "T")
            End If
            HL_Stok1.Focus()
            Exit Sub
        End If

        ' FARE is called with 1 here and with 0 at the end, around the query; Button2 is also
        ' disabled while the query runs.
        eyazdll4.FARE(Me, 1)
        Button2.Enabled = False
        SQL = ""
        ' Outer query: sums the inner per-type rows into one row per depot, stock and customer,
        ' and derives each net figure as the total minus the matching return.
        SQL += " SELECT "
        SQL += " Depo_Adi , Stok_ID , Stok_Kod ,Stok_Adi , Stok_Grup1 ,Stok_Grup2 , Stok_Grup3 ,Stok_Grup4 , Stok_Grup5 , Stok_Grup6 , "
        SQL += " Cari_Kod, Cari_Adi , Cari_Tel ,Cari_GSM, Cari_Tur, Cari_Grup , "
        SQL += " SUM(SATMiktar) AS Satis_Miktar  ,"
        SQL += " SUM(SATTutar) AS Satis_Tutar , "
        SQL += " SUM(SATIADEMiktar) AS S_Iade_Miktar,"
        SQL += " SUM(SATIADETutar) AS S_Iade_Tutar , "
        SQL += " SUM(ALMiktar) AS Alim_Miktar ,"
        SQL += " SUM(ALTutar) AS Alim_Tutar,"
        SQL += " SUM(ALIADEMiktar) As A_Iade_Miktar,"
        SQL += " SUM(ALIADETutar) AS A_Iade_Tutar ,"
        SQL += " SUM(SATMiktar - SATIADEMiktar ) AS S_Net_Miktar  ,"
        SQL += " SUM(SATTutar - SATIADETutar) AS S_Net_Tutar , "
        SQL += " SUM(ALMiktar - ALIADEMiktar) AS A_Net_Miktar ,"
        SQL += " SUM(ALTutar - ALIADETutar) AS A_Net_Tutar,"
        SQL += " Yazar_Adi,"
        SQL += " Yayin_Evi"
        SQL += " FROM "
        ' Inner query: the CASE expressions sit inside a grouping that includes SH.a_fattur, so
        ' each inner row belongs to one type code and lands its sums in exactly one of the four
        ' column pairs.
        SQL += " (SELECT        "
        SQL += "  DP.a_adi AS Depo_Adi, "
        SQL += "  STK.a_kod AS Stok_Kod, "
        SQL += "  STK.a_adi AS Stok_Adi, "
        SQL += "  STK.a_grup1 AS Stok_Grup1,STK.a_grup2 AS Stok_Grup2, STK.a_grup3 AS Stok_Grup3, "
        SQL += "  STK.a_grup4 AS Stok_Grup4, STK.a_grup5 AS Stok_Grup5, STK.a_grup6 AS Stok_Grup6, "
        SQL += "  STK.a_id AS Stok_ID, "
        SQL += "  CR.a_kod AS Cari_Kod,  CR.a_adi AS Cari_Adi, "
        SQL += "  CR.a_ftel AS Cari_Tel, CR.a_fgsm AS Cari_Gsm, "
        SQL += "  CR.a_htur AS Cari_Tur, CR.a_hgrp AS Cari_Grup ,"
        ' Type-code lists pick the bucket: a row whose a_fattur is in this list adds a_mik and
        ' a_tutar to SATMiktar and SATTutar, and the other three columns get 0.
        SQL += "  CASE WHEN SH.a_fattur IN (10,11,14,15,16,40,41,42,70,75,96) THEN SUM (SH.a_mik)   ELSE 0 END AS SATMiktar,"
        SQL += "  CASE WHEN SH.a_fattur IN (10,11,14,15,16,40,41,42,70,75,96) THEN SUM (SH.a_tutar) ELSE 0 END AS SATTutar,"
        SQL += "  CASE WHEN SH.a_fattur IN (12,13,94,95) THEN  SUM (SH.a_mik) ELSE 0 END  AS SATIADEMiktar,"
        SQL += "  CASE WHEN SH.a_fattur IN (12,13,94,95) THEN SUM (SH.a_tutar) ELSE 0 END AS SATIADETutar,"
        SQL += "  CASE WHEN SH.a_fattur IN (17,18,19,21,22,43,44,54,71,87,88,98) THEN SUM (SH.a_mik)   ELSE 0 END AS ALMiktar,"
        SQL += "  CASE WHEN SH.a_fattur IN (17,18,19,21,22,43,44,54,71,87,88,98) THEN SUM (SH.a_tutar) ELSE 0 END AS ALTutar,"
        SQL += "  CASE WHEN SH.a_fattur IN (20,69) THEN SUM (SH.a_mik) ELSE 0 END  AS ALIADEMiktar,"
        SQL += "  CASE WHEN SH.a_fattur IN (20,69) THEN SUM (SH.a_tutar) ELSE 0 END AS ALIADETutar,"
        SQL += "  YAZ.a_adi AS Yazar_Adi,"
        SQL += "  YAY.a_adi AS Yayin_Evi"
        SQL += "  FROM "
        ' Movement, customer, depot and stock are inner joins, so a line missing any of them is
        ' dropped; author and publisher are left joins, so stocks without them still appear with
        ' empty names.
        SQL += "  tbl_001_01_stkhdet AS SH INNER JOIN"
        SQL += "  tbl_001_cari AS CR ON SH.a_cari_id = CR.a_id INNER JOIN"
        SQL += "  tbl_001_ambar AS DP ON SH.a_ambar_id = DP.a_id INNER JOIN"
        SQL += "  tbl_001_stok AS STK ON SH.a_stok_id = STK.a_id LEFT OUTER JOIN"
        SQL += "  tbl_001_yazar AS YAZ ON STK.a_yazar = YAZ.a_id LEFT OUTER JOIN"
        SQL += "  tbl_001_yayinevi AS YAY ON STK.a_yayinevi = YAY.a_id"
        ' Inclusive date range from the two TarihUk values, embedded as quoted N'' literals.
        SQL += " WHERE (SH.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "') "
        ' With branches selected, lines of those branches plus lines with no branch are included;
        ' with none selected, only lines with no branch are included.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL += " AND (SH.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR SH.a_sube_id IS NULL )"
        Else
            SQL += " AND (SH.a_sube_id IS NULL)"
        End If

        If Val(HL_Stok1.T_Kod.Tag) <> 0 Then SQL += " AND (SH.a_stok_id = " & Val(HL_Stok1.T_Kod.Tag) & ") "
        ' Group text is compared exactly, with each single quote doubled so the value stays one
        ' string literal; XL_Tumu means that level is not filtered.
        If SGruplar1.G1.Text <> XL_Tumu Then SQL += " AND (STK.a_grup1 = N'" & Replace(SGruplar1.G1.Text, "'", "''") & "')"
        If SGruplar1.G2.Text <> XL_Tumu Then SQL += " AND (STK.a_grup2 = N'" & Replace(SGruplar1.G2.Text, "'", "''") & "')"
        If SGruplar1.G3.Text <> XL_Tumu Then SQL += " AND (STK.a_grup3 = N'" & Replace(SGruplar1.G3.Text, "'", "''") & "')"
        If SGruplar1.G4.Text <> XL_Tumu Then SQL += " AND (STK.a_grup4 = N'" & Replace(SGruplar1.G4.Text, "'", "''") & "')"
        ' Groups 5 and 6 come from free text boxes, where an empty box rather than XL_Tumu turns
        ' the filter off.
        If TextBox8.Text <> "" Then SQL += " AND (STK.a_grup5 =N'" & Replace(TextBox8.Text, "'", "''") & "')"
        If TextBox9.Text <> "" Then SQL += " AND (STK.a_grup6 =N'" & Replace(TextBox9.Text, "'", "''") & "')"
        If SeciliOzellik <> "" Then
            ' A stock passes if it has at least one of the checked attribute IDs; the subquery
            ' groups by a_stok_id so each stock is listed once.
            SQL += " AND STK.a_id IN(Select a_stok_id FROM " & KUL.tfrm & "stok_oznitelikveri WHERE  (a_nit_id IN (" & SeciliOzellik & ")) GROUP BY a_stok_id) "
        End If

        ' Filtering on YAZ.a_id drops stocks without an author once an author is chosen, because
        ' their left-joined author ID is NULL.
        If Val(HL_Yazar.T_Kod.Tag) <> 0 Then SQL += " AND (YAZ.a_id = " & Val(HL_Yazar.T_Kod.Tag) & ")"
        If Val(HL_Yayinevi.T_Kod.Tag) <> 0 Then SQL += " AND (STK.a_yayinevi = " & Val(HL_Yayinevi.T_Kod.Tag) & ")"
        If ComboBox2.Text <> XL_Tumu Then SQL += " AND (CR.a_htur = N'" & Replace(ComboBox2.Text, "'", "''") & "')"
        If ComboBox3.Text <> XL_Tumu Then SQL += " AND (CR.a_hgrp = N'" & Replace(ComboBox3.Text, "'", "''") & "')"
        ' This fixed list is exactly the union of the four CASE lists (29 codes), so every fetched
        ' line counts toward one of the sales, sales return, purchase or purchase return columns.
        SQL += " AND (SH.a_fattur IN (40, 11, 41, 20, 42, 69, 75, 96, 10, 70, 16, 14, 15,17, 54, 43, 21, 18, 19, 71, 88, 44, 98, 22, 87, 94, 12, 95, 13)) "
        ' Unlike the branch filter, no depot selection means all depots.
        If CbM_Depo.X_Secilenler("ID") <> "" Then SQL += " AND (SH.a_ambar_id IN( " & CbM_Depo.X_Secilenler("ID") & "))"
        ' The inner grouping includes SH.a_fattur; without it the CASE over SUM could not split
        ' sums by type code.
        SQL += " GROUP BY"
        SQL += " DP.a_adi, CR.a_kod, CR.a_adi, CR.a_ftel, CR.a_fgsm, CR.a_htur, STK.a_kod, STK.a_adi, STK.a_grup1, YAZ.a_adi, YAY.a_adi, STK.a_grup2, STK.a_grup3, "
        SQL += " STK.a_grup4, STK.a_grup5, STK.a_grup6, STK.a_id , SH.a_fattur , CR.a_hgrp ) AS RP "
        ' Example: a stock with a type-10 line of 5 and a type-12 line of 2 gives two inner rows,
        ' (5, 0) and (0, 2); this grouping merges them into Satis_Miktar 5, S_Iade_Miktar 2,
        ' S_Net_Miktar 3.
        SQL += "GROUP BY   Depo_Adi , Stok_ID , Stok_Kod ,Stok_Adi , Stok_Grup1 ,Stok_Grup2 , Stok_Grup3 ,Stok_Grup4 , Stok_Grup5 , Stok_Grup6 , "
        SQL += "Cari_Kod, Cari_Adi , Cari_Tel ,Cari_GSM, Yazar_Adi, Yayin_Evi, Cari_Tur, Cari_Grup "
        ' The longer prefix tbl_001_01_ must be replaced first; if tbl_001_ went first,
        ' tbl_001_01_stkhdet would become the KUL.tfrm prefix followed by "01_stkhdet".
        SQL = Replace(SQL, "tbl_001_01_", KUL.tper)
        SQL = Replace(SQL, "tbl_001_", KUL.tfrm)

        ' Storing into the DAT field lets Button1 print exactly what the grid now shows.
        DAT = eyazdll4.SQL_TABLO(SQL, "TABLO", False, False, False)
        XGrid1.DataSource = DAT

        TOP_BOR = 0
        TOP_ALA = 0


        ' Calls FARE with 0 and enables Button2 again only on this normal path.
        eyazdll4.FARE(Me, 0)
        Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' Opens the report viewer in the main MDI window, using the file r_stokcari.frx and DAT as its
    ''' data, so it shows the last query's rows.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim F_YAZDIR As New FR_Goster
        F_YAZDIR.R_TUR = "DATA"
        F_YAZDIR.R_DOSYA = "r_stokcari.frx"
        F_YAZDIR.R_VERI = DAT
        F_YAZDIR.R_SQL = ""
        F_YAZDIR.MdiParent = genel.F_ANA
        F_YAZDIR.Show()
        eyazdll4.FARE(Me, 0)
        Ttextbox1.Focus()
        eyazdll4.FARE(Me, 0)
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Enter (character 13) moves focus to the author lookup and is marked handled so the key goes
    ''' no further.
    ''' </summary>
    Private Sub D_Combo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then
            HL_Yazar.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes one row per grid line into the SMS queue table for the current user.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim SAY As Int32 = 0
        Dim SQL As String = ""
        For SAY = 0 To XGrid1.RowCount - 1
            ' Only rows with a non-empty mobile number, name and code are queued; the others are
            ' skipped silently.
            If XGrid1.X_NULA(SAY, "Cari_Gsm") <> "" And XGrid1.X_NULA(SAY, "Cari_Adi") <> "" And XGrid1.X_NULA(SAY, "Cari_Kod") <> "" Then
                SQL = ""
                ' This table name is used as written, without the KUL.tfrm prefix that the report
                ' tables get.
                SQL = "INSERT INTO tbl_smsgon"
                SQL += " (a_kulid, a_kod, a_adi, a_gsm)"
                ' Only the digits are kept. For
                ' example, "0532 123 45 67" is stored as 05321234567.
                SQL += " VALUES (" & KUL.KOD & ", N'" & Replace(XGrid1.X_NULA(SAY, "Cari_Kod"), "'", "''") & "', N'" & Replace(XGrid1.X_NULA(SAY, "Cari_Adi"), "'", "''") & "', N'" & New String(CStr(XGrid1.X_NULA(SAY, "Cari_Gsm")).Where(Function(c As Char) c >= "0"c AndAlso c <= "9"c).ToArray()) & "')"

                ' Each qualifying row runs its own INSERT, so a customer appearing on several grid
                ' rows, for example once per depot or per stock, is queued several times.
                eyazdll4.SQL_KOS(SQL)
            End If

        Next

        ' The confirmation shows after the loop even when no row qualified.
        eyazdll4.MKUTU("SMS Mesajlarınız oluşturuldu. SMS Modülünden gönderebilirsiniz.", "T", "Bilgi")

    End Sub

    ''' <summary>
    ''' Opens the customer card for the double-clicked row's customer code.
    ''' </summary>
    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        Dim CK As String = ""
        ' If reading the selected row fails, the code is treated as empty and no form opens.
        Try
            CK = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "Cari_Kod")
        Catch ex As Exception
            CK = ""
        End Try

        If CK <> "" Then

            ' Calls the card's own handlers in order: load, then new-record mode, then the code is
            ' put into TextBox1 before B_BUL_Click so the search finds that customer.
            Dim FRM As New CARI
            FRM.CARI_Load(sender, e)
            FRM.S_Ekle_Click(sender, e)
            FRM.TextBox1.Text = CK
            FRM.B_BUL_Click(sender, e)
            FRM.TextBox1.Focus()
            FRM.Tag = "YAPMA"
            FRM.Show()

        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick a group 5 value in a dialog and writes the result into TextBox8, which
    ''' Button2 uses as a filter.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim F_BUL As New STOK_GRUP5
        ' KOD is cleared first, so if the dialog returns no code the text box is emptied and the
        ' group 5 filter turns off.
        F_BUL.KOD = ""


        F_BUL.ShowDialog()
        TextBox8.Text = F_BUL.KOD
        F_BUL.Dispose()
        TextBox8.Focus()
    End Sub

    ''' <summary>
    ''' Same flow as Button4 for group 6 into TextBox9, with HangiForm set to "StokGrup6" before the
    ''' dialog opens.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim F_BUL As New STOK_GRUP6
        F_BUL.HangiForm = "StokGrup6"
        F_BUL.KOD = ""


        F_BUL.ShowDialog()
        TextBox9.Text = F_BUL.KOD
        F_BUL.Dispose()
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Chooses the customer for SimpleButton2's order and for the stock movement form: the ID goes
    ''' into Label12.Tag, and code plus name into its text.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim FORMX As New CARI_Y
        FORMX.ShowDialog()
        ' An empty KOD clears the tag to "", which Val reads as 0, so SimpleButton2 then refuses
        ' to save an order.
        If FORMX.KOD <> "" Then
            Label12.Tag = FORMX.ID
            Label12.Text = FORMX.KOD + " " + FORMX.ADI
        Else
            Label12.Tag = ""
            Label12.Text = ""
        End If
        FORMX.Dispose()
    End Sub

    ''' <summary>
    ''' Creates one order from the selected grid rows for the customer chosen via SimpleButton1,
    ''' into the user's current depot.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim SAY As Int64 = 0
        Dim IDNO As Int64 = 0
        Dim Ds1 As Int64 = 0
        Dim TABLO As New DataTable
        Dim X_SATIR As Int64 = 0
        Dim ILK As Int64 = 0
        Dim SB As New eyazdll4.STOK_BILGI
        Dim FSB As New eyaz.XCari.Cari_Kartlar
        Dim CL As Int64 = 0
        ' The checks run in order: customer chosen, user depot set, at least one row selected,
        ' customer record found; each failure shows a message and stops before FARE is called.
        If Val(Label12.Tag) = 0 Then
            MKUTU("Cari Hesap Seçilmeden Sipariş Kaydedilemez.", "T", "Bilgi")
            Exit Sub
        End If

        If KUL.ID_DEPO = 0 Then
            MKUTU("Kullanıcının Geçerli Deposu Seçilmemiş.", "T", "Bilgi")
            Exit Sub
        End If


        ' CL first counts the selected rows; it is reset below and then counts the order lines
        ' actually added.
        For SAY = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(SAY).Selected = True Then CL += 1
        Next

        If CL = 0 Then
            MKUTU("Stok Seçilmeden Sipariş Oluşturulamaz.", "T", "Bilgi")
            Exit Sub
        End If
        CL = 0
        ' Kayit_Bul_ID loads the customer record into FSB; its ID is used below as the order's
        ' customer.
        If FSB.Kayit_Bul_ID(Val(Label12.Tag)) = False Then

            MKUTU("Cari Hesap Seçilmeden Sipariş Kaydedilemez.", "T", "Bilgi")
            Exit Sub
        End If
        ' From here on, each exit path calls FARE with 0 again.
        eyazdll4.FARE(Me, 1)
        Dim SIPARISLER As New eyaz.X_Siparis

        ' Val takes the leading digits of the selected text, so only 33 or 34 set Mas_Tur; the
        ' same choice decides price, quantity and VAT for each line.
        Select Case Val(ComboBox4.Text)
            Case 33
                SIPARISLER.Siparis_Baslik.Mas_Tur = 33
            Case 34
                SIPARISLER.Siparis_Baslik.Mas_Tur = 34
        End Select

        SIPARISLER.Siparis_Baslik.Aciklamasi = "Oto Sipariş"
        SIPARISLER.Siparis_Baslik.Ambalaj_Sekli = ""
        SIPARISLER.Siparis_Baslik.Belge_Nosu = ""
        SIPARISLER.Siparis_Baslik.Bloke = 0
        SIPARISLER.Siparis_Baslik.Cari_Id = FSB.ID
        SIPARISLER.Siparis_Baslik.Cariye_Yansit = "H"
        SIPARISLER.Siparis_Baslik.Cikis_Depo_Id = 0
        SIPARISLER.Siparis_Baslik.Depo_Id = KUL.ID_DEPO
        SIPARISLER.Siparis_Baslik.Doviz_Id = 0
        SIPARISLER.Siparis_Baslik.Doviz_Kuru = 1
        SIPARISLER.Siparis_Baslik.Fiyat_Liste_Id = 0
        SIPARISLER.Siparis_Baslik.Gelen_Siparis = 0
        SIPARISLER.Siparis_Baslik.Genel_Iskonto_Yuzde = 0
        SIPARISLER.Siparis_Baslik.Islem_Nosu = ""
        SIPARISLER.Siparis_Baslik.Islem_Yer_Id = 0
        SIPARISLER.Siparis_Baslik.Islem_Yer_Tur = 0
        SIPARISLER.Siparis_Baslik.Islem_Yeri = "SİPARİS"
        SIPARISLER.Siparis_Baslik.Kayit_Tarihi = TTAR.TARIH
        SIPARISLER.Siparis_Baslik.Kdv_Tevkifat_Oran = 0
        SIPARISLER.Siparis_Baslik.Nakliye_Sekli = ""
        SIPARISLER.Siparis_Baslik.Odeme_Sekli = ""
        SIPARISLER.Siparis_Baslik.Sevkiyat_Sekli = ""
        SIPARISLER.Siparis_Baslik.Siparis_Alis_Turu = 0
        SIPARISLER.Siparis_Baslik.Stoga_Yansit = "H"
        SIPARISLER.Siparis_Baslik.Sube_Id = 0
        SIPARISLER.Siparis_Baslik.Teslim_Tarihi = TTAR.TARIH
        SIPARISLER.Siparis_Baslik.Vade_Tarihi = TTAR.TARIH
        SIPARISLER.Siparis_Baslik.Web_Onay = 0


        ' Each selected row is looked up by its stock code; rows whose code SB.BUL cannot find are
        ' skipped and do not add to CL.
        For SAY = 0 To XGrid1.RowCount - 1

            If XGrid1.Rows(SAY).Selected = True Then

                Dim Sipsatir As New eyaz.X_Siparis.Veri_SipDet
                SB = New eyazdll4.STOK_BILGI
                If SB.BUL(XGrid1.X_NULA(SAY, "Stok_Kod")) = True Then

                    Sipsatir.Aciklama = ""
                    Sipsatir.Asorti_Id = 0
                    Sipsatir.Asorti_Miktar = 0
                    Sipsatir.Atama_Tarihi = TTAR.TARIH
                    Sipsatir.Barkod = ""
                    Sipsatir.Bloke = 0
                    Sipsatir.Depo_Id = KUL.ID_DEPO
                    Sipsatir.Doviz_Id = 0
                    Sipsatir.Doviz_Kuru = 1
                    Sipsatir.Durum = ""
                    Sipsatir.Genel_Iskonto_Orani = 0
                    Sipsatir.Indirim = 0
                    Sipsatir.Iskonto_Orani = 0

                    Select Case Val(ComboBox4.Text)
                        Case 33
                            Sipsatir.Islem_Birim_Fiyati = SB.SKART.S06_sfiyat
                            ' For 33 the line uses the row's net sales quantity with the card's
                            ' sales price and sales VAT rate.
                            Sipsatir.Islem_Birim_Miktari = XGrid1.X_NULD(SAY, "S_Net_Miktar")
                            Sipsatir.Islem_Birimi = SB.SKART.S03_birim
                            Sipsatir.Kdv_Orani = SB.SKART.S08_sakdvor

                        Case 34
                            Sipsatir.Islem_Birim_Fiyati = SB.SKART.S05_afiyat
                            ' For 34 the line uses the row's net purchase quantity with the card's
                            ' purchase price and purchase VAT rate.
                            Sipsatir.Islem_Birim_Miktari = XGrid1.X_NULD(SAY, "A_Net_Miktar")
                            Sipsatir.Islem_Birimi = SB.SKART.S03_birim
                            Sipsatir.Kdv_Orani = SB.SKART.S07_alkdvor
                    End Select

                    Sipsatir.Ozellik_Diger = ""
                    Sipsatir.Ozellik_Ebat = ""
                    Sipsatir.Ozellik_Kagit = ""
                    Sipsatir.Ozellik_Keski = ""
                    Sipsatir.Ozellik_Musellit = ""
                    Sipsatir.Ozellik_Renk = ""
                    Sipsatir.Ozellik_Selefon = ""
                    Sipsatir.Ozellik_Yapistirma = ""
                    Sipsatir.Personel_Id = 0
                    Sipsatir.Recete_Id = 0
                    Sipsatir.Referans_Sira = 0
                    Sipsatir.Siparis_Tarihi = TTAR.TARIH
                    Sipsatir.Stok_Id = SB.SKART.S00_id
                    Sipsatir.Telefon = ""
                    ' Lines are collected in SIPARISLER and are only saved together by
                    ' Siparis_Ekle.
                    SIPARISLER.Siparis_Satir_Ekle(Sipsatir)
                    CL += 1

                End If
            End If
        Next

        ' CL is 0 when every selected row's stock code failed to resolve, so no order is saved.
        If CL > 0 Then
            ' Siparis_Ekle returning 0 is treated as failure, and Hata_text is shown.
            SAY = SIPARISLER.Siparis_Ekle
            If SAY = 0 Then
                eyazdll4.MKUTU("Hata : " & SIPARISLER.Hata_text, "T", "Uyarı")
                eyazdll4.FARE(Me, 0)
                Exit Sub
            End If
        Else
            eyazdll4.MKUTU("Seçilen Stoklar Bulunamadı, Sipariş Oluşturulamadı.", "T", "Bilgi")
            eyazdll4.FARE(Me, 0)
            Exit Sub
        End If

        eyazdll4.MKUTU(TTAR.TARIH & " Tarihli Sipariş Fişi Oluşturuldu. ", "T", "Bilgi")


        eyazdll4.FARE(Me, 0)
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

    ''' <summary>
    ''' Keeps the shared stock movement form in step with the focused grid row, but only while it is
    ''' visible.
    ''' </summary>
    Sub Sat_Sut_Degisim()
        If genel.F_STOKHRK.Visible Then
            ' Passes the focused row's stock, the customer from Label12.Tag (0 when none is
            ' chosen) and today's date, then reloads.
            genel.F_STOKHRK.Stok_ID = eyazdll4.NULN(XGrid1, XGrid1.X_Secili_Satir, "Stok_ID")
            genel.F_STOKHRK.Lbl_Stok.Text = eyazdll4.NULA(XGrid1, XGrid1.X_Secili_Satir, "Stok_Adi") + " Hareket Kayıtları"
            genel.F_STOKHRK.Cari_ID = Val(Label12.Tag)
            genel.F_STOKHRK.Tarih = eyazdll4.TTAR.TARIH
            genel.F_STOKHRK.FTUR = 0
            genel.F_STOKHRK.HareketBulGetir()
        End If
    End Sub

    ''' <summary>
    ''' Moving to another column also refreshes the movement form, even when the row stays the same.
    ''' </summary>
    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        Sat_Sut_Degisim()
    End Sub

    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        Sat_Sut_Degisim()
    End Sub

    ''' <summary>
    ''' Same values as Sat_Sut_Degisim, but it first makes the movement form visible, so this is how
    ''' it gets shown at all.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        genel.F_STOKHRK.Stok_ID = eyazdll4.NULN(XGrid1, XGrid1.X_Secili_Satir, "Stok_ID")
        genel.F_STOKHRK.Lbl_Stok.Text = eyazdll4.NULA(XGrid1, XGrid1.X_Secili_Satir, "Stok_Adi") + " Hareket Kayıtları"
        genel.F_STOKHRK.Cari_ID = Val(Label12.Tag)
        genel.F_STOKHRK.Tarih = eyazdll4.TTAR.TARIH
        genel.F_STOKHRK.FTUR = 0
        genel.F_STOKHRK.Visible = True
        genel.F_STOKHRK.HareketBulGetir()
    End Sub
End Class
