' Prepares the invoice report form each time it loads. It declares the result grid's 125 columns,
' indices 0 to 124, with headers, field names, widths and formats, then applies the grid's layout.
' It then fills the filter controls with fixed items, defaults or rows read through SQL_TABLO and
' SQL_TABLO_2005: date and time range, warehouse, user, staff, direction, two three-way filters,
' report type, order type, branch and invoice type. Most lookup table names are built by putting
' KUL.tfrm or KUL.tper in front of a base name, so those values must be set before the form opens.
' The handler ends by moving the form to the top-left corner and calling Lisan_Yukle on the whole
' form.
#Region "Imports"

Imports eyaz.eyazdll4
Imports ELisansExtensions

#End Region

Partial Public Class rapor_fatura
    Inherits Form

    ''' <summary>
    ''' Runs the whole setup in one fixed order. Grid columns come first, then the layout call, then
    ''' the filter controls. It closes with positioning and the Lisan_Yukle call.
    ''' </summary>
    Private Sub rapor_fatura_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' SQL and Tablo are reused for each lookup query, and i is shared by every loop, so each
        ' query overwrites the previous result before it is read.
        Dim SQL As String = ""
        Dim Tablo As New DataTable
        Dim i As Integer = 0

        ' Tabl holds only the attribute list bound to CbMs2. The other lookups go through Tablo.
        Dim Tabl As New DataTable

        ' One bold 8-point Arial font object is created here and passed to every column
        ' declaration below.
        Dim Gfont As New Font("Arial", 8, FontStyle.Bold)

        ' Each call passes "T", a column index, a header, the field name the column reads and two
        ' widths. Text columns use 150 and 200 and leave the three format arguments empty. Indices
        ' run from 0 to 124 with no gaps, so a new column takes the next free index. The Boolean
        ' just before the two colours is the only per-column flag that varies. It is True here and
        ' False for the next column.
        DGV1.X_Kolon_Ekle("T", 0, "Cari Kodu", "C_KOD", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 1, "Cari Adı", "C_ADI", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 2, "Cari Alt.Adı", "C_AADI", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 3, "İlgili", "C_ILGILI", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 4, "Ünvan 1", "C_UNVAN1", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 5, "Ünvan 2", "C_UNVAN2", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 6, "Fat.Adres 1", "C_FATADRES1", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 7, "Fat.Adres 2", "C_FATADRES2", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 8, "Fat.Adres 3", "C_FATADRES3", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 9, "Telefon", "C_FTEL", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 10, "Fax", "C_FFAX", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 11, "GSM", "C_FGSM", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 12, "Şehir", "C_FSEHIR", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 13, "E-Posta", "C_FMAIL", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 14, "Web", "C_FWEB", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 15, "P.Kodu", "C_FPKOD", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 16, "Ülke", "C_FULKE", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 17, "Sevk.Adres 1", "C_SKADRES1", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 18, "Sevk.Adres 2", "C_SKADRES2", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 19, "Sevk.Adres 3", "C_SKADRES3", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 20, "Telefon", "C_STEL", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 21, "Fax", "C_SFAX", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 22, "GSM", "C_SGSM", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 23, "Şehir", "C_SSEHIR", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 24, "E-Posta", "C_SEMAIL", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 25, "Web", "C_SWEB", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 26, "P.Kodu", "C_SPKOD", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 27, "Ülke", "C_SULKE", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 28, "Vergi Nosu", "C_VERGINO", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 29, "Vergi Dairesi", "C_VERGIDA", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' Numeric columns use 100 and 20, a "0" default, the .NET pattern ##,##0.#0###### and 4.
        ' The last zero sits in the second decimal place, so the pattern always shows at least two
        ' decimals and at most eight. For example, 1234.5 prints as 1,234.50, 3 as 3.00 and 0.125
        ' as 0.125, with group and decimal marks taken from the current culture.
        DGV1.X_Kolon_Ekle("T", 30, "Alış Bakiye", "C_ALBAKIYE", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 31, "Satış Bakiye", "C_SATBAKIYE", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 32, "Bakiye", "C_BAKIYE", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        ' The balance type is a text column, so it skips the numeric format arguments that its
        ' three neighbours pass.
        DGV1.X_Kolon_Ekle("T", 33, "B/A", "C_BAKIYETUR", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)


        ' Columns 34 to 45 read invoice header fields with the F_ prefix. Three of them are dates
        ' and the rest are the invoice's totals.
        DGV1.X_Kolon_Ekle("T", 34, "işlem No", "F_ISLNO", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 35, "Belge No", "F_BELNO", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        ' Date columns pass only the format dd.MM.yyyy, with no default or trailing 4. The 5th of
        ' March therefore shows as 05.03 followed by the four-digit year.
        DGV1.X_Kolon_Ekle("T", 36, "Tarih", "F_TARIH", 100, 20, , "dd.MM.yyyy", , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 37, "Vade Tarihi", "F_VTARIH", 100, 20, , "dd.MM.yyyy", , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 38, "İrsaliye Tarihi", "F_ITARIH", 100, 20, , "dd.MM.yyyy", , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 39, "Fat A/K", "F_AcKa", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 40, "Açıklama", "F_ACIKLAMA", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 41, "Fat.İsk.Toplamı", "F_ISKTOPLAM", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 42, "Fat.Kdv.Toplamı", "F_KDVTOPLAM", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 43, "Fat.Ötv.Toplamı", "F_OTVTOPLAM", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 44, "Fat.Genel Toplamı", "F_TUTTOPLAM", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 45, "Fat.Tev.Toplamı", "F_TEVKIFAT", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' Columns 46 to 66 carry per-line values: quantity, price, amount, tax and discount rates,
        ' unit conversion fields and the currency amount, rate and code.
        DGV1.X_Kolon_Ekle("T", 46, "Miktar", "MIKTAR", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 47, "Fiyat", "FIYAT", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 48, "Tutar", "TUTAR", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 49, "Kdv%", "FK_KDVOR", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 50, "Kdv Tut", "FK_KDVTUT", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 51, "isk %1", "FK_ISKOR1", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 52, "isk %2", "FK_ISKOR2", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 53, "isk %3", "FK_ISKOR3", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 54, "isk %4", "FK_ISKOR4", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 55, "isk %5", "FK_ISKOR5", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 56, "isk %6", "FK_ISKOR6", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 57, "Ötv & ", "FK_OTVOR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 58, "Ötv Tut", "FK_OTVTUT", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        DGV1.X_Kolon_Ekle("T", 59, "Açıklama", "FK_ACIKLAMA", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 60, "Birim", "FK_ISL_BIRIM", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 61, "Brm.Çarp.", "FK_ISL_BIRIM_CARP", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 62, "Brm.Mik.", "FK_ISL_BIRIM_MIKTAR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 63, "Brm.Fiy.", "FK_ISL_BIRIM_FIYAT", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 64, "Döv.Tut.", "a_dtut", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 65, "Döv.Kur.", "a_dkur", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 66, "Döv.Kod.", "a_dovkod", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' Columns 67 to 100 come from the stock card: codes, names, units, rates, quantity
        ' movement, six special prices and six group fields.
        DGV1.X_Kolon_Ekle("T", 67, "Stok Kodu", "S_KOD", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 68, "Stok Adı", "S_ADI", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 69, "Stok Alt.Adı", "S_AADI", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 70, "Birim", "S_BIRIM", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 71, "Stok E-Tic Kod", "S_EKOD", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 72, "Stok E-Tic Adı", "S_EADI", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 73, "Özel Kod", "S_OKOD", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 74, "Barkod", "S_BARKOD", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 75, "1.Brm", "S_1BIRIM", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 76, "1.Brm.Çarp.", "S_1BIRIMCAR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 77, "2.Brm", "S_2BIRIM", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 78, "2.Brm.Çarp.", "S_2BIRIMCAR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 79, "Al.Kdv Oran", "S_ALKDVOR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 80, "Sat.Kdv Oran", "S_SATKDVOR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 81, "Al.İsk Oran", "S_ALISKOR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 82, "Sat.İsk Oran", "S_SATISKOR", 100, 20, "0", "##,##0.#0######", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 83, "Açıklama", "S_ACIKLAMA", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' The entered, issued and remaining quantities are numeric columns, and all three have the
        ' varying flag set to True.
        DGV1.X_Kolon_Ekle("T", 84, "Giriş Mik.", "S_GIRENMIK", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 85, "Çıkış Mik.", "S_CIKANMIK", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 86, "Kalan Mik.", "S_KALANMIK", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        DGV1.X_Kolon_Ekle("T", 87, "Alış Fiyatı", "S_ALFIYAT", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 88, "Satış Fiyatı", "S_SATFIYAT", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 89, "Özel Fiyat 1", "S_OZLFIYAT1", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 90, "Özel Fiyat 2", "S_OZLFIYAT2", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 91, "Özel Fiyat 3", "S_OZLFIYAT3", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 92, "Özel Fiyat 4", "S_OZLFIYAT4", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 93, "Özel Fiyat 5", "S_OZLFIYAT5", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 94, "Özel Fiyat 6", "S_OZLFIYAT6", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        DGV1.X_Kolon_Ekle("T", 95, "Grup 1", "S_GRUP1", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 96, "Grup 2", "S_GRUP2", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 97, "Grup 3", "S_GRUP3", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 98, "Grup 4", "S_GRUP4", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 99, "Grup 5", "S_GRUP5", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 100, "Grup 6", "S_GRUP6", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' The collected amount stands alone at index 101, between the stock group fields and the
        ' RF_ columns.
        DGV1.X_Kolon_Ekle("T", 101, "Tahsilat Tutarı", "TahsilatTutar", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' Columns 102 to 111 have the RF_ prefix. Two are dates formatted like the invoice dates,
        ' and the rest are text columns.
        DGV1.X_Kolon_Ekle("T", 102, "Rap.İlk.Tar.", "RF_Btar", 100, 20, , "dd.MM.yyyy", , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 103, "Rap.Son.Tar.", "RF_Star", 100, 20, , "dd.MM.yyyy", , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 104, "Hr.Tür.", "RF_Htur", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 105, "Depo", "RF_Depo", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 106, "Kullanıcı", "RF_Kullanici", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 107, "Personel", "RF_Personel", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 108, "A/K", "RF_AcKap", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 109, "Bas.Car.", "RF_Bas_Car", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 110, "Son.Car.", "RF_Son_Car", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 111, "Plan", "RF_Plan", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' Columns 112 to 118 hold the warehouse and branch names and the invoicing account's name,
        ' two address lines and tax fields.
        DGV1.X_Kolon_Ekle("T", 112, "Depo", "a_depo_adi", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 113, "Şube", "a_sube_adi", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 114, "Fat.Cari", "a_fcari", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 115, "Fat.Adres 1", "FatCariAdres1", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 116, "Fat.Adres 2", "FatCariAdres2", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 117, "Vergi Nosu", "FatCariVN", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 118, "Vergi Dairesi", "FatCariVD", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' These two text columns sit beside the YAYINCI and YAZAR inputs set up further down.
        DGV1.X_Kolon_Ekle("T", 119, "Yayıncı", "a_yayinevi", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 120, "Eser Sahibi", "a_yazar", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' The user name and record date columns follow. The date uses the same dd.MM.yyyy format
        ' as the other date columns.
        DGV1.X_Kolon_Ekle("T", 121, "Kullaıcı Adı", "KullaniciAdi", 150, 200, , , , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 122, "Kay.Tar.", "KayitTarih", 100, 20, , "dd.MM.yyyy", , True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' The stock and account IDs close the list at indices 123 and 124. They pass no format
        ' arguments, and their varying flag is True.
        DGV1.X_Kolon_Ekle("T", 123, "Stok ID", "S_ID", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)
        DGV1.X_Kolon_Ekle("T", 124, "Cari ID", "C_ID", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Gfont)

        ' This call comes after the last column is declared, so all 125 columns exist when the
        ' layout is applied.
        DGV1.X_Tasarim_Yukle()

        ' The two properties are assigned before Calistir is called, so that call runs with Calis
        ' set to True and Birlikte set to False.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

        ' This three-row lookup is built in memory with ids 1, 2 and 3 and one-letter names. It is
        ' not read from the database.
        Dim D_Sorgu As New DataTable

        D_Sorgu.Columns.Add("a_id", GetType(Integer))
        D_Sorgu.Columns.Add("a_adi", GetType(String))
        D_Sorgu.Rows.Add(1, "S")
        D_Sorgu.Rows.Add(2, "A")
        D_Sorgu.Rows.Add(3, "T")

        ' The fourth argument is True here and for the warehouse list, but False for the attribute
        ' list below.
        CbMs1.Ekle_Data(D_Sorgu, "a_id", "a_adi", True)

        SQL = ""
        ' The attribute names come from stok_oznitelik, sorted by a_adi, and are bound by a_id and
        ' a_adi.
        SQL = "Select a_id, a_adi"
        SQL &= " From " & KUL.tfrm & "stok_oznitelik"
        SQL &= " Order By a_adi"
        Tabl = SQL_TABLO(SQL, "T", False, False, False)
        CbMs2.Ekle_Data(Tabl, "a_id", "a_adi", False)

        ' The bounds are inclusive, so 31 entries, 0 through 30, are reset. Each gets TIP 0 and
        ' all six OK fields set to XL_Tumu.
        For i = 0 To 30
            FL(i).TIP = 0
            FL(i).OK1 = XL_Tumu
            FL(i).OK2 = XL_Tumu
            FL(i).OK3 = XL_Tumu
            FL(i).OK4 = XL_Tumu
            FL(i).OK5 = XL_Tumu
            FL(i).OK6 = XL_Tumu
        Next

        ' The default range covers the whole current year. For year Y the text boxes read 01.01.Y
        ' and 31.12.Y, in the same day.month.year order as the grid's date columns.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year
        ' With the times starting at 00:00:00 and ending at 23:59:59, the default range covers the
        ' entire first and last day of the year.
        TbSaat1.TextBox1.Text = "00:00:00"
        TbSaat2.TextBox1.Text = "23:59:59"

        ' The warehouses come from the prefixed ambar table, ordered by name, and are bound with
        ' the same True flag as the three-row lookup.
        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tfrm & "ambar"
        SQL &= " ORDER BY a_adi"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        CbM_Depo.Ekle_Data(Tablo, "a_id", "a_adi", True)

        '----------------------------------------------------------------------------------------------------

        SQL = ""
        ' tbl_user is read without the KUL.tfrm prefix that the other lookup tables use.
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM tbl_user"
        SQL &= " ORDER BY a_adi"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        K_Combo.Items.Clear()
        ' Index 0 is the all-users entry, so a real user's item sits at its row index plus one.
        K_Combo.Items.Add(Sozlukde_Bul("Tüm Kullanıcılar", L_LISAN))
        For i = 0 To Tablo.Rows.Count - 1
            ' Each item is the value Yasla returns for the name, 200 and "SOL", with the numeric
            ' id appended. The id is therefore the trailing part of the item's text. An empty
            ' result table leaves only the all-users entry.
            K_Combo.Items.Add(Yasla(NULA(Tablo, i, "a_adi"), 200, "SOL") & NULN(Tablo, i, "a_id"))
        Next
        ' Selecting index 0 makes all users the default filter.
        K_Combo.SelectedIndex = 0

        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tfrm & "personel"
        ' Only staff whose a_statu equals XL_Aktif are listed. The value is placed inside an N''
        ' string literal in the query text.
        SQL &= " WHERE a_statu = N'" & XL_Aktif & "'"
        SQL &= " ORDER BY a_adi"
        Tablo = SQL_TABLO(SQL, "T", False, False, False)
        P_Combo.Items.Clear()
        ' Staff items follow the same layout as the user items, with index 0 as the all-staff
        ' entry.
        P_Combo.Items.Add("Tüm Personeller")
        For i = 0 To Tablo.Rows.Count - 1
            P_Combo.Items.Add(Yasla(NULA(Tablo, i, "a_adi"), 200, "SOL") & NULN(Tablo, i, "a_id"))
        Next
        P_Combo.SelectedIndex = 0

        T_Combo.Items.Clear()
        ' The direction filter has two entries, and the first one is selected by default.
        T_Combo.Items.Add(Sozlukde_Bul("Satışlar", L_LISAN))
        T_Combo.Items.Add(Sozlukde_Bul("Alışlar", L_LISAN))
        T_Combo.SelectedIndex = 0

        ' This filter has three entries: all at index 0, then the two choices at indices 1 and 2.
        O_Combo.Items.Clear()
        O_Combo.Items.Add(XL_Tumu)
        O_Combo.Items.Add(Sozlukde_Bul("Olanlar", L_LISAN))
        O_Combo.Items.Add(Sozlukde_Bul("Olmayanlar", L_LISAN))
        O_Combo.SelectedIndex = 0

        ' The open/closed filter follows the same all-first layout, and index 0 is selected.
        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(Sozlukde_Bul("Açık", L_LISAN))
        ComboBox6.Items.Add(Sozlukde_Bul("Kapalı", L_LISAN))
        ComboBox6.SelectedIndex = 0

        ' Both lists are emptied before the four queries append to them, so each load starts from
        ' only the rows read below.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()

        ' ListBox1 collects the maxid rows whose a_deger is -1, first for SCFAT and then for
        ' SGFAT. Each item reads "id - name", so id 12 with name X shows as "12 - X".
        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tper & "maxid"
        SQL &= " WHERE (a_tur = N'SCFAT')"
        SQL &= " AND (a_deger = -1)"
        Tablo = SQL_TABLO(SQL, "veri", False, False, False)
        For i = 0 To Tablo.Rows.Count - 1
            ListBox1.Items.Add(NULA(Tablo, i, "a_id") & " - " & NULA(Tablo, i, "a_adi"))
        Next

        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tper & "maxid"
        SQL &= " WHERE (a_tur = N'SGFAT')"
        SQL &= " AND (a_deger = -1)"
        Tablo = SQL_TABLO(SQL, "veri", False, False, False)
        For i = 0 To Tablo.Rows.Count - 1
            ListBox1.Items.Add(NULA(Tablo, i, "a_id") & " - " & NULA(Tablo, i, "a_adi"))
        Next

        ' ListBox2 collects the rows whose a_deger is 1, this time SGFAT first and SCFAT second. A
        ' row with any other a_deger value appears in neither list.
        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tper & "maxid"
        SQL &= " WHERE (a_tur = N'SGFAT')"
        SQL &= " AND (a_deger = 1)"
        Tablo = SQL_TABLO(SQL, "veri", False, False, False)
        For i = 0 To Tablo.Rows.Count - 1
            ListBox2.Items.Add(NULA(Tablo, i, "a_id") & " - " & NULA(Tablo, i, "a_adi"))
        Next

        SQL = ""
        SQL = "SELECT a_id, a_adi"
        SQL &= " FROM " & KUL.tper & "maxid"
        SQL &= " WHERE (a_tur = N'SCFAT')"
        SQL &= " AND (a_deger = 1)"
        Tablo = SQL_TABLO(SQL, "veri", False, False, False)
        For i = 0 To Tablo.Rows.Count - 1
            ListBox2.Items.Add(NULA(Tablo, i, "a_id") & " - " & NULA(Tablo, i, "a_adi"))
        Next

        ' The report type list has four fixed entries, and the first detailed list is the default.
        ComboBox7.Items.Clear()
        ComboBox7.Items.Add("Detaylı Liste")
        ComboBox7.Items.Add("Detaylı Liste Tabloda")
        ComboBox7.Items.Add("Başlık Listesi")
        ComboBox7.Items.Add("Hareket Özel Kod Gruplu")
        ComboBox7.SelectedIndex = 0

        ' Each order type entry starts with its number, so that number is embedded in the item
        ' text.
        ComboBox8.Items.Clear()
        ComboBox8.Items.Add("33 Alınan Sipariş")
        ComboBox8.Items.Add("34 Verilen Sipariş")
        ComboBox8.SelectedIndex = 0

        ' Val returns the leading numeric part of KUL.KOD as a Double. "12" gives 12, and text
        ' that starts with no digits gives 0.
        genel.CbM_Sube_Doldur(Me.CbM_Sube, Val(KUL.KOD), True, Me.CB_IS_SUBE, True)

        ' The Tag strings identify the publisher and author inputs. T_ENT_GIT links YAYINCI to
        ' YAZAR, and YAZAR to Button1, in that order.
        YAYINCI.T_BASLIK.Text = Sozlukde_Bul("Satıcı Yayıncı", L_LISAN)
        YAYINCI.T_BASLIK.Tag = "YAYIN_EVI_Y"
        YAYINCI.T_ENT_GIT = YAZAR

        YAZAR.T_BASLIK.Text = Sozlukde_Bul("Eser Sahibi", L_LISAN)
        YAZAR.T_BASLIK.Tag = "YAZAR_Y"
        YAZAR.T_ENT_GIT = Button1

        ' The publisher and author panel becomes visible only when the activity setting equals the
        ' translated phrase. Otherwise its visibility is left as it was.
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            PNL_YazarYayin.Visible = True
        End If

        CGrp.Init()

        ' The account code input gets a translated header and the tag CARI_Y. Its T_ENT_GIT also
        ' points to Button1.
        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "CARI_Y"
        HL_LISTE1.T_ENT_GIT = Button1

        Dim dt As Data.DataTable
        Dim dr As Data.DataRow

        ' The empty table created first is replaced by the result of SQL_TABLO_2005 on B_SQL. That
        ' result must contain the a_id and a_adi columns for the extra row below.
        dt = New Data.DataTable
        SQL = "Select a_id, a_adi"
        SQL &= " From " & KUL.tfrm & "faturatur"
        SQL &= " Order By a_adi"
        dt = SQL_TABLO_2005(B_SQL, SQL, "T", True, False, False, False)
        ' An all entry with id 0 is appended after the sorted invoice types, so it appears at the
        ' end of the list rather than in name order.
        dr = dt.NewRow()
        dr.Item("a_id") = 0
        dr.Item("a_adi") = "Tümü"
        dt.Rows.Add(dr)

        ' The value and display members are set before DataSource is assigned. Setting
        ' SelectedValue to 0 then picks the appended all row, as long as no invoice type has id 0.
        ComboBox9.ValueMember = "a_id"
        ComboBox9.DisplayMember = "a_adi"
        ComboBox9.DataSource = dt
        ComboBox9.SelectedValue = 0

        Me.Location = New Point(0, 0)
        ' Lisan_Yukle receives "T-SET" and the form itself, and it runs after every control above
        ' has been filled.
        Lisan_Yukle("T-SET", Me)
    End Sub
End Class
