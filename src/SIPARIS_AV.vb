' Sets up an order-line form with two grids, a warehouse picker and date fields for a date range.
' XDG1 gets its order-line columns laid out by Grid1_Olustur and allows multi-row selection. XDG2
' is bound by Grid2_Olustur to an empty local DataTable that holds editable lines. KALEM_HESAPLA
' recomputes one XDG2 row from its quantity, price, VAT and discount cells, and raises SW while it
' writes the results back. depo_doldur fills both warehouse combos from the ambar table. The text
' box handlers move focus on Enter and pass the two date boxes through the shared date key and
' validation helpers.
Imports eyaz.eyazdll4

Partial Public Class SIPARIS_AV
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while KALEM_HESAPLA writes its computed cells into XDG2 and False the rest of the
    ''' time. Code that reacts to cell changes can read it to tell those writes apart from user
    ''' edits.
    ''' </summary>
    Public SW As Boolean
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' TextBox1 and TextBox2 are date fields: their KeyPress, KeyDown and LostFocus handlers below
    ''' route them through KeyPress_DATE, KeyDown_DATE and tarih_mi.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Rebuilds both warehouse combos from scratch on each call, so calling it again does not
    ''' duplicate items. Rows come back sorted by a_adi, and both combos get the same warehouse
    ''' entries in that order.
    ''' </summary>
    Sub depo_doldur()
        Dim SQLCOMUT As String
        Dim LTAR As New DataTable
        SQLCOMUT = ""
        SQLCOMUT = "SELECT a_id, a_adi"
        ' The table name is KUL.tfrm with "ambar" appended, so the prefix held in KUL.tfrm decides
        ' which table is read.
        SQLCOMUT = SQLCOMUT & " FROM " & KUL.tfrm & "ambar"
        SQLCOMUT = SQLCOMUT & " ORDER BY a_adi"
        LTAR = SQL_TABLO(SQLCOMUT, "T", False, False, False)
        D_Combo.Items.Clear()
        ' D_Combo starts with the "Tüm Depolarda" entry looked up via Sozlukde_Bul in L_LISAN.
        ' Warehouse i therefore sits at index i+1 in D_Combo but at index i in ComboBox3, and code
        ' reading either combo has to allow for this offset.
        D_Combo.Items.Add(Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        ComboBox3.Items.Clear()

        For I As Long = 0 To LTAR.Rows.Count - 1
            ' Each item's text is a_adi passed through Yasla with 200 and "SOL", followed by a_id.
            ' The id is carried inside the visible text, after the name part, rather than in a
            ' separate value.
            D_Combo.Items.Add(Yasla(NULA(LTAR, I, "a_adi"), 200, "SOL") & NULN(LTAR, I, "a_id"))
            ComboBox3.Items.Add(Yasla(NULA(LTAR, I, "a_adi"), 200, "SOL") & NULN(LTAR, I, "a_id"))
        Next
        ' Safe even with no ambar rows, because the "Tüm Depolarda" entry always exists, so index
        ' 0 selects it.
        D_Combo.SelectedIndex = 0
        ' ComboBox3 is left without a selection when there is no ambar row. Setting SelectedIndex
        ' to 0 on an empty ComboBox throws.
        If ComboBox3.Items.Count > 0 Then ComboBox3.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Recomputes the totals of XDG2 row SATIR from its own cells and writes four result cells back
    ''' into the same row. Discounts are cascaded: each one applies to what the earlier ones left.
    ''' The general discount applies after all six row discounts, and VAT is charged on the amount
    ''' left after every discount. KDV_DH is not read by this code.
    ''' </summary>
    Sub KALEM_HESAPLA(SATIR As Integer, KDV_DH As String)
        Dim XMIKTAR As Double
        Dim XBRFIYAT As Double
        Dim IK1, IK2, IK3, IK4 As Double
        Dim KDVORAN, ISKORAN As Double
        Dim ISKTUT, GISKTUT As Double
        Dim TABAN, TUTAR As Double
        Dim KTT As Double
        Dim KTT1, TOPLAM As Double
        Dim IK5 As Double

        IK1 = 0
        IK2 = 0
        IK3 = 0
        IK4 = 0
        IK5 = 0
        TUTAR = 0
        KTT1 = 0
        GISKTUT = 0

        ' X_NULD reads a numeric cell by field name. These are the Double columns that
        ' Grid2_Olustur adds to the bound DataTable.
        XMIKTAR = XDG2.X_NULD(SATIR, "smik")
        XBRFIYAT = XDG2.X_NULD(SATIR, "sfiyat")
        KDVORAN = XDG2.X_NULD(SATIR, "skdvo")
        ISKORAN = XDG2.X_NULD(SATIR, "sisko")
        IK1 = XDG2.X_NULD(SATIR, "sisko1")
        IK2 = XDG2.X_NULD(SATIR, "sisko2")
        IK3 = XDG2.X_NULD(SATIR, "sisko3")
        IK4 = XDG2.X_NULD(SATIR, "sisko4")
        IK5 = XDG2.X_NULD(SATIR, "sisko5")
        ' Despite the variable name, sgisko is used as a percentage, like the other discount
        ' fields.
        GISKTUT = XDG2.X_NULD(SATIR, "sgisko")

        'ISKONTOSUZ BRUT TUTAR HESAPLANIYOR
        TABAN = (XMIKTAR * XBRFIYAT)
        ' TUTAR always means TABAN minus the discount total so far. Each discount step below uses
        ' it as its base and then recomputes it.
        TUTAR = TABAN

        'ISKONTOLAR UYGULANIYOR

        'ISKONTO
        ISKTUT = TUTAR / 100 * ISKORAN
        ' The first discount is ISKORAN percent of the full base, e.g. qty 10 × price 20 gives
        ' TABAN 200, and 10% gives ISKTUT 20 and TUTAR 180.
        ISKTUT = kurus(ISKTUT, 2)
        TUTAR = TABAN - ISKTUT

        'ISKONTO 1
        ISKTUT = ISKTUT + (TUTAR / 100 * IK1)
        ISKTUT = kurus(ISKTUT, 2)
        ' ISKTUT is cumulative, and each IKn is taken from the already discounted TUTAR, not from
        ' TABAN. Continuing the example, IK1 = 5 adds 180/100×5 = 9, so ISKTUT = 29 and TUTAR =
        ' 171. A zero rate adds nothing but still passes ISKTUT through kurus.
        TUTAR = TABAN - ISKTUT

        'ISKONTO 2
        ISKTUT = ISKTUT + (TUTAR / 100 * IK2)
        ISKTUT = kurus(ISKTUT, 2)
        TUTAR = TABAN - ISKTUT

        'ISKONTO 3
        ISKTUT = ISKTUT + (TUTAR / 100 * IK3)
        ISKTUT = kurus(ISKTUT, 2)
        TUTAR = TABAN - ISKTUT

        'ISKONTO 4
        ISKTUT = ISKTUT + (TUTAR / 100 * IK4)
        ISKTUT = kurus(ISKTUT, 2)
        TUTAR = TABAN - ISKTUT

        'ISKONTO 5
        ISKTUT = ISKTUT + (TUTAR / 100 * IK5)
        ISKTUT = kurus(ISKTUT, 2)
        TUTAR = TABAN - ISKTUT


        'G.ISKONTO
        If GISKTUT <> 0 Then
            ' The general discount applies to the amount left after all six row discounts, e.g.
            ' 10% of 171 = 17.1. It is kept apart from ISKTUT in KTT1.
            KTT1 = TUTAR / 100 * GISKTUT
            KTT1 = kurus(KTT1, 2)
        Else
            ' A zero general rate skips the kurus call, so KTT1 is exactly 0.
            KTT1 = 0
        End If

        'KDV'NİN HESAPLANMASI
        KTT = ((TABAN - (ISKTUT + KTT1)) / 100 * KDVORAN)
        ' TOPLAM is built from the unrounded KTT, so in the example it is 200 + 27.702 − 46.1 =
        ' 181.602 before its own kurus pass below.
        TOPLAM = TABAN + KTT - (ISKTUT + KTT1)

        ' KTT and TOPLAM are each passed through kurus separately, after TOPLAM has been computed,
        ' so the written total is not derived from the written VAT figure.
        KTT = kurus(KTT, 2)
        ISKTUT = kurus(ISKTUT, 2)
        TOPLAM = kurus(TOPLAM, 2)

        ' SW is set just around the four writes, so any cell-change logic that checks it can skip
        ' them instead of treating them as user input.
        SW = True
        ' stutar receives the undiscounted base (quantity × price), not the net amount.
        XDG2.GridView1.SetRowCellValue(SATIR, "stutar", TABAN)
        XDG2.GridView1.SetRowCellValue(SATIR, "tut_kdv", KTT)
        ' tut_isk holds the row discounts and the general discount together, e.g. 29 + 17.1 =
        ' 46.1.
        XDG2.GridView1.SetRowCellValue(SATIR, "tut_isk", ISKTUT + KTT1)
        XDG2.GridView1.SetRowCellValue(SATIR, "tut_top", TOPLAM)
        SW = False

    End Sub
    ''' <summary>
    ''' Adds the XDG1 columns in display order, each bound to a field name such as Siparis_Tarihi or
    ''' Kalan_Miktar, then loads the stored layout through X_Tasarim_Yukle. No data source is
    ''' assigned here, so rows have to be supplied elsewhere.
    ''' </summary>
    Sub Grid1_Olustur()
        Dim fenfont As New Font("Arial", 8, FontStyle.Bold)
        Dim Grd1 As New IZGARA2
        XDG1.X_Kolon_Ekle("T", 0, "Sip.Tarih", "Siparis_Tarihi", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        ' Stok_id, a_akcari_id, a_tur and a_id are given width 0 and the False/False flags with
        ' blue text, unlike the visible DimGray columns.
        XDG1.X_Kolon_Ekle("T", 1, "Stok Id", "Stok_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 2, "Stok Kodu", "Stok_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 3, "Stok Adı", "Stok_Adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 4, "Birimi", "Stok_Birim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 5, "Miktar", "Miktar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 6, "Kap.Mik", "Kapanan_Miktar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 7, "Kal.Mik", "Kalan_Miktar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 8, "Br.Fiyat", "Birim_Fiyat", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 9, "Sipariş Telefonu", "Siparis_Telefon", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 10, "Sipariş Açıklaması", "Siparis_Aciklamasi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 11, "Kdv%", "Kdv_Oran", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 12, "Kdv.Tut.", "Kdv_Tutar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 13, "İsk%", "Isk_Oran", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 14, "İsk%", "Isk_Oran1", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 15, "İsk%", "Isk_Oran2", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 16, "İsk%", "Isk_Oran3", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 17, "İsk%", "Isk_Oran4", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 18, "İsk%", "Isk_Oran5", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 19, "İsk.Tut.", "Isk_Tutar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 20, "Toplam Tutar", "Toplam", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 21, "Cari Kodu", "Cari_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 22, "Cari Adı", "Cari_Adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 23, "Yazar Kodu", "Yazar_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 24, "Yazar Adı", "Yazar_Adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 25, "Yayıncı Kodu", "Yayin_Evi_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 26, "Yayıncı Adı", "Yayin_Evi_Adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 27, "AkcariId", "a_akcari_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 28, "Fiş Tür", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 29, "Fiş Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 30, "Döviz Id", "a_did", 150, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 31, "Döviz Kur", "a_dkur", 150, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 32, "Döviz Tutar", "a_dtut", 150, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)

        XDG1.X_Kolon_Ekle("HM", 32, "Genel Isk%", "Genel_Isk", 150, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)

        XDG1.X_Kolon_Ekle("T", 33, "Ambar ID", "a_ambar_id", 150, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG1.X_Kolon_Ekle("T", 34, "Ambar Adı", "a_ambar_adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)

        ' Called only after every column has been added, the same order Grid2_Olustur uses before
        ' binding.
        XDG1.X_Tasarim_Yukle()
        ' "Tümünü Seç" and "Seçilenleri Listeye At" work on several received lines at once.
        XDG1.GridView1.OptionsSelection.MultiSelect = True
    End Sub
    ''' <summary>
    ''' Creates an empty in-memory DataTable whose column names match the field names given to XDG2
    ''' below. It then loads the layout and binds the table, so XDG2 starts with no rows.
    ''' </summary>
    Sub Grid2_Olustur()
        Dim GridKolonStili(30) As DataGridTextBoxColumn
        Dim LTAR As New DataTable
        ' Every field name passed to XDG2.X_Kolon_Ekle below has a matching column here, and
        ' KALEM_HESAPLA reads and writes cells by these names.
        LTAR.Columns.Add("bos", GetType(String))
        LTAR.Columns.Add("sira", GetType(String))
        LTAR.Columns.Add("sid", GetType(String))
        LTAR.Columns.Add("skod", GetType(String))
        LTAR.Columns.Add("sadi", GetType(String))
        ' Quantity, price, rate and amount columns are typed Double, matching the numeric values
        ' that KALEM_HESAPLA reads with X_NULD and writes with SetRowCellValue.
        LTAR.Columns.Add("smik", GetType(Double))
        LTAR.Columns.Add("skar", GetType(Double))
        LTAR.Columns.Add("stel", GetType(String))
        LTAR.Columns.Add("sack", GetType(String))
        LTAR.Columns.Add("sbrm", GetType(String))
        LTAR.Columns.Add("sfiyat", GetType(Double))
        LTAR.Columns.Add("skdvo", GetType(Double))
        LTAR.Columns.Add("sisko", GetType(Double))
        LTAR.Columns.Add("sisko1", GetType(Double))
        LTAR.Columns.Add("sisko2", GetType(Double))
        LTAR.Columns.Add("sisko3", GetType(Double))
        LTAR.Columns.Add("sisko4", GetType(Double))
        LTAR.Columns.Add("sisko5", GetType(Double))
        LTAR.Columns.Add("stutar", GetType(Double))
        LTAR.Columns.Add("sisktut", GetType(Double))
        LTAR.Columns.Add("skdvtut", GetType(Double))

        LTAR.Columns.Add("sdovtur", GetType(String))
        LTAR.Columns.Add("sdovtut", GetType(Double))
        LTAR.Columns.Add("sdovkur", GetType(Double))

        LTAR.Columns.Add("tut_kdv", GetType(Double))
        LTAR.Columns.Add("tut_isk", GetType(Double))
        LTAR.Columns.Add("tut_top", GetType(Double))
        LTAR.Columns.Add("a_akcari_id", GetType(String))
        LTAR.Columns.Add("a_tur", GetType(String))
        LTAR.Columns.Add("a_id", GetType(String))
        LTAR.Columns.Add("a_otocari_id", GetType(String))
        LTAR.Columns.Add("ockod", GetType(String))
        LTAR.Columns.Add("ocadi", GetType(String))
        LTAR.Columns.Add("c_kod", GetType(String))
        LTAR.Columns.Add("c_adi", GetType(String))
        LTAR.Columns.Add("sgisko", GetType(Double))

        ' a_ambar_id is the only integer column; the ids a_akcari_id, a_tur and a_id are kept as
        ' strings.
        LTAR.Columns.Add("a_ambar_id", GetType(Int32))
        LTAR.Columns.Add("a_ambar_adi", GetType(String))

        Dim fenfont As New Font("Arial", 8, FontStyle.Bold)
        Dim Grd2 As New IZGARA2
        ' bos, Sira and sid get width 0 and blue text, unlike the visible DimGray columns. skod is
        ' the only column added with type "BT".
        XDG2.X_Kolon_Ekle("T", 0, "bos", "bos", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 1, "Sıra", "Sira", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 2, "Stok Id", "sid", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("BT", 3, "Stok Kodu", "skod", 100, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 4, "Stok Adı", "sadi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        ' The "HM" columns are smik, sfiyat, skdvo, sisko through sisko5 and sgisko. These are
        ' exactly the inputs KALEM_HESAPLA reads.
        XDG2.X_Kolon_Ekle("HM", 5, "Miktar", "smik", 100, 20, "0", "##,###.###", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 6, "Kapanan", "skar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 7, "Telefonu", "stel", 100, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 8, "Açıklama", "sack", 150, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 9, "Birimi", "sbrm", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 10, "Br.Fiyat", "sfiyat", 100, 20, "0", "##,###.###", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 11, "Kdv%", "skdvo", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 12, "İsk%", "sisko", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 12, "İsk1%", "sisko1", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 13, "İsk2%", "sisko2", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 14, "İsk3%", "sisko3", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 15, "İsk4%", "sisko4", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 16, "İsk5%", "sisko5", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 17, "Tutar", "stutar", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 18, "İsk.Tut.", "sisktut", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 19, "Kdv.Tut.", "skdvtut", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 20, "Döviz Kodu", "sdovtur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 21, "Döviz Tutarı", "sdovtut", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 22, "Döviz Kuru", "sdovkur", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        ' tut_kdv, tut_isk and tut_top are the cells KALEM_HESAPLA fills with VAT, total discount
        ' and line total. It also overwrites stutar.
        XDG2.X_Kolon_Ekle("T", 23, "Kdv Tutarı", "tut_kdv", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 24, "İsk Tutarı", "tut_isk", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 25, "Satır Tutarı", "tut_top", 100, 20, "0", "##,###.###", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 26, "Aktarılan Cari Id", "a_akcari_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 27, "Fiş Türü", "a_tur", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 28, "Fiş Idsi", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 29, "Oto Sip. Carisi", "a_otocari_id", 50, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 30, "Ted.Cari Kodu", "ockod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 31, "Ted.Cari Adı", "ocadi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)

        XDG2.X_Kolon_Ekle("T", 32, "Cari Kodu", "c_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 33, "Cari Adı", "c_adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("HM", 34, "Genel Isk %", "sgisko", 60, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)
        XDG2.X_Kolon_Ekle("T", 33, "Depo Adı", "a_ambar_adi", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)

        XDG2.X_Kolon_Ekle("T", 34, "Depo ID", "a_ambar_id", 60, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fenfont)

        XDG2.X_Tasarim_Yukle()
        ' The table is bound only after X_Tasarim_Yukle, so the layout is in place before any row
        ' can appear.
        XDG2.DataSource = LTAR

    End Sub
    ''' <summary>
    ''' Tag is set to "1" before the form is disposed, so code holding this form instance can read
    ''' it after the close. "Sipariş Oluştur" is passed to genel.U_YONET.CIKART before disposal.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        genel.U_YONET.CIKART("Sipariş Oluştur")
        MyBase.Dispose()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter moves focus on to TextBox2 and marks the key handled. KeyPress_DATE still runs for
        ' every key, including Enter, and receives e with Handled already set.
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox2.Focus() : e.Handled = True
        KeyPress_DATE(TextBox1, e)
    End Sub
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        KeyDown_DATE(TextBox1, e)
    End Sub
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        ' On leaving the box, the text is replaced with whatever tarih_mi returns for it, so the
        ' field holds the validated form of the date.
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub
    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        KeyDown_DATE(TextBox2, e)
    End Sub
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter chain: TextBox1 → TextBox2 → TextBox6 → TextBox3 → TextBox7.
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox6.Focus() : e.Handled = True
        KeyPress_DATE(TextBox2, e)
    End Sub
    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' TextBox6 is not a date field: it only moves focus on Enter, with no date key or
        ' LostFocus handling.
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox3.Focus() : e.Handled = True
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox7.Focus() : e.Handled = True
    End Sub
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

    End Sub
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' TextBox4 is outside the TextBox1-to-TextBox7 chain, and Enter here moves focus to
        ' TextBox5.
        If e.KeyChar = ChrW(Keys.Enter) Then TextBox5.Focus() : e.Handled = True
    End Sub

End Class
