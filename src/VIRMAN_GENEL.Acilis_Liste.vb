' Lists, searches, deletes and starts new virman (cvirmanmas master with cvirmandet detail)
' records on a two-tab form. The load handler builds the XGrid1 columns, the search-field and
' search-criterion combo boxes, and the default date range. B_BUL_Click then turns those choices
' into one SELECT whose aliases match the grid's field names. The tab control refuses user-driven
' tab changes, so code must raise TAB_IZIN around any switch, as B_EKLE_Click does before starting
' a new record through B_YENI_Click. In ref_yardim, the row's REFTUR value picks a lookup dialog,
' and the result is written into the selected XGrid2 row.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports eyaz
Imports eyaz.eyazdll4
Partial Public Class VIRMAN_GENEL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SW is True only while ref_yardim writes REFID, KOD and ADI into an XGrid2 row, and it is set
    ''' back to False before Detay_Guncelle runs.
    ''' </summary>
    Public SW As Boolean
    ''' <summary>
    ''' Gate for TabControl1_Selecting: while False, every tab change is cancelled, including clicks
    ''' by the user.
    ''' </summary>
    Public TAB_IZIN As Boolean

    ''' <summary>
    ''' Fills the selected XGrid2 row from a lookup dialog chosen by that row's REFTUR: 1 cari, 2
    ''' stok limited to the hizmet and masraf types, 4 bank, 5 kasa, 9 hesap plan, 13 personel.
    ''' REFTUR 3, 6, 7, 8 and any other value do nothing. A returned ID of 0 leaves the row
    ''' untouched.
    ''' </summary>
    Sub ref_yardim()
        Dim SQL As String = ""
        Dim DT As New DataTable

        Select Case XGrid2.X_NULN(XGrid2.X_Secili_Satir, "REFTUR")
            Case 1 '--Cari
                Dim CY As New CARI_Y
                CY.ShowDialog()
                If CY.ID <> 0 Then
                    SW = True
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "REFID", CY.ID)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "KOD", CY.KOD)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "ADI", CY.ADI)
                    SW = False
                    Detay_Guncelle(XGrid2.X_Secili_Satir)
                End If
            Case 2 '--Hizmet
                Dim SY As New STOK_Y
                ' The filter is built as a quoted, comma-separated list of two type codes, so the
                ' stok dialog can place it inside a SQL IN list.
                SY.REFTUR = "'" & eyaz.eyazdll4.XL_HIZMET & "' , '" & eyaz.eyazdll4.XL_MASRAF & "'"
                SY.ShowDialog()
                ' Val is used here and not a plain comparison, so an ID that reads as empty or
                ' non-numeric text counts as 0 and is ignored.
                If Val(SY.ID) <> 0 Then
                    SW = True
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "REFID", SY.ID)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "KOD", SY.KOD)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "ADI", SY.ADI)
                    SW = False
                    Detay_Guncelle(XGrid2.X_Secili_Satir)
                End If
            Case 4 '--Banka
                Dim Y As New A_YARDIM
                Y.YUKLE("BANKA_Y")
                Y.ShowDialog()
                If Y.ID <> 0 Then
                    SW = True
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "REFID", Y.ID)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "KOD", Y.KOD)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "ADI", Y.ADI)
                    SW = False
                    Detay_Guncelle(XGrid2.X_Secili_Satir)
                End If
            Case 5 '--Kasa
                Dim K As New A_YARDIM
                K.YUKLE("KASA_Y")
                K.ShowDialog()
                If K.ID <> 0 Then
                    SW = True
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "REFID", K.ID)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "KOD", K.KOD)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "ADI", K.ADI)
                    SW = False
                    Detay_Guncelle(XGrid2.X_Secili_Satir)
                End If
            ' Account codes are checked before anything is written: the chosen code is looked up
            ' in muhpln, and an account whose a_tur is "A" is rejected with a warning and the row
            ' is left unchanged.
            Case 9 '--Muhasebe Hesabı
                Dim M As New A_YARDIM
                M.YUKLE("HPLAN_Y")
                M.ShowDialog()
                SQL = ""
                SQL = "SELECT a_id, a_kod, a_adi, a_tur "
                SQL = SQL & " FROM " & eyaz.eyazdll4.KUL.tfrm & "muhpln"
                ' The selected code is compared as a Unicode literal, with its single quotes
                ' doubled so they cannot end the string.
                SQL = SQL & " WHERE a_kod = N'" & Replace(M.KOD, "'", "''") & "'"
                DT = SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SQL)
                ' This check runs before the M.ID test. The query therefore runs even when the
                ' dialog returned no account.
                If NULA(DT, 0, "a_tur") = "A" Then
                    MKUTU("Ana hesaplar fişe işlenemez.", "T", "Uyarı")
                    Exit Sub
                End If
                If M.ID <> 0 Then
                    SW = True
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "REFID", M.ID)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "KOD", M.KOD)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "ADI", M.ADI)
                    SW = False
                    Detay_Guncelle(XGrid2.X_Secili_Satir)
                End If
            Case 13 '--Personel
                Dim S As New A_YARDIM
                S.YUKLE("PERSONEL_Y")
                S.ShowDialog()
                If S.ID <> 0 Then
                    SW = True
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "REFID", S.ID)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "KOD", S.KOD)
                    XGrid2.GridView1.SetRowCellValue(XGrid2.X_Secili_Satir, "ADI", S.ADI)
                    SW = False
                    Detay_Guncelle(XGrid2.X_Secili_Satir)
                End If
            Case 3
            Case 6
            Case 7
            Case 8
        End Select

    End Sub

    ''' <summary>
    ''' Cancels the switch whenever TAB_IZIN is False, so tabs change only when code sets the flag
    ''' first.
    ''' </summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TAB_IZIN = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Builds the list grid's columns, the search combo boxes, the edit fields and the default date
    ''' filter, in that order.
    ''' </summary>
    Sub VIRMAN_GENEL_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim FF As New Drawing.Font("Arial", 8, FontStyle.Bold)

        ' The first argument, "T", versus "CH" on the KESIN column appears to choose the column
        ' kind. The field names passed here (a_id, KOD, ACK, ...) must equal the aliases in
        ' B_BUL_Click's SELECT, or those columns stay empty after a search.
        XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)

        XGrid1.X_Kolon_Ekle("T", 2, "Kodu", "KOD", 100, 20, "", "", 00, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 3, "Açıklama", "ACK", 200, 50, "", "", 00, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 4, "Tarih", "TAR", 90, 15, "", "dd.MM.yyyy", 00, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)

        ' The amount columns get a thousands-separated format, while the raw a_id and a_key
        ' columns are passed False in the same argument slot as the hidden audit columns.
        XGrid1.X_Kolon_Ekle("T", 5, "Borç", "BTUT", 80, 15, "0", "##,###.#0", 04, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 6, "Alacak", "ATUT", 80, 15, "0", "##,###.#0", 04, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)

        XGrid1.X_Kolon_Ekle("T", 7, "Onay", "ONAY", 80, 15, "0", "", 00, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 8, "MuhTur", "MUHTUR", 80, 15, "0", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 9, "MuhId", "MUHID", 80, 15, "0", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)

        XGrid1.X_Kolon_Ekle("T", 10, "Döviz Id", "DID", 80, 15, "0", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 11, "Döviz Kuru", "DKUR", 80, 15, "0", "##,###.#0", 04, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 12, "Döviz Borç", "DTUT", 80, 15, "0", "##,###.#0", 04, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 13, "Döviz Alacak", "DTUTA", 80, 15, "0", "##,###.#0", 04, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)

        XGrid1.X_Kolon_Ekle("T", 14, "Ekleyen Id", "CUSER", 80, 15, "0", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 15, "Ekleme Tarihi", "CDATE", 90, 15, "", "dd.MM.yyyy", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 16, "Güncelleyen Id", "MUSER", 80, 15, "0", "", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid1.X_Kolon_Ekle("T", 17, "Güncelleme Tarihi", "MDATE", 90, 15, "", "dd.MM.yyyy", 00, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)

        XGrid1.X_Kolon_Ekle("CH", 18, "Onay", "KESIN", 60, 25, "", "", 00, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        ' KESIN has no database field. It is computed from ONAY, so a row with ONAY 1 shows a
        ' ticked box and any other value shows it empty.
        XGrid1.GridView1.Columns("KESIN").UnboundExpression = "Iif([ONAY]==1, True , False)"

        XGrid1.X_Tasarim_Yukle()
        XGrid2_Yukle()


        Dim DT As New DataTable
        Dim DR As DataRow
        Dim SS As String = ""

        ' The search-field list uses the fully qualified column name as its value. B_BUL_Click
        ' pastes that value directly into the WHERE clause, so each a_kod here must be a real
        ' cvirmanmas column.
        DT.Columns.Add("a_kod")
        DT.Columns.Add("a_adi")

        DR = DT.NewRow()
        DR("a_kod") = KUL.tfrm & "cvirmanmas.a_kod"
        DR("a_adi") = "Kodu"
        DT.Rows.Add(DR)

        DR = DT.NewRow()
        DR("a_kod") = KUL.tfrm & "cvirmanmas.a_adi"
        DR("a_adi") = "Açıklama"
        DT.Rows.Add(DR)

        DR = DT.NewRow()
        DR("a_kod") = KUL.tfrm & "cvirmanmas.a_tarih"
        DR("a_adi") = "Tarih"
        DT.Rows.Add(DR)

        DR = DT.NewRow()
        DR("a_kod") = KUL.tfrm & "cvirmanmas.a_borc"
        DR("a_adi") = "Borç"
        DT.Rows.Add(DR)

        DR = DT.NewRow()
        DR("a_kod") = KUL.tfrm & "cvirmanmas.a_alacak"
        DR("a_adi") = "Alacak"
        DT.Rows.Add(DR)

        DR = DT.NewRow()
        DR("a_kod") = KUL.tfrm & "cvirmanmas.a_onay"
        DR("a_adi") = "Onay"
        DT.Rows.Add(DR)

        DR = DT.NewRow()
        CB_Alanlar.Items.Clear()
        CB_Alanlar.ValueMember = "a_kod"
        CB_Alanlar.DisplayMember = "a_adi"
        CB_Alanlar.DataSource = DT
        CB_Alanlar.SelectedIndex = 0

        ' The item texts must match the Case labels in B_BUL_Click exactly. Any other text leaves
        ' the operator empty and produces an invalid WHERE clause.
        CB_Kriter.Items.Clear()
        CB_Kriter.Items.Add("Benzer")
        CB_Kriter.Items.Add("Eşit")
        CB_Kriter.Items.Add("Eşit Değil")
        CB_Kriter.Items.Add("Büyük")
        CB_Kriter.Items.Add("Küçük")
        CB_Kriter.Items.Add("Büyük Eşit")
        CB_Kriter.Items.Add("Küçük Eşit")
        CB_Kriter.SelectedIndex = 0

        ' Configures the code, description and date inputs with field names and lengths (20, 50
        ' and 10), and passes a neighbouring control to each. The date field also gets today's
        ' date.
        TM_KOD.Yukle2("KOD", TM_ACK, TM_KOD, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 20, "", Me)
        TM_ACK.Yukle2("ACK", TB_TAR, TM_KOD, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        TB_TAR.Yukle2("TAR", B_KAYDET, TM_ACK, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, eyaz.eyazdll4.TTAR.TARIH, Me)

        ' The default search range covers the whole current year, for example 01.01.2024 to
        ' 31.12.2024.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year

    End Sub

    ''' <summary>
    ''' F5 proposes the next numeric code as MAX(a_id)+1 from cvirmanmas. For example, a highest id
    ''' of 41 gives "42". F6 puts a generated EAN13 barcode in the field. F7 passes the current text
    ''' to Kod_URET_2005 along with the cvirmanmas a_kod column.
    ''' </summary>
    Public Sub TM_KOD_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_KOD.xEYAZ_KeyDown
        If e.KeyCode = Keys.F5 Then
            TM_KOD.Metin.Text = NULN(SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & KUL.tfrm & "cvirmanmas" & ""), 0, "EB") + 1
        End If

        If e.KeyCode = Keys.F6 Then TM_KOD.Metin.Text = BARKOD_URET("EAN13")
        If e.KeyCode = Keys.F7 Then TM_KOD.Metin.Text = Kod_URET_2005(eyaz.eyazdll4.B_SQL, TM_KOD.Metin.Text, KUL.tfrm & "cvirmanmas", "a_kod")
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the Bul button and marks the key as handled.
    ''' </summary>
    Private Sub Tm_Arama_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tm_Arama.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            B_BUL_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Builds one SELECT over cvirmanmas, filtered by the chosen field, operator and search text
    ''' plus the date range, then binds the result to XGrid1.
    ''' </summary>
    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = ""
        Dim DT As New DataTable

        Dim alan As String = ""
        Dim k_alan As String = ""
        Dim ara As String = ""

        alan = CB_Alanlar.SelectedValue

        ' Only "Benzer" appends a % wildcard, which makes it a prefix match. For example, "VR"
        ' becomes LIKE N'VR%'. The other six criteria compare the field to the text exactly as it
        ' was typed.
        Select Case CB_Kriter.Text
            Case "Benzer"
                k_alan = "Like"
                ara = "%"
            Case "Eşit"
                k_alan = "="
            Case "Eşit Değil"
                k_alan = "<>"
            Case "Büyük"
                k_alan = ">"
            Case "Küçük"
                k_alan = "<"
            Case "Büyük Eşit"
                k_alan = ">="
            Case "Küçük Eşit"
                k_alan = "<="
        End Select

        SQL = ""
        SQL = "SELECT "
        SQL = SQL & "  " & KUL.tfrm & "cvirmanmas.a_id As a_id"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_key As a_key"

        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_kod As KOD"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_adi As ACK"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_tarih As TAR"

        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_borc As BTUT"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_alacak As ATUT"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_onay As ONAY"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_muhtur As MUHTUR"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_muhid As MUHID"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_did As DID"

        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_dkur As DKUR"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_dtut As DTUT"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_dtuta As DTUTA"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_cuser As CUSER"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_cdate As CDATE"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_muser As MUSER"
        SQL = SQL & " ," & KUL.tfrm & "cvirmanmas.a_mdate As MDATE"

        SQL = SQL & " FROM " & KUL.tfrm & "cvirmanmas"
        SQL = SQL & " LEFT OUTER JOIN " & "tbl_user" & " AS TBL_EUSER ON " & KUL.tfrm & "cvirmanmas.a_cuser = TBL_EUSER.a_id "
        SQL = SQL & " LEFT OUTER JOIN " & "tbl_user" & " AS TBL_GUSER ON " & KUL.tfrm & "cvirmanmas.a_muser = TBL_GUSER.a_id "

        ' The text is always sent as an N'...' string literal, even for numeric or date fields
        ' such as a_borc or a_tarih. Those comparisons rely on the server converting the string.
        SQL = SQL & " WHERE (" & alan & " " & k_alan & " N'" & Replace(Tm_Arama.Metin.Text, "'", "''") & ara & "')"
        ' The date range applies to every search, whichever field is chosen, so records outside
        ' TbTarih1 to TbTarih2 never appear.
        SQL = SQL & " AND ( " & KUL.tfrm & "cvirmanmas.a_tarih Between '" & TbTarih1.TarihUk & "' and '" & TbTarih2.TarihUk & "')"

        FARE(Me, 1)
        DT = SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, SQL)
        XGrid1.DataSource = DT
        ' Focus goes to the grid when rows were found, otherwise back to the search box so the
        ' user can type again.
        If DT.Rows.Count > 0 Then XGrid1.GridView1.Focus() Else Tm_Arama.Metin.Focus()
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Opens the second tab by raising TAB_IZIN for just this one switch, then clears the edit tab
    ''' through B_YENI.
    ''' </summary>
    Public Sub B_EKLE_Click(sender As Object, e As EventArgs) Handles B_EKLE.Click
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        B_YENI.PerformClick()
        TM_KOD.Focus()
    End Sub

    Public Sub B_DUZELT_Click(sender As Object, e As EventArgs) Handles B_DUZELT.Click
        Duzelt_Incele("D", 0)
    End Sub

    Public Sub B_YAZDIR_Click(sender As Object, e As EventArgs) Handles B_YAZDIR.Click
        If XGrid1.GridControl1.IsPrintingAvailable = False Then
            MessageBox.Show("DevExpress.XtraPrinting Kütüpanesi Bulunamadı", "Hata")
            Return
        End If
        XGrid1.GridControl1.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Deletes the selected master record and its detail rows. The row is re-read from the database
    ''' first, so the approval check uses the stored ONAY value and not the grid's copy.
    ''' </summary>
    Public Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim id As Long = 0

        ' A failed read of a_id, such as when no row is selected, is treated as id 0 and ends with
        ' the "not selected" warning.
        Try
            id = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            id = 0
        End Try

        If id = 0 Then
            MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı")
            Exit Sub
        End If

        DT = Kayit_Oku(id)
        If DT.Rows.Count = 0 Then
            MKUTU("Silinmek istenilen kayıt bulunamıyor.", "T", "Uyarı")
            Exit Sub
        End If

        ' Approved records are refused. The approval must be removed before a delete is possible.
        If DOGRU_YANLIS_T(NULN(DT, 0, "ONAY")) Then
            MKUTU("Onaylı belgeler silinemez. Lütfen önce onayını kaldırınız.", "T", "Uyarı")
            Exit Sub
        End If

        If MKUTU("Kaydı Silmek İstiyor musunuz ?", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        ' The master row is deleted first. The cvirmandet rows linked by a_masid are deleted only
        ' if that succeeds, and the result of the detail delete does not change the success
        ' message.
        SQL = ""
        SQL = "DELETE "
        SQL = SQL & " FROM " & KUL.tfrm & "cvirmanmas"
        SQL = SQL & " WHERE (a_id = " & id & ")"
        If SQL_KOS_2005(eyaz.eyazdll4.B_SQL, SQL) Then

            SQL = ""
            SQL = "DELETE "
            SQL = SQL & " FROM " & KUL.tfrm & "cvirmandet"
            SQL = SQL & " WHERE (a_masid = " & id & ")"

            If SQL_KOS_2005(eyaz.eyazdll4.B_SQL, SQL) Then
            End If

            MKUTU("Kayıt Silindi.", "T", "Bilgi")
        Else
            MKUTU("Kayıt Silinemedi.", "T", "Hata")
        End If

        ' The list is refreshed after either outcome, so the grid reflects what is still in the
        ' table.
        B_BUL.PerformClick()

    End Sub

    ''' <summary>
    ''' Sets the form's Tag to "0" and then disposes the form.
    ''' </summary>
    Public Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        Tag = "0"
        Dispose()
    End Sub

    ''' <summary>
    ''' Double-clicking a list row opens it in edit mode, the same as the Düzelt button.
    ''' </summary>
    Public Sub XGrid1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        B_DUZELT_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Enter edits the focused row. Escape returns focus to the search box.
    ''' </summary>
    Public Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            B_DUZELT.PerformClick()
        End If
        If e.KeyCode = Keys.Escape Then Tm_Arama.Focus()
    End Sub
    ''' <summary>
    ''' Puts the edit tab into new-record state: KKON shows "YENİ KAYIT" with Tag "0", the fields
    ''' and totals are reset, the date is set to today, the detail grid is made read-only, and
    ''' DETAY_YUKLE is called with -1.
    ''' </summary>
    Public Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        KKON.Text = "YENİ KAYIT"
        KKON.Tag = "0"
        KKON.ForeColor = Color.Green

        B_KAYDET.Visible = True

        TM_KOD.Metin.Text = ""
        TM_ACK.Metin.Text = ""
        TB_TAR.TextBox1.Text = eyaz.eyazdll4.TTAR.TARIH

        L_Borc.Text = "0"
        L_Alacak.Text = "0"
        L_Bakiye.Text = "0"
        L_BakiyeT.Text = ""
        BFis_Kaydet.Text = "&Onayla"
        Panel7.Enabled = True

        XGrid2.GridView1.OptionsBehavior.Editable = False
        DETAY_YUKLE(-1)
        TM_KOD.Focus()
    End Sub

End Class
