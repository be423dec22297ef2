' Builds the column layouts of eight document grids and provides three helpers for the rest of the
' form. The helpers record errors without duplicates, fill the firm picker, and empty the staging
' table. Each layout routine adds its columns in order through X_Kolon_Ekle and then calls
' X_Tasarim_Yukle once the full list is in place. It then gives the DevExpress view a light green
' selected-row colour and multi-cell selection, and finally sets Renk_Tayfi. The layouts share a
' spine: a leading a_sec column, one or more hata columns, document type and id columns, then the
' document's own text, account-code and amount fields. Their field names differ from grid to grid,
' so each layout has to be read on its own. Hata_Ekle and TMP_SIL act on state shared across the
' form, DT_Hata and the tbl_gmuhent table, and can be called from any check or posting step.
Imports eyaz.eyazdll4

''' <summary>
''' Members of the accounting integration that its pieces call: the column layouts of the document
''' grids that MUH_ENTEGRE_Load lays out, the error list (Hata_Ekle) that the checks fill, the
''' workplace list of the payroll and the clearing of the staging table after posting.
''' </summary>
Partial Public Class MUH_ENTEGRE

    ''' <summary>
    ''' Adds an entity that a check found wanting to the error list (DT_Hata: a_tur, a_id, a_kod,
    ''' a_adi) once; the checks show DGV_Hata when the list holds rows.
    ''' </summary>
    Private Sub Hata_Ekle(ByVal Tur As String, ByVal ID As Long, ByVal Kod As String, ByVal Adi As String)
        ' Linear scan over the rows already collected in DT_Hata, so each call costs one pass over
        ' the errors gathered so far and a long run of checks grows quadratically in the worst
        ' case.
        For Each R As DataRow In DT_Hata.Rows
            ' A row counts as a duplicate when type, id and code all match, and Exit Sub returns
            ' before anything is added. The name is not compared, so Hata_Ekle("A", 5, "K1",
            ' "First") followed by Hata_Ekle("A", 5, "K1", "Second") keeps only the first row. The
            ' same id under another type or another code is added as a new row. CLng compares the
            ' stored id by numeric value whatever integer type the column holds.
            If CStr(R("a_tur")) = Tur AndAlso CLng(R("a_id")) = ID AndAlso CStr(R("a_kod")) = Kod Then Exit Sub
        Next
        ' Values are passed by position, so their order has to follow DT_Hata's column order of
        ' type, id, code and name. Reordering the table's columns without changing this call would
        ' put each value under the wrong header.
        DT_Hata.Rows.Add(Tur, ID, Kod, Adi)
    End Sub

    ''' <summary>Empties the staging table (tbl_gmuhent) once its lines are posted into vouchers.</summary>
    Private Sub TMP_SIL()
        ' The DELETE has no WHERE clause, so every row of tbl_gmuhent is removed, not only the
        ' rows of the current run. Call it only once everything staged there has been posted, or
        ' staged lines that were not yet posted are gone.
        SQL_KOS("DELETE FROM tbl_gmuhent", False)
    End Sub

    ''' <summary>The payroll is kept per firm: ComboBox3 lists the firms (tbl_firma), the current one chosen.</summary>
    Private Sub ISYERI_DOLDUR()
        ' The firm list is read anew on each call and ordered by a_adi, so the combo shows firms
        ' alphabetically by name rather than by id.
        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM tbl_firma ORDER BY a_adi", "DT", False, False, False)
        ' DisplayMember and ValueMember are set before DataSource so that the binding uses a_adi
        ' for the shown text and a_id for SelectedValue from the moment the rows arrive. Assigning
        ' DataSource first would bind briefly with the default members.
        ComboBox3.DisplayMember = "a_adi"
        ComboBox3.ValueMember = "a_id"
        ' Assigning a non-empty DataSource makes WinForms select the first firm in name order.
        ' That choice stays if the selection below does not take effect.
        ComboBox3.DataSource = DT
        Try
            ' Val reads the leading number of KUL.FIRMA and gives 0 for text that does not start
            ' with one, so "12" gives 12 and "x" gives 0. CInt then narrows the result to Integer.
            ' Any exception from that conversion or from the assignment is swallowed, so the combo
            ' still loads with the first firm selected.
            ComboBox3.SelectedValue = CInt(Val(KUL.FIRMA))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The columns of the purchase invoices and their returns (XGrid1), the twin of SATIS_FAT_GRID_YUKLE.</summary>
    Public Sub ALIS_FAT_GRID_YUKLE()
        ' One bold 8-point Arial font is created per layout and passed as the last argument of
        ' every X_Kolon_Ekle call in the routine. Changing it here therefore reaches every XGrid1
        ' column at once.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        ' Only a_sec, always the first column of every layout, is added with kind "CH"; all other
        ' columns use "T". Its field name is the same in all eight layouts, so code that looks for
        ' the selection can use a_sec on any grid.
        XGrid1.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The four hata columns (hata, hatas, hatak, hatav) all take 0 as their second argument,
        ' as does a_tur after them. From a_id on, that argument counts up by one per column,
        ' reaching 29 at the last column. A column appended at the end continues the count.
        XGrid1.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 0, "hatastok", "hatas", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Here the field hatak is headed hatakdv, while the bank layout puts the header hatabanka
        ' on the same field name. The meaning of a hatak column therefore depends on the grid it
        ' belongs to.
        XGrid1.X_Kolon_Ekle("T", 0, "hatakdv", "hatak", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 0, "hatav", "hatav", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Type and id columns follow the hata columns' argument pattern, with blue text and False
        ' as the eleventh argument. They do not use the DimGray/True pattern of the columns that
        ' carry document data.
        XGrid1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' From here the columns take the DimGray/True pattern. In this layout the process number
        ' is the field a_kod and the document number is a_bno. The bank, debit/credit, smm and
        ' expense layouts use a_islemno and a_belgeno under the same headers.
        XGrid1.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 5, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 6, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The account id is c_id, as in the bank, debit/credit, smm, transfer and expense layouts;
        ' the cheque layout names it cari_id instead.
        XGrid1.X_Kolon_Ekle("T", 9, "Cari İd", "c_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The account code and name are c_kod and c_adi only in this layout; every other layout
        ' with an account uses cari_kod and cari_adi.
        XGrid1.X_Kolon_Ekle("T", 10, "Ch.Kodu", "c_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 11, "Ch.Adı", "c_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Two account-code sets follow. Set (A) is id a_hpid with aliskod/alisadi, and set (B) is
        ' a_hpidsat with satiskod/satisadi. The same six field names recur in the bank,
        ' debit/credit, smm, transfer and expense layouts, while the cheque layout keeps only
        ' aliskod and satiskod.
        XGrid1.X_Kolon_Ekle("T", 12, "C.H.Muh.id(A)", "a_hpid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 13, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 14, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 15, "C.H.Muh.id(B)", "a_hpidsat", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 16, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 17, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The amount here is a_tuttop, while the bank, debit/credit, smm and expense layouts use
        ' a_mebla. All amount columns in the file pass "0", the format "##,##0.#0" and 4 before
        ' the two flags.
        XGrid1.X_Kolon_Ekle("T", 18, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutar", "a_kdvtop", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 20, "İskonto Tutar", "a_isktop", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 21, "G.İskonto Tutar", "a_giskonto", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' a_ka, headed A/K, is the one text column among the amounts. It takes no format string
        ' and the same 60 that the a_sec column uses.
        XGrid1.X_Kolon_Ekle("T", 22, "A/K", "a_ka", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 23, "KDV Tevkifat Oranı", "a_kdvtevora", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 24, "KDV Tevkifat Tutar", "a_kdvtevtut", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 25, "KDV Yuvarlaması", "a_kdvyuv", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The currency id a_did is the only id column that takes the DimGray/True data pattern
        ' instead of blue/False. The bank and debit/credit layouts add it the same way.
        XGrid1.X_Kolon_Ekle("T", 26, "Doviz Id", "a_did", 10, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 27, "Doviz Kur", "a_dkur", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The due date here is a_vadetarihi; the bank and debit/credit layouts name their due date
        ' a_vtarih, both with the "dd.MM.yyyy" pattern.
        XGrid1.X_Kolon_Ekle("T", 28, "Vade Tarih", "a_vadetarihi", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid1.X_Kolon_Ekle("T", 29, "E-Fatura Belge No", "EFatBelgeNo", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Every layout adds all of its columns first and only then calls X_Tasarim_Yukle. A new
        ' column belongs above this call to keep that order.
        XGrid1.X_Tasarim_Yukle()
        ' Selected rows are painted light green. Multi-selection in CellSelect mode lets the user
        ' mark blocks of individual cells rather than only whole rows. All eight layouts set these
        ' three view options identically.
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        ' Renk_Tayfi is switched on last in every layout, after X_Tasarim_Yukle and the view
        ' options.
        XGrid1.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the bank transactions (XGrid4), with the columns that BANKA_KONTROL and BANKA_MUHASEBELES read.</summary>
    Sub BANKA_GRID_YUKLE()
        ' With no access modifier this Sub is Public, as VB makes class methods by default, like
        ' ALIS_FAT_GRID_YUKLE. The debit/credit, smm, transfer, payroll and expense layouts are
        ' declared Private.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid4.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Six hata columns sit ahead of the document columns, each with 0 as its second argument.
        ' hatakom and hatahd appear only in this layout.
        XGrid4.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The header hatabanka sits on the field hatak here, whereas the cheque layout has a field
        ' actually named hatabanka. In this grid the bank flag is read from hatak.
        XGrid4.X_Kolon_Ekle("T", 0, "hatabanka", "hatak", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 0, "hatakasa", "hatakasa", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 0, "hataisl", "hataisl", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 0, "hatakom", "hatakom", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 0, "hatahd", "hatahd", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' As in the purchase layout, the second argument is 0 for a_tur and then counts one per
        ' column, ending at 34 for a_vtarih.
        XGrid4.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 5, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 6, "Belge No", "a_belgeno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The bank id a_banka_id follows the blue/False pattern of the other ids. The four bank
        ' account codes after it (bankamkod, bankaislkod, bankakomkod, bankahdmkod) are
        ' DimGray/True data columns without a name column beside them.
        XGrid4.X_Kolon_Ekle("T", 9, "Bankaid", "a_banka_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 10, "Banka Kodu", "banka_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 11, "Banka Adı", "banka_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 12, "Banka Muh.Kod", "bankamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 13, "Banka İşlem Muh.Kod", "bankaislkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 14, "Banka Komisyon Muh.Kod", "bankakomkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 15, "Banka Hesap Dışı Muh.Kod", "bankahdmkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 16, "Cari İd", "c_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Account code and name are cari_kod and cari_adi here, and the (A)/(B) account-code set
        ' after them uses the same six fields as the purchase layout.
        XGrid4.X_Kolon_Ekle("T", 17, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 18, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 19, "C.H.Muh.id(A)", "a_hpid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 20, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 21, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 22, "C.H.Muh.id(B)", "a_hpidsat", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 23, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 24, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' kasamkod is the only cash field in this layout, with no cash id, code or name beside it.
        ' The cheque layout carries all of those.
        XGrid4.X_Kolon_Ekle("T", 25, "Kasa Muh.Kod", "kasamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The transfer block repeats the bank block for a second bank, with a v prefix on each
        ' field: a_vbanka_id, vbanka_kod, vbanka_adi and vbankamkod. It adds vbankamadi, which has
        ' no counterpart in the first bank block.
        XGrid4.X_Kolon_Ekle("T", 26, "Virman Bankaid", "a_vbanka_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 27, "Virman Banka Kodu", "vbanka_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 28, "Virman Banka Adı", "vbanka_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 29, "Virman Banka Muh.Kod", "vbankamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 30, "Virman Banka Muh.Ad", "vbankamadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The amount is a_mebla here, as in the debit/credit, smm and expense layouts, followed by
        ' the currency id, rate and due date.
        XGrid4.X_Kolon_Ekle("T", 31, "Tutar", "a_mebla", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 32, "Doviz Id", "a_did", 10, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 33, "Doviz Kur", "a_dkur", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid4.X_Kolon_Ekle("T", 34, "Vade Tarih", "a_vtarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' All columns are in place before the design step, as in the purchase layout.
        XGrid4.X_Tasarim_Yukle()
        XGrid4.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid4.GridView1.OptionsSelection.MultiSelect = True
        XGrid4.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid4.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the cheque and note slips (XGrid5), with the columns that CEK_SENET_KONTROL and CEK_SENET_MUHASEBELES read.</summary>
    Sub CEK_SENET_GRID_YUKLE()
        ' Same shared-font arrangement as the other layouts: one Font instance feeds every column
        ' of XGrid5.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid5.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Eight hata columns lead this layout, more than any other here, all with 0 as their
        ' second argument. They are hata, hatakasa, hatabanka, hatacek, hatasen, hatatahcek,
        ' hatatahsen and hatakarsi.
        XGrid5.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "hatakasa", "hatakasa", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Here hatabanka is a field of its own, unlike the bank layout, where that header sits on
        ' hatak.
        XGrid5.X_Kolon_Ekle("T", 0, "hatabanka", "hatabanka", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "hatacek", "hatacek", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "hatasen", "hatasen", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "hatatahcek", "hatatahcek", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "hatatahsen", "hatatahsen", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "hatakarsi", "hatakarsi", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' This layout has no mf_id column, so mf_tur at index 2 is followed by a_adi at index 3.
        ' From a_adi on, the indices are one lower than in the other document layouts.
        XGrid5.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 3, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' a_kod is shown as Bordro No in this grid, while the purchase grid shows a_kod as İşlem
        ' No and the payroll grid as Personel Kodu.
        XGrid5.X_Kolon_Ekle("T", 4, "Bordro No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 5, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 6, "Açıklama", "a_aciklama", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' oncekidrm, headed Önceki Durum, takes the blue/False pattern of the id columns rather
        ' than the data pattern.
        XGrid5.X_Kolon_Ekle("T", 7, "Önceki Durum", "oncekidrm", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The account id here is cari_id, not c_id as in the other layouts that have an account
        ' column.
        XGrid5.X_Kolon_Ekle("T", 8, "Cariid", "cari_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 9, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 10, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Only the code fields aliskod and satiskod are kept from the two account-code sets. There
        ' are no a_hpid, a_hpidsat, alisadi or satisadi columns in this grid.
        XGrid5.X_Kolon_Ekle("T", 11, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 12, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Cash and bank each bring an id, a code, a name and an account code/name pair:
        ' kasamkod/kasamadi and bankamkod/bankamadi.
        XGrid5.X_Kolon_Ekle("T", 13, "Kasaid", "a_kasa_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 14, "Kasa Kodu", "kasa_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 15, "Kasa Adı", "kasa_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 16, "Kasa Muh.Kod", "kasamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 17, "Kasa Muh.Ad", "kasamadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 18, "Bankaid", "a_banka_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 19, "Banka Kodu", "banka_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 20, "Banka Adı", "banka_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 21, "Banka Muh.Kod", "bankamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 22, "Banka Muh.Ad", "bankamadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The bank then adds four more code/name pairs. Their field names differ only by tah or
        ' tem and by an extra s for the note variant, so bankatahkod and bankatahskod, or
        ' bankatemkod and bankatemskod, are easy to swap by mistake.
        XGrid5.X_Kolon_Ekle("T", 23, "Tahsil Çek Muh.Kod", "bankatahkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 24, "Tahsil Çek Muh.Ad", "bankatahadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 25, "Tahsil Senet Muh.Kod", "bankatahskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 26, "Tahsil Senet Muh.Ad", "bankatahsadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 27, "Teminat Çek Muh.Kod", "bankatemkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 28, "Teminat Çek Muh.Ad", "bankatemadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 29, "Teminat Senet Muh.Kod", "bankatemskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid5.X_Kolon_Ekle("T", 30, "Teminat Senet Muh.Ad", "bankatemsadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The design step follows the last column, bankatemsadi at index 30. This layout carries
        ' no amount, currency or due-date column.
        XGrid5.X_Tasarim_Yukle()
        XGrid5.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid5.GridView1.OptionsSelection.MultiSelect = True
        XGrid5.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid5.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the debit / credit notes (XGrid6).</summary>
    Private Sub BorcAlacak_Grid_Yukle()
        ' One shared bold font again feeds every XGrid6 column.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid6.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' A single hata column precedes the document columns. From a_tur through satisadi the
        ' indices and fields match the purchase layout except for the number and account field
        ' names.
        XGrid6.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' As in the bank layout, the process and document numbers are a_islemno and a_belgeno.
        XGrid6.X_Kolon_Ekle("T", 5, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 6, "Belge No", "a_belgeno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 9, "Cari İd", "c_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 10, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 11, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 12, "C.H.Muh.id(A)", "a_hpid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 13, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 14, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 15, "C.H.Muh.id(B)", "a_hpidsat", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 16, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 17, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' a_gc, headed Borç / Alacak, is the one column here that gives the side of each note,
        ' next to a single amount a_mebla. The transfer layout instead splits the sides into the
        ' amounts a_borc and a_alacak.
        XGrid6.X_Kolon_Ekle("T", 18, "Borç / Alacak", "a_gc", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 19, "Tutar", "a_mebla", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Currency id, rate and due date use the same fields as the bank layout: a_did, a_dkur and
        ' a_vtarih.
        XGrid6.X_Kolon_Ekle("T", 20, "Doviz Id", "a_did", 10, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 21, "Doviz Kur", "a_dkur", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid6.X_Kolon_Ekle("T", 22, "Vade Tarih", "a_vtarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' All columns are added before the design step, with the last index at 22.
        XGrid6.X_Tasarim_Yukle()
        XGrid6.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid6.GridView1.OptionsSelection.MultiSelect = True
        XGrid6.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid6.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the self-employment receipts received (XGrid7, smm).</summary>
    Private Sub Smm_Grid_Yukle()
        ' One shared bold font feeds every XGrid7 column.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid7.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Two hata columns, hata and hatag, the same pair as the expense layout, both with 0 as
        ' their second argument.
        XGrid7.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 0, "hatagider", "hatag", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 5, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 6, "Belge No", "a_belgeno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The account and (A)/(B) account-code fields use the same names and indices as the
        ' debit/credit layout.
        XGrid7.X_Kolon_Ekle("T", 9, "Cari İd", "c_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 10, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 11, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 12, "C.H.Muh.id(A)", "a_hpid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 13, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 14, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 15, "C.H.Muh.id(B)", "a_hpidsat", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 16, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 17, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Four amounts share the amount format: a_mebla (headed Brüt Tutar here), a_gvs, a_kdv and
        ' a_net. The expense layout has the same columns without a_kdv, and neither layout has
        ' currency or due-date columns.
        XGrid7.X_Kolon_Ekle("T", 18, "Brüt Tutar", "a_mebla", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 19, "Gelir Vergisi Stopajı", "a_gvs", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 20, "Kdv", "a_kdv", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid7.X_Kolon_Ekle("T", 21, "Net Tutar", "a_net", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The design step runs after the last amount column, index 21.
        XGrid7.X_Tasarim_Yukle()
        XGrid7.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid7.GridView1.OptionsSelection.MultiSelect = True
        XGrid7.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid7.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the account transfer vouchers (XGrid8, virmas).</summary>
    Private Sub CARI_VIRMAN_GRID_YUKLE()
        ' One shared bold font feeds every XGrid8 column.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid8.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' A single hata column, as in the debit/credit layout.
        XGrid8.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Only a_bno is kept as the document number, named as in the purchase layout. With no
        ' process-number column, the indices from a_bno on are one lower than in the debit/credit
        ' layout.
        XGrid8.X_Kolon_Ekle("T", 5, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 6, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 7, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The account id and code fields follow the common c_id, cari_kod and cari_adi naming,
        ' then the six (A)/(B) account-code fields.
        XGrid8.X_Kolon_Ekle("T", 8, "Cari İd", "c_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 9, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 10, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 11, "C.H.Muh.id(A)", "a_hpid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 12, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 13, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 14, "C.H.Muh.id(B)", "a_hpidsat", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 15, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 16, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Debit and credit are separate amount fields, a_borc and a_alacak, rather than one amount
        ' with a side column. Neither carries a currency id or rate in this layout.
        XGrid8.X_Kolon_Ekle("T", 17, "Borç", "a_borc", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid8.X_Kolon_Ekle("T", 18, "Alacak", "a_alacak", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The design step follows the last column, a_alacak at index 18.
        XGrid8.X_Tasarim_Yukle()
        XGrid8.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid8.GridView1.OptionsSelection.MultiSelect = True
        XGrid8.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid8.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the payrolls (XGrid9, ik_bordro).</summary>
    Private Sub Bordro_Grid_Yukle()
        ' One shared bold font feeds every XGrid9 column.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid9.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The field hata is headed hataisl here, while in the bank layout hataisl is a field of
        ' its own. The second flag column of this grid is hatap.
        XGrid9.X_Kolon_Ekle("T", 0, "hataisl", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 0, "hatapersonel", "hatap", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' There is no a_tur column, so a_id is the first document column and itself takes 0 as its
        ' second argument, like the hata columns before it. From mf_tur on, the count runs from 1
        ' to 9.
        XGrid9.X_Kolon_Ekle("T", 0, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 1, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 2, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The year a_yil and month a_ay take "0" and no format like the id columns, but they use
        ' the DimGray/True data pattern and a width argument of 60.
        XGrid9.X_Kolon_Ekle("T", 3, "Yıl", "a_yil", 60, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 4, "Ay", "a_ay", 60, 10, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 5, "Personel Id", "a_perid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Here a_kod and a_adi carry the staff member's code and name, and permkod the staff
        ' account code. Other grids use a_kod and a_adi for document data.
        XGrid9.X_Kolon_Ekle("T", 6, "Personel Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 7, "Personel Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid9.X_Kolon_Ekle("T", 8, "Personel Muh.Kod", "permkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' a_net is the only amount in this grid.
        XGrid9.X_Kolon_Ekle("T", 9, "Net Ücret", "a_net", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The design step follows the ten data columns, as in the other layouts.
        XGrid9.X_Tasarim_Yukle()
        XGrid9.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid9.GridView1.OptionsSelection.MultiSelect = True
        XGrid9.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid9.Renk_Tayfi = True
    End Sub

    ''' <summary>The columns of the expense vouchers (XGrid10, giderpus).</summary>
    Private Sub GiderPusulasi_Grid_Yukle()
        ' One shared bold font feeds every XGrid10 column.
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        XGrid10.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Two hata columns, hata and hatag, the same pair as the smm layout.
        XGrid10.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 0, "hatagider", "hatag", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Process and document numbers are a_islemno and a_belgeno, and the account and (A)/(B)
        ' account-code fields after them match the smm layout index for index.
        XGrid10.X_Kolon_Ekle("T", 5, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 6, "Belge No", "a_belgeno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 9, "Cari İd", "c_id", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 10, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 11, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 12, "C.H.Muh.id(A)", "a_hpid", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 13, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 14, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 15, "C.H.Muh.id(B)", "a_hpidsat", 0, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 16, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 17, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' Three amounts share the amount format: a_mebla, a_gvs and a_net. It is the smm set
        ' without a_kdv, so code written for both grids cannot rely on a_kdv being present.
        XGrid10.X_Kolon_Ekle("T", 18, "Tutar", "a_mebla", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 19, "Gelir Vergisi Stopajı", "a_gvs", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid10.X_Kolon_Ekle("T", 20, "Net Tutar", "a_net", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The design step runs after the last amount column, index 20.
        XGrid10.X_Tasarim_Yukle()
        XGrid10.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        XGrid10.GridView1.OptionsSelection.MultiSelect = True
        XGrid10.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid10.Renk_Tayfi = True
    End Sub
End Class
