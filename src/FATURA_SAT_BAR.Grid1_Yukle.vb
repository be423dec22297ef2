' Builds the column layout of the DevExpress grid XGrid1 and loads the two lookup tables it needs.
' Grid1_Yukle reads warehouses from a table whose name is KUL.tfrm followed by "ambar", and
' currencies from tbl_doviz, both through SQL_TABLO. It then registers 61 columns, indices 0
' through 60, with XGrid1.X_Kolon_Ekle, and four KUL parameter flags change how some of those
' columns are added. Each lookup table goes to one of the two column calls that take a DataTable,
' and each query renames its display column to that column's field name. The view options are set
' only after every column exists, and Filtre_Kapat runs last.
Imports eyaz.eyazdll4
Imports System.Math
Imports System.Windows
Imports System.Windows.Forms
Imports eyaz.Extensions

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each X_Kolon_Ekle call passes its column index explicitly: second argument in the plain
    ''' form, third in the DataTable form. In both branches of every condition the indices run from
    ''' 0 to 60 with no gaps or repeats, so no parameter flag can shift the index of a later column.
    ''' </summary>
    Sub Grid1_Yukle()
        Dim ambar As New DataTable

        Dim dovizdt As New DataTable

        ' The warehouse table name is built by joining KUL.tfrm and "ambar", so the rows read
        ' depend on KUL.tfrm as it stands when this runs. The currency table name below is fixed.
        Dim comm As String = ""
        ' a_adi is renamed to a_ambar_adi, which is the field name given to column 45, the combo
        ' column that receives this table.
        comm = "SELECT a_id, a_adi as a_ambar_adi"
        comm = comm & " FROM " & KUL.tfrm & "ambar"
        ambar = SQL_TABLO(comm, "T", False, False, False)

        ' a_kod is renamed to sdovadi to match the field name of column 50, the other column that
        ' takes a DataTable. Any rename here must change both places together.
        comm = "SELECT a_id, a_kod as sdovadi"
        comm = comm & " FROM tbl_doviz"
        dovizdt = SQL_TABLO(comm, "T", False, False, False)

        ' One bold 8-point Arial Font object is created once and passed to every column call
        ' below.
        Dim P As New Font("Arial", 8, FontStyle.Bold)

        ' The arguments run in this order: a code string, the index, display text, a field name,
        ' two numbers, two strings, an alignment, two Booleans, back and fore colours, a sort mode
        ' and the font. Every column here is NotSortable.
        XGrid1.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)    '0
        XGrid1.X_Kolon_Ekle("T", 1, "Sıra", "sira", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)  '1
        XGrid1.X_Kolon_Ekle("T", 2, "Sıra No", "sirano", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)    '2
        XGrid1.X_Kolon_Ekle("T", 3, "Stok_Id", "sid", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P) '3

        ' Column 4 is the only column added with the code "BT". Every other column uses "T", "HM"
        ' or "CBRO".
        XGrid1.X_Kolon_Ekle("BT", 4, "Stok Kodu", "skod", 70, 20, "", "", eyaz.eyazdll4.DGHC.Sol, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)        '4
        XGrid1.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        XGrid1.X_Kolon_Ekle("HM", 6, "İ.Miktar", "sbrmmik", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 80, 20, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        ' When KUL.PRM_EHa_ffiyat equals XL_Hayir, this column gets code "T" and True as its first
        ' Boolean. For any other value it gets "HM" and False. The other arguments are the same in
        ' both branches, and the Kdv and discount blocks below follow the same pattern.
        If KUL.PRM_EHa_ffiyat = eyaz.eyazdll4.XL_Hayir Then
            ' The format "##,##0.#0######" keeps at least one integer digit and shows two to eight
            ' decimals. For example, 1234.5 shows as 1,234.50 and 0.123456789 rounds to
            ' 0.12345679. The separators follow the current culture.
            XGrid1.X_Kolon_Ekle("T", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        Else
            XGrid1.X_Kolon_Ekle("HM", 8, "İ.Br.Fiyat", "sbrmfiy", 100, 10, "0", "##,##0.#0######", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        End If
        If KUL.PRM_EHa_fkdv = eyaz.eyazdll4.XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 9, "Kdv", "skdvo", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        Else
            XGrid1.X_Kolon_Ekle("HM", 9, "Kdv", "skdvo", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        End If
        ' One flag switches all six columns from 10 to 15 together, so they are always added in
        ' the same mode.
        If KUL.PRM_EHa_fisk = eyaz.eyazdll4.XL_Hayir Then
            XGrid1.X_Kolon_Ekle("T", 10, "İsk", "sisko", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("T", 11, "İsk1", "sisko1", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("T", 12, "İsk2", "sisko2", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("T", 13, "İsk3", "sisko3", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("T", 14, "İsk4", "sisko4", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("T", 15, "İsk5", "sisko5", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        Else
            XGrid1.X_Kolon_Ekle("HM", 10, "İsk", "sisko", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("HM", 11, "İsk1", "sisko1", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("HM", 12, "İsk2", "sisko2", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("HM", 13, "İsk3", "sisko3", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("HM", 14, "İsk4", "sisko4", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
            XGrid1.X_Kolon_Ekle("HM", 15, "İsk5", "sisko5", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        End If
        ' The format "##,###.#0" has no forced integer digit. So 1234.5 shows as 1,234.50, but 0.5
        ' shows as .50 and zero as .00.
        XGrid1.X_Kolon_Ekle("T", 16, "Tutar", "stutar", 150, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 17, "S", "S", 40, 40, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, P)
        ' Columns 18 and 19 have their own field names, sisktut and skdvtut, separate from tut_isk
        ' and tut_kdv at 25 and 26. Their second Boolean is False, while 25 and 26 pass True.
        XGrid1.X_Kolon_Ekle("T", 18, "İskonto Tutarı_", "sisktut", 150, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 19, "Kdv Tutarı_", "skdvtut", 150, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        ' Column 20 holds a currency id under sdovtur, while the currency combo at 50 uses the
        ' field sdovadi. They are separate columns.
        XGrid1.X_Kolon_Ekle("T", 20, "Döviz Id", "sdovtur", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 21, "Döviz Tutarı", "sdovtut", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("HM", 22, "Döviz Kuru", "sdovkur", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 23, "İrsaliye Türü", "itur", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 24, "İrsaliye Nosu", "ino", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 25, "Kdv Tutarı", "tut_kdv", 140, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 26, "İskonto Tutarı", "tut_isk", 140, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        ' Columns 27, 28 and 29 use code "HM" and first Boolean False with no parameter switch,
        ' the same fixed combination used at 22.
        XGrid1.X_Kolon_Ekle("HM", 27, "Satır Tutarı", "tut_top", 140, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("HM", 28, "ÖTV%", "otvy", 60, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("HM", 29, "ÖTV Tutarı", "otvt", 140, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 30, "Stok_Id_Yeni", "sidnew", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 31, "Satır Açıklama", "sack", 150, 512, "", "", eyaz.eyazdll4.DGHC.Sol, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 32, "Personel Id", "per_id", 20, 5, "0", "", eyaz.eyazdll4.DGHC.DuzOrtala, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 33, "Personel Adı", "per_ad", 150, 200, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 34, "İndirim", "indirim", 150, 200, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 35, "Masraf", "masraf", 150, 200, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        XGrid1.X_Kolon_Ekle("T", 36, "Stok Türü", "sstur", 150, 200, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        ' Columns 37 to 39 are the only ones with a Yellow back colour, apart from column 46.
        XGrid1.X_Kolon_Ekle("T", 37, "Ana Miktar", "smik", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 38, "Ana Birim", "sbrm", 50, 100, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 39, "Ana Br.Fiyat", "sfiyat", 100, 10, "0", "##,##0.#0######", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 40, "Çarpan", "sbrmcarp", 60, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        '----------------ÖİV--------------------
        XGrid1.X_Kolon_Ekle("HM", 41, "ÖİV%", "oivy", 60, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 42, "ÖİV Tutarı", "oivt", 140, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        ' Columns 43 and 44 have blank display text and False as their second Boolean, like column
        ' 0's blank text.
        XGrid1.X_Kolon_Ekle("T", 43, " ", "bos1", 10, 10, "", "", eyaz.eyazdll4.DGHC.Sol, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 44, " ", "a_sipdur", 10, 10, "", "", eyaz.eyazdll4.DGHC.Sol, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        ' This test uses <> XL_Evet, the reverse of the checks above. Any value other than
        ' XL_Evet, not only XL_Hayir, gives first Boolean True, and only XL_Evet gives False. Both
        ' branches keep code CBRO and pass the warehouse table.
        If KUL.PRM_EHa_degdepo <> eyaz.eyazdll4.XL_Evet Then
            XGrid1.X_Kolon_Ekle("CBRO", ambar, 45, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, P)
        Else
            XGrid1.X_Kolon_Ekle("CBRO", ambar, 45, "Depo Adı", "a_ambar_adi", 100, 100, " ", "", eyaz.eyazdll4.DGHC.Sol, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, P)
        End If
        ' Column 46's field a_ambar_id is a separate column from the a_id in the warehouse lookup
        ' table. Nothing here links the two.
        XGrid1.X_Kolon_Ekle("T", 46, "Depo Id", "a_ambar_id", 10, 10, "", "", eyaz.eyazdll4.DGHC.Sol, True, True, Color.Yellow, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("HM", 47, "Satır İndirimi", "a_indirim", 100, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 48, "G.İsk%", "a_gsisko", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        XGrid1.X_Kolon_Ekle("T", 49, "G.İsk Tut", "a_gsiskt", 100, 10, "0", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        ' The currency combo has no parameter switch. It is always added with first Boolean False
        ' and fed the currency table read above.
        XGrid1.X_Kolon_Ekle("CBRO", dovizdt, 50, "Döviz Türü", "sdovadi", 100, 100, " ", "", eyaz.eyazdll4.DGHC.Sol, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 51, "Döv.Brm.Fiyatı", "sdovtutharic", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("HM", 52, "Sayısal Not", "a_fatfiyat", 100, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        XGrid1.X_Kolon_Ekle("T", 53, "Stok Tipi", "a_reftip", 50, 10, "0", "", eyaz.eyazdll4.DGHC.Saga, True, True, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 54, "Tur", "a_tur", 80, 10, "", "", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        ' Column 55's field name a_id is the same name the lookup queries return, but this call
        ' passes no DataTable, so it is an ordinary column.
        XGrid1.X_Kolon_Ekle("T", 55, "Id", "a_id", 80, 10, "", "", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        XGrid1.X_Kolon_Ekle("T", 56, "MinMax Seviye", "MMSEV", 80, 10, "", "", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        XGrid1.X_Kolon_Ekle("T", 57, "SeriLot", "a_selo", 80, 10, "", "", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 58, "Ötv Türü", "a_otvturu", 80, 10, "", "", eyaz.eyazdll4.DGHC.Sol, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        XGrid1.X_Kolon_Ekle("T", 59, "Opsiyon Günü", "sopsgun", 80, 10, "", "", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)
        ' Column 60 is the only column whose seventh argument is empty while it still passes a
        ' numeric format string.
        XGrid1.X_Kolon_Ekle("T", 60, "Brm Fiy Kdvli", "sbrmfykdv", 80, 10, "", "##,###.#0", eyaz.eyazdll4.DGHC.Saga, True, False, Color.Turquoise, Color.Blue, DataGridViewColumnSortMode.NotSortable, P)

        ' This is called only after all 61 columns have been registered, so it works against the
        ' complete column set.
        XGrid1.X_Tasarim_Yukle()

        ' Hides the DevExpress group panel above the grid, so rows cannot be grouped by dragging a
        ' column header there.
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False

        ' Every row is 25 pixels high. Selected rows are painted LightGreen on the next line.
        XGrid1.GridView1.RowHeight = 25
        XGrid1.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' MultiSelect combined with CellSelect mode lets the user select rectangular blocks of
        ' single cells, not only whole rows.
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        XGrid1.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

        ' These three XGrid1 members are set after the layout and the view options, and
        ' Filtre_Kapat is the final step.
        XGrid1.Renk_Tayfi = True
        XGrid1.MenuItem28.Enabled = False

        XGrid1.Filtre_Kapat()
    End Sub

    ''' <summary>
    ''' This handler and the three after it share one signature: a name string followed by the usual
    ''' sender and event arguments. Each has an empty body, so a call to any of them does nothing.
    ''' </summary>
    Public Sub EYAZ_KeyPress(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyPressEventArgs)
    End Sub

    Public Sub EYAZ_KeyDown(ByVal Ad As String, ByVal Sender As Object, ByVal e As KeyEventArgs)
    End Sub

    Public Sub EYAZ_GotFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Public Sub EYAZ_LostFocus(ByVal Ad As String, ByVal sender As Object, ByVal e As EventArgs)
    End Sub

End Class
