' Builds the column layouts for seven report grids, DG1 through DG7, and closes the form from its
' exit button. Each GridN_Olustur method makes one Arial 8 regular Font and calls X_Kolon_Ekle on
' its grid once per column, in ascending index order. Each call passes a header, a data field
' name, two widths, format strings and colours, and the method ends with X_Tasarim_Yukle. DG1 to
' DG4 open with the same seven columns, from the tanzim date to the amount. DG5 and DG6 share one
' fifteen-column layout that differs only in two headers, and DG7 is a shorter variant of it.
Partial Public Class rapor_ykonsol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores "1" in the button's Tag and then disposes the form. Dispose releases the form
    ''' together with its child controls, so the Tag is written while the button is still live and
    ''' the form cannot be shown again afterwards.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Public, so it can be called from outside the form. Each call issues all ten column calls
    ''' again, so a second call on the same grid depends on how X_Kolon_Ekle handles an index that
    ''' already exists.
    ''' </summary>
    Public Sub Grid1_Olustur()
        ' One Font instance is created per builder and handed to every column of this grid, so
        ' changing the family or size here restyles all ten columns at once.
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' Date columns pass the .NET custom pattern dd.MM.yyyy: a two-digit day and month and a
        ' four-digit year, separated by dots.
        DG1.X_Kolon_Ekle("T", 0, "Tanzim Tarihi", "a_tanzimtar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG1.X_Kolon_Ekle("T", 1, "Vade Tarihi", "a_vadetar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG1.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG1.X_Kolon_Ekle("T", 3, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG1.X_Kolon_Ekle("T", 4, "Cari Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' Name columns get width 200 and most others 100 or 90. The two width arguments are equal
        ' in every call in this file.
        DG1.X_Kolon_Ekle("T", 5, "Cari Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' ##,###.#0 is a .NET custom numeric format. The final 0 forces two decimals and the
        ' integer part has no 0, so 1234.5 shows as 1,234.50 (separators follow the current
        ' culture), 1234.567 rounds to 1,234.57, 0.5 shows as .50 and 0 as .00. Money columns are
        ' the only ones that pass "0" and 4 in the slots the other columns fill with "" and 0.
        DG1.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' The bank fields are named BKOD and BADI in upper case, unlike the a_-prefixed names used
        ' elsewhere; the names are passed exactly as written.
        DG1.X_Kolon_Ekle("T", 7, "Banka Kodu", "BKOD", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG1.X_Kolon_Ekle("T", 8, "Banka Adı", "BADI", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' In this grid, the ID column is the only one with width 10 and False in the second
        ' Boolean slot. DG2 to DG4 repeat that pattern for their a_id column.
        DG1.X_Kolon_Ekle("T", 9, "ID", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' This call comes after the last column in every builder. New columns belong above it,
        ' with indices continuing the 0-based sequence without gaps.
        DG1.X_Tasarim_Yukle()
    End Sub

    Public Sub Grid2_Olustur()
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' Columns 0 to 6 match Grid1_Olustur argument for argument. Only the bank columns and the
        ' ID column differ, so a change to those first seven columns has to be made in each of the
        ' first four builders.
        DG2.X_Kolon_Ekle("T", 0, "Tanzim Tarihi", "a_tanzimtar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 1, "Vade Tarihi", "a_vadetar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 3, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 4, "Cari Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 5, "Cari Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' Bank, branch and account number come from a_banka, a_sube and a_hesap here, instead of
        ' the BKOD and BADI fields used by DG1. That adds one column, so ID moves to index 10.
        DG2.X_Kolon_Ekle("T", 7, "Bankası", "a_banka", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 8, "Şubesi", "a_sube", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 9, "Hesap No", "a_hesap", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Kolon_Ekle("T", 10, "ID", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG2.X_Tasarim_Yukle()
    End Sub

    Public Sub Grid3_Olustur()
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' DG3 and DG4 receive identical column lists, argument for argument, so keeping the two
        ' grids in step means editing both builders.
        DG3.X_Kolon_Ekle("T", 0, "Tanzim Tarihi", "a_tanzimtar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 1, "Vade Tarihi", "a_vadetar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 3, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 4, "Cari Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 5, "Cari Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' Payment place, guarantor and stamp count replace the bank columns of DG1 and DG2 at
        ' indices 7 to 9.
        DG3.X_Kolon_Ekle("T", 7, "Ödeme Yeri", "a_odyeri", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 8, "Kefil", "a_kefi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' The stamp count gets width 200 and no numeric format, so its values are shown with no
        ' numeric formatting string applied, unlike the Tutar column.
        DG3.X_Kolon_Ekle("T", 9, "Pul Adedi", "a_puladet", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Kolon_Ekle("T", 10, "ID", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG3.X_Tasarim_Yukle()
    End Sub

    Public Sub Grid4_Olustur()
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' Same arguments as Grid3_Olustur; only the target, DG4, differs.
        DG4.X_Kolon_Ekle("T", 0, "Tanzim Tarihi", "a_tanzimtar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 1, "Vade Tarihi", "a_vadetar", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 3, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 4, "Cari Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 5, "Cari Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 6, "Tutar", "a_tutar", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 7, "Ödeme Yeri", "a_odyeri", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 8, "Kefil", "a_kefi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 9, "Pul Adedi", "a_puladet", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Kolon_Ekle("T", 10, "ID", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG4.X_Tasarim_Yukle()
    End Sub

    Public Sub Grid5_Olustur()
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' DG5 differs from the first four grids: it has a single date, a_tarih, and an amount
        ' under a_mebla.
        DG5.X_Kolon_Ekle("T", 0, "Tarihi", "a_tarih", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 1, "İşlem No", "a_islemno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 2, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 3, "Tutar", "a_mebla", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 300, 300, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' Borc and Alacak are separate money columns that use the same ##,###.#0 format as the
        ' amount, so 250 is shown as 250.00 in each of them.
        DG5.X_Kolon_Ekle("T", 5, "Borç", "Borc", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 6, "Alacak", "Alacak", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 7, "Kasa Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 8, "Kasa Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' The ISLEM field name is upper case like BKOD in DG1 and is passed unchanged.
        DG5.X_Kolon_Ekle("T", 9, "İşlem Adı", "ISLEM", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' Columns 10 to 14 each pass False in the second Boolean slot, like the ID columns of the
        ' first four grids, but keep width 100 instead of 10.
        DG5.X_Kolon_Ekle("T", 10, "İşlem Yeri", "a_yer", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 11, "İşlem YID", "a_yerid", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 12, "İşlem YTur", "a_yertur", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 13, "İşlem Türü", "a_tur", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Kolon_Ekle("T", 14, "İşlem ID", "a_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG5.X_Tasarim_Yukle()
    End Sub

    Public Sub Grid6_Olustur()
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' Same fifteen columns as Grid5_Olustur. Only the headers at indices 7 and 8 change from
        ' Kasa to Banka, while the field names a_kod and a_adi stay the same.
        DG6.X_Kolon_Ekle("T", 0, "Tarihi", "a_tarih", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 1, "İşlem No", "a_islemno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 2, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 3, "Tutar", "a_mebla", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 300, 300, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 5, "Borç", "Borc", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 6, "Alacak", "Alacak", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 7, "Banka Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 8, "Banka Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 9, "İşlem Adı", "ISLEM", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 10, "İşlem Yeri", "a_yer", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 11, "İşlem YID", "a_yerid", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 12, "İşlem YTur", "a_yertur", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 13, "İşlem Türü", "a_tur", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Kolon_Ekle("T", 14, "İşlem ID", "a_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG6.X_Tasarim_Yukle()
    End Sub


    Public Sub Grid7_Olustur()
        Dim GRID_FONT As New Font("Arial", 8, FontStyle.Regular)
        ' Columns 0 to 9 follow the DG5 layout with Cari headers at indices 7 and 8. After them
        ' come only a_tur and a_id, at indices 10 and 11 with width 10; this grid defines no
        ' a_yer, a_yerid or a_yertur column.
        DG7.X_Kolon_Ekle("T", 0, "Tarihi", "a_tarih", 90, 90, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 1, "İşlem No", "a_islemno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 2, "Belge No", "a_belgeno", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 3, "Tutar", "a_mebla", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 300, 300, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 5, "Borç", "Borc", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 6, "Alacak", "Alacak", 100, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 7, "Cari Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 8, "Cari Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 9, "İşlem Adı", "ISLEM", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        ' a_tur is the one non-ID column in this file that gets the narrow width 10 together with
        ' False in the second Boolean slot.
        DG7.X_Kolon_Ekle("T", 10, "Tur", "a_tur", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Kolon_Ekle("T", 11, "ID", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, GRID_FONT)
        DG7.X_Tasarim_Yukle()
    End Sub


End Class
