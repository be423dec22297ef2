' Builds the column layouts of four grid controls on the MUH_ENTEGRE form, one method per grid:
' XGrid11 lists account balances in local and foreign currency, XGrid12 lists personnel payment
' documents with their cash, bank and accounting codes, and XGrid13 and XGrid14 list production
' entry and exit documents. Every method follows the same order: it creates one bold Arial font,
' adds its columns one by one through X_Kolon_Ekle, and only then calls X_Tasarim_Yukle. The two
' production grids also get multi-cell selection settings after that call. The methods share no
' state beyond the form, and each touches only its own grid.
Imports MySql.Data.MySqlClient
Imports eyaz
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports DevExpress.XtraNavBar
Imports ELisansController
Imports DevExpress.XtraGrid.Columns
Imports System.Data.SqlClient

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out XGrid11 in this order: a selection column, two error columns, account code and
    ''' name, local debit, credit and balance with a balance type, the same three amounts in foreign
    ''' currency with their own type, then currency type, rate, and a difference amount with its
    ''' type.
    ''' </summary>
    Private Sub DovizDeger_Grid_Yukle()
        ' The same Font instance goes to every X_Kolon_Ekle call below, so changing it here
        ' restyles all columns this method adds.
        Dim KolonFont As New Font("Arial", 10, FontStyle.Bold)

        ' In every grid in this file, only the first column, keyed a_sec and captioned "Seçim", is
        ' added with the "CH" kind; all other columns use "T".
        XGrid11.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True,
                                         Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The error columns hatak and hataz differ from the data columns in two ways: they pass 5
        ' where data columns pass 60 to 150, and their last flag is False.
        XGrid11.X_Kolon_Ekle("T", 1, "Hata Kar", "hatak", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 2, "Hata Zarar", "hataz", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 3, "Hesap Kodu", "a_hkod", 100, 50, "", "", 0, True, True,
                                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 4, "Hesap Adı", "a_adi", 150, 50, "", "", 0, True, True,
                                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' In the .NET custom format "###,###.00" digits are grouped in thousands and two decimals
        ' are kept, so 1234567.5 shows as 1,234,567.50 under invariant culture, with the
        ' separators swapped under Turkish culture. Only this debit column passes "0" as the first
        ' format string; credit and balance pass an empty one.
        XGrid11.X_Kolon_Ekle("T", 5, "Borç", "top_borc", 120, 100, "0", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 6, "Alacak", "top_alacak", 120, 100, "", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 7, "Bakiye", "top_bakiye", 120, 100, "", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The balance-type column sits right after the three local amounts. It carries no number
        ' format and passes 0 where the amount columns pass 4.
        XGrid11.X_Kolon_Ekle("T", 8, "Bakiye Tür", "top_bakiyetur", 80, 80, "", "", 0, True, True,
                                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' The foreign-currency amounts repeat the debit, credit, balance and type pattern of the
        ' local columns above, under keys ending in d (top_borcd, top_alacakd, top_bakiyed,
        ' top_bakiyedtur).
        XGrid11.X_Kolon_Ekle("T", 9, "Döviz Borc", "top_borcd", 120, 100, "", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 10, "Döviz Alacak", "top_alacakd", 120, 100, "", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 11, "Döviz Bakiye", "top_bakiyed", 120, 100, "", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 12, "Bakiye Tür", "top_bakiyedtur", 80, 80, "", "", 0, True, True,
                                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The currency type (a_tur) is plain text, while the rate (a_dkur) uses the same
        ' two-decimal grouping as the amounts.
        XGrid11.X_Kolon_Ekle("T", 13, "Döviz Türü", "a_tur", 80, 80, "", "", 0, True, True,
                                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 13, "Döviz Kur", "a_dkur", 80, 80, "", "###,###.00", 4, True, True,
                                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' Fark and Fark Tür follow the same amount-plus-type pairing as the balance columns.
        XGrid11.X_Kolon_Ekle("T", 14, "Fark", "a_fark", 120, 100, "", "###,###.00", 4, True, True,
                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid11.X_Kolon_Ekle("T", 15, "Fark Tür", "a_farktur", 80, 80, "", "", 0, True, True,
                                           Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' X_Tasarim_Yukle runs only after the last column has been added, so any new column must
        ' be added above this call.
        XGrid11.X_Tasarim_Yukle()

    End Sub
    ''' <summary>
    ''' Lays out XGrid12 as one row per personnel document. The row holds four error flags, document
    ''' identity and description, the personnel, cash and bank parties, the amount, four groups of
    ''' accounting codes, and the payment place, followed by trailing id columns.
    ''' </summary>
    Private Sub Personel_Grid_Yukle()
        Dim KolonFont As New Font("Arial", 10, FontStyle.Bold)


        XGrid12.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True,
                                     Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' There are four error columns, one for each party that gets an accounting code below:
        ' personnel (hatap), cash (hatak), bank (hatab) and normal (hatan). The key hatak is also
        ' used in XGrid11, but each grid holds its own columns.
        XGrid12.X_Kolon_Ekle("T", 1, "Hata Personel", "hatap", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 2, "Hata Kasa", "hatak", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 3, "Hata Banka", "hatab", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 4, "Hata Normal", "hatan", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 5, "Evrak Adı", "a_maxadi", 120, 100, "", "", 0, True, True,
                           Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The document id and type columns (a_id, a_tur) pass False in the last flag, like the
        ' error columns. The a_tur column repeats the caption "Evrak Adı" used by a_maxadi.
        XGrid12.X_Kolon_Ekle("T", 6, "Evrak id", "a_id", 120, 50, "", "", 0, True, False,
                           Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 7, "Evrak Adı", "a_tur", 120, 50, "", "", 0, True, False,
                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' In this grid the "İşlem No" caption is bound to a_islemno, and a_kod is kept for the
        ' personnel code further down. The production grids bind the same caption to a_kod.
        XGrid12.X_Kolon_Ekle("T", 8, "İşlem No ", "a_islemno", 100, 100, "", "", 0, True, True,
                                         Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 9, "Belge No", "a_belgeno", 150, 20, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The format "dd.MM.yyyy" prints a two-digit day and month and a four-digit year separated
        ' by dots, so day 5 of month 3 shows as 05.03 followed by the year.
        XGrid12.X_Kolon_Ekle("T", 10, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 11, "Açıklama", "a_ack", 150, 20, "", "", 0, True, True,
                                 Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' The personnel, cash and bank parties each get a code and name column. The cash and bank
        ' codes pass 90 for both numeric sizes, and the names pass 120 and 100.
        XGrid12.X_Kolon_Ekle("T", 12, "Personel Kodu", "a_kod", 120, 100, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 13, "Personel Adı", "a_adi", 120, 100, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 14, "Kasa Kod", "a_kasa_kod", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 15, "Kasa Adı", "a_kasa_adi", 120, 100, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 16, "Banka Kod", "a_banka_kod", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 17, "Banka Adı", "a_banka_adi", 120, 100, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' The amount here is keyed a_mebla. The production grids use a_tutar for their amount.
        ' Like the debit column in XGrid11, it is the one amount passing "0" as the first format
        ' string.
        XGrid12.X_Kolon_Ekle("T", 18, "Tutar", "a_mebla", 120, 100, "0", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The accounting codes come in four ID, Kod and Adı groups: general, cash, bank and
        ' normal. The cash, bank and normal ID columns pass False in the last flag. This first ID
        ' column, a_muhid, passes True, and so do all the Kod and Adı columns.
        XGrid12.X_Kolon_Ekle("T", 19, "Muh ID", "a_muhid", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 20, "Muh Kod", "a_muhkod", 120, 100, "", "", 0, True, True,
                                     Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 21, "Muh Adı", "a_muhadi", 120, 100, "", "", 0, True, True,
                                     Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 22, "Kasa Muh ID", "a_kasa_muhid", 90, 90, "", "", 0, True, False,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 23, "Kasa Muh Kod", "a_kasa_muhkod", 120, 100, "", "", 0, True, True,
                               Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 24, "Kasa Muh Adı", "a_kasa_muhadi", 120, 100, "", "", 0, True, True,
                              Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 25, "Banka Muh ID", "a_banka_muhid", 90, 90, "", "", 0, True, False,
                                    Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 26, "Banka Muh Kod", "a_banka_muhkod", 120, 100, "", "", 0, True, True,
                               Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 27, "Banka Muh Adı", "a_banka_muhadi", 120, 100, "", "", 0, True, True,
                            Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 28, "Normal Muh ID", "a_normal_id", 90, 90, "", "", 0, True, False,
                            Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 29, "Normal Muh Kod", "a_normal_muhkod", 120, 100, "", "", 0, True, True,
                              Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 30, "Normal Muh Adı", "a_normal_adi", 120, 100, "", "", 0, True, True,
                              Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' The payment-place column (a_odyer) is the last one in this grid that passes True in the
        ' last flag.
        XGrid12.X_Kolon_Ekle("T", 31, "Ödeme Yeri", "a_odyer", 120, 100, "", "", 0, True, True,
                             Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' The trailing keys a_kasa_id, a_banka_id, mf_id and mf_tur all pass False in the last
        ' flag, as the error and document id columns do.
        XGrid12.X_Kolon_Ekle("T", 32, "Kasa ID", "a_kasa_id", 90, 90, "", "", 0, True, False,
                            Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 33, "Banka ID", "a_banka_id", 90, 90, "", "", 0, True, False,
                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 34, "Muh ID", "mf_id", 90, 90, "", "", 0, True, False,
                           Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid12.X_Kolon_Ekle("T", 35, "Muh Tur", "mf_tur", 90, 90, "", "", 0, True, False,
                           Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' As in the other grids, the layout step comes after every column has been added.
        XGrid12.X_Tasarim_Yukle()

    End Sub

    ''' <summary>
    ''' Lays out XGrid13 for production entry documents: selection, two error columns, document
    ''' name, id and type, operation and document numbers, date, description, amount, and the mf_id
    ''' and mf_tur keys. It then switches the grid to multi-cell selection.
    ''' </summary>
    Private Sub UretimGiris_Grid_Yukle()
        Dim KolonFont As New Font("Arial", 10, FontStyle.Bold)

        XGrid13.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True,
                                     Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' The error columns here are hataal and hataug. The exit grid keeps hataal and replaces
        ' hataug with hatauc.
        XGrid13.X_Kolon_Ekle("T", 1, "Hata AlımHsp", "hataal", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 2, "Hata UrGHsp", "hataug", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        XGrid13.X_Kolon_Ekle("T", 3, "Evrak Adı", "a_maxadi", 120, 100, "", "", 0, True, True,
                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 4, "Evrak id", "a_id", 120, 50, "", "", 0, True, False,
                 Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 5, "Evrak Adı", "a_tur", 120, 50, "", "", 0, True, False,
                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' Here the "İşlem No" caption is bound to a_kod, not to a_islemno as in XGrid12.
        XGrid13.X_Kolon_Ekle("T", 6, "İşlem No ", "a_kod", 100, 100, "", "", 0, True, True,
                                         Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 7, "Belge No", "a_belgeno", 150, 20, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 8, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 9, "Açıklama", "a_ack", 150, 20, "", "", 0, True, True,
                                 Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' The amount key is a_tutar, and as in the other grids it is the amount column that passes
        ' "0" as its first format string.
        XGrid13.X_Kolon_Ekle("T", 11, "Tutar", "a_tutar", 120, 100, "0", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' The mf_id and mf_tur columns pass True in the last flag here, whereas XGrid12 passes
        ' False for the same keys.
        XGrid13.X_Kolon_Ekle("T", 18, "Muh ID", "mf_id", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid13.X_Kolon_Ekle("T", 19, "Muh Tur", "mf_tur", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' The layout step runs before the view options below, so those assignments are the ones
        ' left in effect after the call.
        XGrid13.X_Tasarim_Yukle()

        ' Selected rows in this grid's view are painted light green.
        XGrid13.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.LightGreen
        ' With MultiSelect on and the DevExpress CellSelect mode, the user can select several
        ' cells, including blocks across rows, instead of whole rows only.
        XGrid13.GridView1.OptionsSelection.MultiSelect = True
        XGrid13.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        ' Renk_Tayfi is set last, after the selection options of the view.
        XGrid13.Renk_Tayfi = True

    End Sub

    ''' <summary>
    ''' Lays out XGrid14 for production exit documents with the same columns, order and view
    ''' settings as XGrid13. Only the second error column differs, so a change to a shared column
    ''' usually has to be repeated in UretimGiris_Grid_Yukle.
    ''' </summary>
    Private Sub UretimCikis_Grid_Yukle()
        Dim KolonFont As New Font("Arial", 10, FontStyle.Bold)

        XGrid14.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True,
                                     Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        XGrid14.X_Kolon_Ekle("T", 1, "Hata AlımHsp", "hataal", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' This error column is keyed hatauc and captioned "Hata UrCHsp", in place of hataug in the
        ' entry grid.
        XGrid14.X_Kolon_Ekle("T", 2, "Hata UrCHsp", "hatauc", 5, 50, "", "", 0, True, False,
                                                   Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        XGrid14.X_Kolon_Ekle("T", 3, "Evrak Adı", "a_maxadi", 120, 100, "", "", 0, True, True,
                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid14.X_Kolon_Ekle("T", 4, "Evrak id", "a_id", 120, 50, "", "", 0, True, False,
                 Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid14.X_Kolon_Ekle("T", 5, "Evrak Adı", "a_tur", 120, 50, "", "", 0, True, False,
                          Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        ' As in the entry grid, the operation number is read from a_kod.
        XGrid14.X_Kolon_Ekle("T", 6, "İşlem No ", "a_kod", 100, 100, "", "", 0, True, True,
                                         Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid14.X_Kolon_Ekle("T", 7, "Belge No", "a_belgeno", 150, 20, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid14.X_Kolon_Ekle("T", 8, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid14.X_Kolon_Ekle("T", 9, "Açıklama", "a_ack", 150, 20, "", "", 0, True, True,
                                 Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' The amount uses the same key a_tutar and the same two-decimal grouping as the entry
        ' grid.
        XGrid14.X_Kolon_Ekle("T", 11, "Tutar", "a_tutar", 120, 100, "0", "###,###.00", 4, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)

        ' These mf_id and mf_tur columns pass True in the last flag, matching the entry grid and
        ' not XGrid12.
        XGrid14.X_Kolon_Ekle("T", 18, "Muh ID", "mf_id", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)
        XGrid14.X_Kolon_Ekle("T", 19, "Muh Tur", "mf_tur", 90, 90, "", "", 0, True, True,
                                      Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, KolonFont)


        ' Layout is applied before the view options, in the same order as in the entry grid.
        XGrid14.X_Tasarim_Yukle()

        ' Selected rows in this grid's view are painted light green, as in XGrid13.
        XGrid14.GridView1.Appearance.SelectedRow.BackColor = System.Drawing.Color.LightGreen
        ' Multi-cell selection is enabled with the same settings as in XGrid13, so the user can
        ' select several cells, including blocks across rows.
        XGrid14.GridView1.OptionsSelection.MultiSelect = True
        XGrid14.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        ' Renk_Tayfi is set last, as in XGrid13.
        XGrid14.Renk_Tayfi = True

    End Sub


End Class
