' Blocks the form from closing while Panel1 is disabled, and builds the stock grid XGrid1 by
' registering 75 columns through X_Kolon_Ekle. The columns cover codes, barcodes, names, VAT
' rates, purchase, sale and special prices, discounts, group names, audit fields, author and
' publisher, account names and web flags. Each call passes the same bold Arial 8 font and the sort
' mode DataGridViewColumnSortMode.Automatic. Once every column exists, X_Tasarim_Yukle runs, and
' then the selected-row colour and multi-cell selection are set on GridView1. The closing handler
' and the column loader share no state: one reads only Panel1, the other writes only XGrid1.
Imports DevExpress.XtraGrid.Views

Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The close is cancelled for every close reason whenever Panel1 is disabled, including closes
    ''' started by code. Code that finishes an operation must re-enable Panel1 first, or a later
    ''' Close call is refused without any notice.
    ''' </summary>
    Private Sub FIYAT_DUZELT_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only the disabled state is checked. With Panel1 enabled the close goes ahead unchanged.
        If Panel1.Enabled = False Then e.Cancel = True

    End Sub

    ''' <summary>
    ''' Registers the grid's 75 columns, numbered 0 to 74, then calls X_Tasarim_Yukle and applies
    ''' the row colour and selection options.
    ''' </summary>
    Sub XTGrid1_Yukle()
        ' This one font object is passed to every column added below.
        Dim Grid_Aktif_Font As Font = New Font("Arial", 8, FontStyle.Bold)
        ' The second argument runs from 0 to 74 in call order. Adding or removing a column midway
        ' puts the later numbers out of step unless every following call is renumbered.
        XGrid1.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Column 1 has the smallest sizes in the list, 5 and 5, with the caption "X". It is the
        ' only column whose field string is "bos".
        XGrid1.X_Kolon_Ekle("T", 1, "X", "bos", 5, 5, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 2, 3, 51 and 52 are the only columns whose eleventh argument is False. The other
        ' 71 columns pass True there.
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra", "sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Column 3 is the only Turquoise column whose eleventh argument is False. Every other
        ' Turquoise column passes True, True for the two booleans.
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "a_id", 20, 5, "0", "", 4, True, False, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 4, "Stok Kodu", "a_kod", 70, 20, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Barkodu", "a_barkod", 70, 20, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' The sixth argument, 200, is the largest value in that position. Every other column
        ' passes 100 or less.
        XGrid1.X_Kolon_Ekle("T", 6, "Stok Adı", "a_adi", 150, 200, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Column 7 is the first "HM" column. Every "HM" call in this method passes "0" as the
        ' seventh argument, 4 as the ninth, False then True for the two booleans, and WhiteSmoke
        ' as the first colour. A new "HM" column that follows the same pattern stays consistent
        ' with the others.
        XGrid1.X_Kolon_Ekle("HM", 7, "A.KDV", "a_alkdvor", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 8, "S.KDV", "a_sakdvor", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Read as a .NET custom numeric format, "##,###.#0" always shows two decimals and a group
        ' separator, but no leading zero. For example, 1234.5 shows as 1,234.50 under an English
        ' culture and as 1.234,50 under a Turkish one. A value of 0.5 shows as .50 and zero shows
        ' as .00.
        XGrid1.X_Kolon_Ekle("HM", 9, "Alış Fiyatı", "a_afiyat", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' The comma between digit placeholders turns on grouping every three digits, so larger
        ' values get more separators. Under an English culture, 1234567.891 shows as 1,234,567.89
        ' and -3.2 shows as -3.20.
        XGrid1.X_Kolon_Ekle("HM", 10, "Satış Fiyatı", "a_sfiyat", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 11, "Ö.Fiyat1", "a_ofiyat1", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 12, "Ö.Fiyat2", "a_ofiyat2", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 13, "Ö.Fiyat3", "a_ofiyat3", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 14, "Ö.Fiyat4", "a_ofiyat4", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 15, "Ö.Fiyat5", "a_ofiyat5", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 16, "Ö.Fiyat6", "a_ofiyat6", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 17 to 19 are text columns that share the sizes 150 and 50 and pass False, True
        ' as the booleans. In that respect they match column 6 rather than the Turquoise block
        ' that starts at 21.
        XGrid1.X_Kolon_Ekle("T", 17, "Ö.Kod", "a_okod", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 18, "Terazi Plu", "a_tplu", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' The caption text is passed as is, so the parentheses and the space in "Y.Kasa Kdv Kısım"
        ' appear in the header exactly as written.
        XGrid1.X_Kolon_Ekle("T", 19, "Y.Kasa Kdv Kısım", "a_ykasa", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 20, "Raf Yeri", "a_raf", 140, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Column 21 is the only column that pairs an empty seventh argument with 4 as the ninth.
        ' Any other column with 4 there passes "0" as the seventh.
        XGrid1.X_Kolon_Ekle("T", 21, "Stok Miktarı", "a_kalan", 70, 20, "", "", 4, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 22, "Birim", "a_birim", 70, 20, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 23, "Grup(1) Adı", "a_grup1", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 24, "Grup(2) Adı", "a_grup2", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 25, "Grup(3) Adı", "a_grup3", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 26, "Grup(4) Adı", "a_grup4", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 27, "Grup(5) Adı", "a_grup5", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 28, "Grup(6) Adı", "a_grup6", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 29, "Grup(7) Adı", "a_grup7", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 30 to 37 form a block of eight audit columns: an id, a name, a date and a time
        ' for the adding user, then the same four for the updating user. All eight share the sizes
        ' 100 and 100, Turquoise and True, True.
        XGrid1.X_Kolon_Ekle("T", 30, "Ekleyen Id", "a_cuser", 100, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 31, "Ekleyen Kullanıcı", "a_cname", 100, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' In "dd.MM.yyyy" the day and month are padded to two digits, so the 5th of March reads
        ' 05.03 followed by the four-digit year.
        XGrid1.X_Kolon_Ekle("T", 32, "Ekleme Tarihi", "a_cdate", 100, 100, "", "dd.MM.yyyy", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' "HH" is the 24-hour clock, so 2:05:09 in the afternoon shows as 14:05:09.
        XGrid1.X_Kolon_Ekle("T", 33, "Ekleme Saati", "a_ctime", 100, 100, "", "HH:mm:ss", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 34, "Güncelleyen Id", "a_muser", 100, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 35, "Güncelleyen Kullanıcı", "a_mname", 100, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Inside a .NET custom date format the dots are not special characters, so they print
        ' literally under any culture. 2024-03-05 would show as 05.03.2024 whether the culture
        ' uses slashes or dots.
        XGrid1.X_Kolon_Ekle("T", 36, "Güncelleme Tarihi", "a_mdate", 100, 100, "", "dd.MM.yyyy", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Unlike the dots above, the ":" in "HH:mm:ss" is the culture's time separator
        ' placeholder. Under a culture whose separator is a dot, 14:05:09 would print as 14.05.09.
        XGrid1.X_Kolon_Ekle("T", 37, "Güncelleme Saati", "a_mtime", 100, 100, "", "HH:mm:ss", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 38, "A.İSK", "a_aisk", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 39, "S.İSK", "a_sisk", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 40 to 42 use the two-decimal price format, including the "Puan %" column. A
        ' value of 7 in column 42 shows as 7.00 under an English culture.
        XGrid1.X_Kolon_Ekle("HM", 40, "İnt.Piyasa Fiy. (Toptan)", "a_intpfiyat", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 41, "İnt.Piyasa Fiy. (Perakende)", "a_intvfiyat", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 42, "Puan %", "a_puan", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' The field strings "YAZADI" and "YAYADI" are upper case and have no "a_" prefix. They are
        ' passed unchanged, exactly like the lower-case names.
        XGrid1.X_Kolon_Ekle("T", 43, "Yazar", "YAZADI", 100, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 44, "Yayıncı", "YAYADI", 100, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 45 to 50 pair one to one with the special price columns 11 to 16, each index
        ' being 34 higher. For example, 11 + 34 gives 45 for Ö.Fiyat1, and 16 + 34 gives 50 for
        ' Ö.Fiyat6. A column inserted in either range shifts that pairing.
        XGrid1.X_Kolon_Ekle("HM", 45, "Ö.Fiyat1 (%) İsk", "a_ofiyisk1", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 46, "Ö.Fiyat2 (%) İsk", "a_ofiyisk2", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 47, "Ö.Fiyat3 (%) İsk", "a_ofiyisk3", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 48, "Ö.Fiyat4 (%) İsk", "a_ofiyisk4", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 49, "Ö.Fiyat5 (%) İsk", "a_ofiyisk5", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 50, "Ö.Fiyat6 (%) İsk", "a_ofiyisk6", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 51 and 52 repeat the argument pattern of column 2: "0", 4, and True then False.
        ' They keep WhiteSmoke where column 3 uses Turquoise.
        XGrid1.X_Kolon_Ekle("T", 51, "1.Birim Barkod", "a_1brmbar", 50, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 52, "2.Birim Barkod", "a_2brmbar", 50, 10, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 53 and 54 are the only columns that pass "0" as the seventh argument together
        ' with 0 as the ninth. They are also the only ones sized 50 and 50.
        XGrid1.X_Kolon_Ekle("T", 53, "Marka", "a_marka", 50, 50, "0", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 54, "Model", "a_model", 50, 50, "0", "", 0, True, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 55, "İnt. İsk(%) (Toptan)", "a_intpfisk", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 56, "İnt. İsk(%) (Perakende)", "a_intvfisk", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 57 to 66 share the sizes 90 and 100. The list changes to 140 and 100 at column
        ' 67.
        XGrid1.X_Kolon_Ekle("T", 57, "Alımlar Hesabı", "a_malimadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 58, "Satışlar Hesabı", "a_msatis", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 59, "Üretimden Giriş", "a_muretim_girisadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 60, "Alım iadeleri", "a_malim_iade", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 61, "Diğer Girişler", "a_mdiger_girisadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 62, "Sarflar", "a_msarfadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 63, "Fireler", "a_mfireadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 64, "Satış İadeleri", "a_msatis_iadeadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 65, "Alınan Fiyat Farkı", "a_mafiyatfarkiadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 66, "Verilen Fiyat Farkı", "a_msfiyatfarkiadi", 90, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' "Uretim" is another field string without the "a_" prefix, and its caption differs from
        ' the field text.
        XGrid1.X_Kolon_Ekle("T", 67, "Üretim Durumu", "Uretim", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("T", 68, "Yazar Kasa Fiyat Değişimi", "a_ykfiydeg", 140, 100, "", "", 0, True, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Column 69 is the only one given Color.Red as its first colour. Its caption and field
        ' string are both the single letter "S".
        XGrid1.X_Kolon_Ekle("T", 69, "S", "S", 70, 20, "", "", 0, True, True, Color.Red, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 70 and 71, with 7, 8, 38 and 39, are the six "HM" columns that pass an empty
        ' format string. They skip the "##,###.#0" pattern that the price and discount columns
        ' use.
        XGrid1.X_Kolon_Ekle("HM", 70, "Web. Aktif", "a_webyay", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 71, "İnt. Yayın", "a_intyay", 50, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Columns 72 and 73 close the two-decimal price group. After them, only column 74 is left
        ' before X_Tasarim_Yukle runs.
        XGrid1.X_Kolon_Ekle("HM", 72, "İnt.Satış Fiy. (Toptan)", "a_int_sfiyat", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        XGrid1.X_Kolon_Ekle("HM", 73, "İnt.Satış Fiy. (Perakende)", "a_int_pfiyat", 50, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' Column 74 is the only call with "TAR" as its first argument. It shares the "dd.MM.yyyy"
        ' format with columns 32 and 36, but passes False, True instead of their True, True.
        XGrid1.X_Kolon_Ekle("TAR", 74, "Baskı Tarihi", "a_baskiyili", 100, 100, "", "dd.MM.yyyy", 0, False, True, Color.Turquoise, Color.Blue, Windows.Forms.DataGridViewColumnSortMode.Automatic, Grid_Aktif_Font)
        ' This runs only after the last column is registered. The appearance and selection lines
        ' below come after it, so they are the final values this method sets for those options.
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' MultiSelect must be on for MultiSelectMode to have any effect. OptionsSelection is cast
        ' to its ColumnViewOptionsSelection base, where MultiSelect is declared.
        CType(XGrid1.GridView1.OptionsSelection, DevExpress.XtraGrid.Views.Base.ColumnViewOptionsSelection).MultiSelect = True
        ' CellSelect lets the user select single cells and rectangular blocks across rows and
        ' columns, instead of whole rows only.
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        ' This assignment comes after X_Tasarim_Yukle, so any value that method gives Renk_Tayfi
        ' is replaced by True here.
        XGrid1.Renk_Tayfi = True
    End Sub

End Class
