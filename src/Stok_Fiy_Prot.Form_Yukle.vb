' Sets up a form that lists records pairing account (cari) and stock fields with start and end
' dates, a price policy, a fixed price and discount percentages. On load it defines the grid
' columns, a searchable-field list with comparison criteria, a chain of edit inputs and a 26-entry
' price list. It then calls Sube_Doldur and runs SGruplar1. Two event handlers keep focus on the
' search box when the form is reactivated and block tab changes while TAB_IZIN is 0.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.KUL
Imports System.Drawing.Color
Partial Public Class Stok_Fiy_Prot
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activated fires every time the form regains focus, not only on first show, so the cursor
    ''' returns to the search text each time the user switches back from another window.
    ''' </summary>
    Private Sub Stok_Fiy_Prot_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Tm_Arama.Metin.Focus()


    End Sub
    ''' <summary>
    ''' Any attempt to change tabs is cancelled while TAB_IZIN equals 0; any other value lets the
    ''' switch go through.
    ''' </summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TAB_IZIN = 0 Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' The order is grid columns, search field and criteria lists, the input chain, the price list,
    ''' then Sube_Doldur and SGruplar1.
    ''' </summary>
    Public Sub Stok_Fiy_Prot_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' A single bold 8-point Arial instance is shared by every column below rather than created
        ' per column.
        Dim AyFont As New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)
        ' Indexes run 0 to 35 without gaps, giving 36 columns. The two "@"-headed columns differ
        ' from all others only in passing False as the eleventh argument.
        XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)

        XGrid1.X_Kolon_Ekle("T", 2, "Kodu", "KOD", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 3, "Adı", "ADI", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        ' Both date columns pass the day.month.four-digit-year pattern dd.MM.yyyy.
        XGrid1.X_Kolon_Ekle("T", 4, "Baş.Tarih", "BTAR", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 5, "Son.Tarih", "STAR", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 6, "Türü", "TUR", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 7, "Cari Id", "CID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 8, "Cari Kodu", "CKOD", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 9, "Cari Adı", "CADI", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 10, "Cari Grup", "CGRUP", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 11, "Stok Id", "SID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 12, "Stok Kodu", "SKOD", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 13, "Stok Adı", "SADI", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 14, "Stok Grup 5", "SGRP5", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 15, "Fiyat Politikası", "FPOL", 80, 15, "0", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        ' This is the only column with a numeric pattern and a nonzero ninth argument (4). Read as
        ' a .NET custom format, "##,###.#0" turns 1234.5 into 1,234.50 and 0.5 into .50 with no
        ' leading zero, since no integer digit is required.
        XGrid1.X_Kolon_Ekle("T", 16, "Sabit Fiyat", "SFIY", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 17, "Tüm Cari", "a_tumcari", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 18, "Tüm Stok", "a_tumstok", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 19, "Seviye", "a_seviye", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 20, "İsk%", "a_isk", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 21, "İsk1%", "a_isk1", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 22, "İsk2%", "a_isk2", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 23, "İsk3%", "a_isk3", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 24, "İsk4%", "a_isk4", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 25, "İsk5%", "a_isk5", 70, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)

        ' Stock group 5 already sits at column 14, so this block runs 1 to 4 and then jumps to 6.
        XGrid1.X_Kolon_Ekle("T", 26, "Stok Grup(1)", "a_grup1", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 27, "Stok Grup(2)", "a_grup2", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 28, "Stok Grup(3)", "a_grup3", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 29, "Stok Grup(4)", "a_grup4", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 30, "Stok Grup(6)", "a_grup6", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)

        XGrid1.X_Kolon_Ekle("T", 31, "Cari Türü", "a_cturu", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 32, "Cari Grup(1)", "a_ogrup1", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 33, "Cari Grup(2)", "a_ogrup2", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 34, "Cari Grup(3)", "a_ogrup3", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)
        XGrid1.X_Kolon_Ekle("T", 35, "Cari Grup(4)", "a_ogrup4", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, AyFont)

        ' Called only after all 36 X_Kolon_Ekle calls, so whatever it applies sees the complete
        ' column set.
        XGrid1.X_Tasarim_Yukle()

        ' Two string columns: a_kod becomes the combo's value and a_adi its visible label.
        Dim DtAyarlar As New DataTable
        Dim mrow As DataRow
        Dim TXT_FILTRE As String = ""
        DtAyarlar.Columns.Add("a_kod")
        DtAyarlar.Columns.Add("a_adi")

        mrow = DtAyarlar.NewRow
        ' Each value is tfrm followed by a table.column name. Most come from stokfiypro, and the
        ' account and stock code and name come from cari and stok.
        mrow("a_kod") = tfrm & "stokfiypro.a_kod"
        mrow("a_adi") = "Kodu"
        DtAyarlar.Rows.Add(mrow)


        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_adi"
        mrow("a_adi") = "Adı"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_btarih"
        mrow("a_adi") = "Baş.Tarih"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_starih"
        mrow("a_adi") = "Son.Tarih"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_tur"
        mrow("a_adi") = "Türü"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_cari_id"
        mrow("a_adi") = "Cari Id"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "cari.a_kod"
        mrow("a_adi") = "Cari Kodu"
        DtAyarlar.Rows.Add(mrow)


        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "cari.a_adi"
        mrow("a_adi") = "Cari Adı"
        DtAyarlar.Rows.Add(mrow)


        mrow = DtAyarlar.NewRow
        ' The account group is taken from stokfiypro, unlike the account code and name just above,
        ' which come from cari.
        mrow("a_kod") = tfrm & "stokfiypro.a_cgrup"
        mrow("a_adi") = "Cari Grup"
        DtAyarlar.Rows.Add(mrow)


        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_stok_id"
        mrow("a_adi") = "Stok Id"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stok.a_kod"
        mrow("a_adi") = "Stok Kodu"
        DtAyarlar.Rows.Add(mrow)


        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stok.a_adi"
        mrow("a_adi") = "Stok Adı"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_grup5"
        mrow("a_adi") = "Stok Grup 5"
        DtAyarlar.Rows.Add(mrow)

        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_fiypol"
        mrow("a_adi") = "Fiyat Politikası"
        DtAyarlar.Rows.Add(mrow)


        mrow = DtAyarlar.NewRow
        mrow("a_kod") = tfrm & "stokfiypro.a_fiyat"
        mrow("a_adi") = "Sabit Fiyat"
        DtAyarlar.Rows.Add(mrow)


        ' Exactly 15 fields are offered for searching. The stock and account group columns,
        ' discount percentages and the Tüm Cari, Tüm Stok and Seviye columns are not in this list.
        CB_Alanlar.Items.Clear()

        CB_Alanlar.ValueMember = "a_kod"
        CB_Alanlar.DisplayMember = "a_adi"
        ' ValueMember and DisplayMember are set before DataSource, so the binding uses them at
        ' once. SelectedValue then returns the qualified column string while the box shows the
        ' label. Index 0 selects "Kodu", whose value is tfrm & "stokfiypro.a_kod".
        CB_Alanlar.DataSource = DtAyarlar
        CB_Alanlar.SelectedIndex = 0

        CB_Kriter.Items.Clear()

        ' Seven comparison criteria; the first, Benzer, becomes the default below.
        CB_Kriter.Items.Add("Benzer")
        CB_Kriter.Items.Add("Eşit")
        CB_Kriter.Items.Add("Eşit Değil")
        CB_Kriter.Items.Add("Büyük")
        CB_Kriter.Items.Add("Küçük")
        CB_Kriter.Items.Add("Büyük Eşit")
        CB_Kriter.Items.Add("Küçük Eşit")

        CB_Kriter.SelectedIndex = 0

        ' Each call's second argument names the next input and the third the previous one, giving
        ' the sequence KOD, ADI, BTAR, STAR, SFIY. TM_KOD passes itself as previous. The numbers
        ' 20, 50, 10, 10 and 12 are the per-field length argument.
        TM_KOD.Yukle2("KOD", TM_ADI, TM_KOD, Blue, LightSteelBlue, Black, White, 20, "", Me)
        TM_ADI.Yukle2("ADI", TB_BTAR, TM_KOD, Blue, LightSteelBlue, Black, White, 50, "", Me)
        ' Both date inputs pass TTAR.TARIH where the text inputs pass an empty string.
        TB_BTAR.Yukle2("BTAR", TB_STAR, TM_ADI, Blue, LightSteelBlue, Black, White, 10, TTAR.TARIH, Me)
        TB_STAR.Yukle2("STAR", TN_SFIY, TB_BTAR, Blue, LightSteelBlue, Black, White, 10, TTAR.TARIH, Me)
        ' TN_SFIY passes itself as the next control, closing the chain. It passes "0" in the slot
        ' the others fill with "" or TTAR.TARIH, matching the "0" given to numeric grid columns.
        TN_SFIY.Yukle2("SFIY", TN_SFIY, TB_STAR, Blue, LightSteelBlue, Black, White, 12, "0", Me)


        ' 26 entries are added in suffix order, so an item's index equals its two-digit suffix;
        ' XL_Fiyat07, for example, is index 7.
        ComboBox4.Items.Add(XL_Fiyat00)
        ComboBox4.Items.Add(XL_Fiyat01)
        ComboBox4.Items.Add(XL_Fiyat02)
        ComboBox4.Items.Add(XL_Fiyat03)
        ComboBox4.Items.Add(XL_Fiyat04)
        ComboBox4.Items.Add(XL_Fiyat05)
        ComboBox4.Items.Add(XL_Fiyat06)
        ComboBox4.Items.Add(XL_Fiyat07)
        ComboBox4.Items.Add(XL_Fiyat08)
        ComboBox4.Items.Add(XL_Fiyat09)
        ComboBox4.Items.Add(XL_Fiyat10)
        ComboBox4.Items.Add(XL_Fiyat11)
        ComboBox4.Items.Add(XL_Fiyat12)
        ComboBox4.Items.Add(XL_Fiyat13)
        ComboBox4.Items.Add(XL_Fiyat14)
        ComboBox4.Items.Add(XL_Fiyat15)
        ComboBox4.Items.Add(XL_Fiyat16)
        ComboBox4.Items.Add(XL_Fiyat17)
        ComboBox4.Items.Add(XL_Fiyat18)
        ComboBox4.Items.Add(XL_Fiyat19)
        ComboBox4.Items.Add(XL_Fiyat20)
        ComboBox4.Items.Add(XL_Fiyat21)
        ComboBox4.Items.Add(XL_Fiyat22)
        ComboBox4.Items.Add(XL_Fiyat23)
        ComboBox4.Items.Add(XL_Fiyat24)
        ComboBox4.Items.Add(XL_Fiyat25)
        ComboBox4.SelectedIndex = 0

        ' Runs only after every combo and input above has been set up.
        Sube_Doldur()


        ' Both properties are set before Calistir so the call sees Calis as True and Birlikte as
        ' False.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

    End Sub


End Class
