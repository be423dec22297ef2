' Runs one Load handler from top to bottom. Apart from two list loops and one panel check there is
' no branching, so every step runs on each load. State passes between blocks only through locals:
' Sor carries each SQL statement, Tablo and kk serve the two name-list loops, and one RFont object
' goes to every grid column. Order matters in three places: each grid's X_Kolon_Ekle calls come
' before its X_Tasarim_Yukle, each combo box is filled before its SelectedIndex is set, and
' Lisan_Yukle runs last. The Imports line lets the code name members of eyaz.eyazdll4 without
' qualifying them.
Imports eyaz.eyazdll4

Partial Public Class rapor_caristok
    Inherits Form

    ''' <summary>
    ''' Load handler that prepares the whole screen before any report runs. It seeds the date boxes,
    ''' wires the Enter-key chains, sets up the account, publisher and author pickers, builds the
    ''' columns of the six grids, and fills every filter list. It ends by positioning the form and
    ''' loading the language texts. Nothing here queries report data; all queries read lookup tables
    ''' for the pickers.
    ''' </summary>
    Private Sub rapor_caristok_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sor holds the text of the SQL statement being built. Each query block below opens by
        ' assigning a new Select to it instead of appending, so no fragment of the previous
        ' statement can carry into the next one. The blank assignment before most of those Select
        ' lines is overwritten at once, so the Select line alone marks where a statement starts.
        ' The one place that runs a finished statement a second time without rebuilding it is the
        ' CbMs9 query.
        Dim Sor As String = ""
        ' Tablo is read only by the list loops for ComboBox2 and ComboBox3, and each time
        ' SQL_TABLO has just assigned a new result to it. The empty DataTable created here
        ' therefore never reaches a loop. It would matter only if one of those assignments were
        ' moved or removed. In that case Rows.Count would be 0, the loop body would never run, and
        ' the box would hold nothing but XL_Tumu.
        Dim Tablo As New DataTable
        ' kk is the row cursor for both list loops and is set back to 0 before each one. It is a
        ' Long while Rows.Count is an Integer, and Visual Basic widens the Integer for the
        ' comparison, so the equality test in Do Until stops the loop exactly when kk reaches the
        ' row count. With two rows, kk is 0 and then 1 inside the loop, and the loop ends when kk
        ' becomes 2.
        Dim kk As Long = 0

        ' Slaytik holds the stok_oznitelik lookup for CbMs7 and feeds no other control. The New
        ' DataTable made here is replaced by the SQL_TABLO result a few lines below, so CbMs7
        ' receives the query's table, not this empty one.
        Dim Slaytik As New DataTable
        Sor = ""
        ' The statement is built in pieces, and each added piece starts with a space so the words
        ' do not run together. Joined, it reads Select a_id, a_adi From, then KUL.tfrm directly
        ' followed by stok_oznitelik, then Order By a_adi. No separator goes between KUL.tfrm and
        ' the table name, so whatever text KUL.tfrm holds becomes the front of the table
        ' reference. The two selected columns are exactly the two names given to Ekle_Data for
        ' CbMs7.
        Sor = "Select a_id, a_adi"
        ' Firm-level tables such as stok_oznitelik, cariht, carihg and ambar take the KUL.tfrm
        ' prefix. The maxid queries further down take KUL.tper. A query moved between the two
        ' groups has to change its prefix with it.
        Sor = Sor & " From " & KUL.tfrm & "stok_oznitelik"
        ' Every list here is sorted by a_adi. Rows that share a name come back in no fixed order,
        ' so pickers should be read by their a_id value, not by their position.
        Sor = Sor & " Order By a_adi"
        ' SQL_TABLO is called here with the argument pattern every query in this handler uses: "T"
        ' followed by three False values. The result is the only source of CbMs7's items. If the
        ' Select list lost a_id or a_adi, the next call would hand CbMs7 a table without a column
        ' it is told to use.
        Slaytik = SQL_TABLO(Sor, "T", False, False, False)
        ' This is the only Ekle_Data call in the handler whose last argument is False; every other
        ' picker passes True.
        CbMs7.Ekle_Data(Slaytik, "a_id", "a_adi", False)
        ' All ten date boxes start on the same TTAR.TARIH value, so every date range opens as a
        ' single day.
        Ttextbox1.TextBox1.Text = TTAR.TARIH
        ' TTAR.TARIH is read again for each box at this point in Load. A Text property keeps the
        ' string it was given, so if TTAR.TARIH changes after the form has loaded, these boxes
        ' keep their starting value until the user edits them or the form loads again. Each value
        ' is written to the box's inner TextBox1, the nested text box, rather than to the outer
        ' control.
        Ttextbox2.TextBox1.Text = TTAR.TARIH
        Ttextbox3.TextBox1.Text = TTAR.TARIH
        Ttextbox4.TextBox1.Text = TTAR.TARIH

        ' The six TbTarih boxes start on the same value as the four Ttextbox boxes. Only Ttextbox1
        ' and Ttextbox2 get Enter targets in this handler. Ttextbox3, Ttextbox4 and all six
        ' TbTarih boxes are given none here.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TbTarih3.TextBox1.Text = TTAR.TARIH
        TbTarih4.TextBox1.Text = TTAR.TARIH
        TbTarih5.TextBox1.Text = TTAR.TARIH
        TbTarih6.TextBox1.Text = TTAR.TARIH
        ' Enter moves from the first date box to the second and then into HL_Cari1, which in turn
        ' moves on to Button2. The other two account pickers lead to Button5 and Button7.
        Ttextbox1.ENT_GIT = Ttextbox2
        ' Ttextbox2's target is HL_Cari1 itself, a picker rather than a plain box, and the chain
        ' goes on through HL_Cari1's own T_ENT_GIT, set a few lines below. ENT_GIT is given the
        ' control object, so the link follows that instance, not a name.
        Ttextbox2.ENT_GIT = HL_Cari1

        ' The caption is whatever Sozlukde_Bul returns for the Turkish literal and the language in
        ' L_LISAN. Editing the literal changes the input to that lookup, not only the text on
        ' screen. All three account pickers pass the identical literal, so they get the identical
        ' caption.
        HL_Cari1.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        ' The caption goes through Sozlukde_Bul, but the Tag is a fixed literal, so switching the
        ' language never changes it. All three account pickers carry the same Tag value.
        HL_Cari1.T_BASLIK.Tag = "CARI_Y"
        HL_Cari1.T_ENT_GIT = Button2
        ' HL_Cari2 and HL_Cari3 repeat HL_Cari1's caption and Tag settings word for word; only the
        ' Enter target differs. A change to the caption literal or to the CARI_Y tag has to be
        ' made on all three pickers, or they stop matching.
        HL_Cari2.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        HL_Cari2.T_BASLIK.Tag = "CARI_Y"
        HL_Cari2.T_ENT_GIT = Button5
        HL_Cari3.T_BASLIK.Text = Sozlukde_Bul("Cari Kodu", L_LISAN)
        ' HL_Cari3 is set up last, but the order of the three picker blocks has no effect, because
        ' each block touches only its own picker's caption, tag and Enter target.
        HL_Cari3.T_BASLIK.Tag = "CARI_Y"
        HL_Cari3.T_ENT_GIT = Button7

        ' Both flags are assigned before Calistir, so the run uses these values rather than
        ' whatever the control held before.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        ' Calistir runs before any grid column is added and before any combo box or picker is
        ' filled. Nothing it does can therefore rely on the grid layouts or list contents that
        ' this handler sets up later. Moving the call below the grids or the lists would change
        ' the form state in place when SGruplar1 runs.
        SGruplar1.Calistir()

        YAYINCI.T_BASLIK.Text = Sozlukde_Bul("Satıcı Yayıncı", L_LISAN)
        ' YAYINCI and YAZAR are set up in the same three steps as the account pickers: a caption
        ' through Sozlukde_Bul, a fixed Tag literal ending in _Y, and an Enter target.
        YAYINCI.T_BASLIK.Tag = "YAYIN_EVI_Y"
        ' YAYINCI and YAZAR point at each other, so Enter moves back and forth between the two
        ' pickers instead of leaving the pair.
        YAYINCI.T_ENT_GIT = YAZAR
        ' YAZAR's caption comes from the Eser Sahibi literal and its Tag is YAZAR_Y, which differs
        ' from YAYINCI's YAYIN_EVI_Y. A check on the Tag can therefore tell the two pickers apart
        ' even though they are set up the same way.
        YAZAR.T_BASLIK.Text = Sozlukde_Bul("Eser Sahibi", L_LISAN)
        YAZAR.T_BASLIK.Tag = "YAZAR_Y"
        YAZAR.T_ENT_GIT = YAYINCI

        ' The 8.0! literal is a Single, which is the type the Font constructor takes for its size.
        ' This one Font object is passed to every column of all six grids, so editing this line
        ' restyles them all.
        Dim RFont = New Font("Arial", 8.0!, FontStyle.Bold)
        ' XGrid1 numbers its columns from 0. XGrid2 and XGrid3 start at 1, while XGrid4, XGrid5
        ' and XGrid6 start at 0.
        XGrid1.X_Kolon_Ekle("T", 0, "Depo Adı", "Depo_Adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid1 gets nineteen columns, indices 0 through 18, each index used once and in rising
        ' order. Every call passes the same background colour, text colour, sort mode and RFont.
        ' The columns differ only in header, key, the numbers in the fifth and sixth places, and
        ' the format arguments. A column added at the end takes index 19.
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Kodu", "Stok_Kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "Stok_Adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 3, "Stok Grup 1", "Stok_Grup", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The Yazar column passes 200 as its sixth argument where the stock columns around it pass
        ' 20. The same 200 appears on Cari Hesap Adı, Cep Telefonu and Stok Id further down,
        ' making these four the only XGrid1 columns with that value.
        XGrid1.X_Kolon_Ekle("T", 4, "Yazar", "Yazar", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 5, "Yayıncı", "Yayin", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The format "##,##0.#0" always shows two decimals and groups the thousands. For example,
        ' 1234.5 shows as 1,234.50 and 0 shows as 0.00. The separators come from the current
        ' culture.
        XGrid1.X_Kolon_Ekle("T", 6, "Miktar", "T_Miktar", 100, 10, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Miktar through Kdv, indices 6 to 9, are the only XGrid1 columns that pass "0" as the
        ' seventh argument, the grouped format as the eighth and 4 as the ninth. Every text column
        ' passes "", "" and 0 in those places. Miktar also passes 10 as its sixth argument where
        ' the three amount columns pass 20. Under a culture that groups with dots and separates
        ' decimals with a comma, 1234567 shows as 1.234.567,00.
        XGrid1.X_Kolon_Ekle("T", 7, "Tutar", "T_Tutar", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 8, "İskonto", "T_Isk", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 9, "Kdv", "T_Kdv", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Cari Kodu and Cari Hesap Adı, at indices 10 and 11, come after the stock, author and
        ' amount columns. The phone column at 12 reads the a_fgsm key, the same key XGrid4 uses
        ' for its Cari F.Gsm column.
        XGrid1.X_Kolon_Ekle("T", 10, "Cari Kodu", "Cari_Kodu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 11, "Cari Hesap Adı", "Cari_Adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 12, "Cep Telefonu", "a_fgsm", 100, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' This Stok Id column is the only one in XGrid1 that passes False as the eleventh
        ' argument; every other column passes True.
        XGrid1.X_Kolon_Ekle("T", 13, "Stok Id", "a_id", 100, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Stok Grup 1 sits at index 3, but groups 2 to 6 follow Stok Id at indices 14 to 18, so
        ' the six group columns are not next to each other in index order. Their keys are
        ' Stok_Grup, then Stok_Grup2 through Stok_Grup6; the first key has no digit.
        XGrid1.X_Kolon_Ekle("T", 14, "Stok Grup 2", "Stok_Grup2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 15, "Stok Grup 3", "Stok_Grup3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 16, "Stok Grup 4", "Stok_Grup4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 17, "Stok Grup 5", "Stok_Grup5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid1.X_Kolon_Ekle("T", 18, "Stok Grup 6", "Stok_Grup6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Each grid calls X_Tasarim_Yukle once, after its last column has been added. New columns
        ' belong above this call.
        XGrid1.X_Tasarim_Yukle()

        ' XGrid3 below repeats this column list entry for entry, with the same indices, names and
        ' formats. An edit made to one list leaves the other grid unchanged unless it is repeated
        ' there.
        XGrid2.X_Kolon_Ekle("T", 1, "Kod", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid2 takes indices 1 through 109 in rising order, 109 columns, and never passes index
        ' 0. Going by the headers, columns 1 to 22 hold the code, name, unit, movement totals,
        ' groups and author and publisher. From index 23 on the list covers stock card fields such
        ' as prices, accounting codes, costs and dimensions.
        XGrid2.X_Kolon_Ekle("T", 2, "Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 3, "Ana Birim", "a_birim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Top Giren, Top Çıkan and Top Kalan are the only XGrid2 columns that pass "0" as the
        ' seventh argument. The other formatted columns in this grid, such as Evrak Adet, İşlem
        ' Mik. and the price and cost columns, pass "" there. Every XGrid2 column passes 0 as the
        ' ninth argument, where XGrid1's amount columns pass 4.
        XGrid2.X_Kolon_Ekle("T", 4, "Top Giren", "a_giren", 100, 20, "0", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 5, "Top Çıkan", "a_cikan", 100, 20, "0", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 6, "Top Kalan", "a_kalan", 100, 20, "0", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Evrak Adet and İşlem Mik. also carry the two-decimal format, so a numeric value appears
        ' with two decimals; a count of 7 shows as 7.00. A .NET numeric format string has no
        ' effect on a value that arrives as text.
        XGrid2.X_Kolon_Ekle("T", 7, "Evrak Adet", "a_gir", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 8, "İşlem Mik.", "a_cik", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 9, " ", "a_girmaliyet", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' İşlem Tutar at index 10 reads a_cikmaliyet, and the column at index 9 reads
        ' a_girmaliyet. Both pass "" as the seventh argument and the grouped two-decimal format as
        ' the eighth.
        XGrid2.X_Kolon_Ekle("T", 10, "İşlem Tutar", "a_cikmaliyet", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 11, "Grup 1", "a_grup1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 12, "Grup 2", "a_grup2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 13, "Grup 3", "a_grup3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 14, "Grup 4", "a_grup4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 15, "Grup 5", "a_grup5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 16, "Grup 6", "a_grup6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 17, "Yazar Adı", "YAZAR_ADI", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 18, "YayınEvi Adı", "YAYIN_ADI", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 19, "User", "a_user", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Unlike XGrid1's Stok Id column, this ID column passes True as the eleventh argument, as
        ' every XGrid2 column does. The id sits at index 20, between User and Yazar Kodu, not at
        ' either end of the list.
        XGrid2.X_Kolon_Ekle("T", 20, "ID", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 21, "Yazar Kodu", "YAZAR_KODU", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 22, "YayınEvi Kodu", "YAYIN_KODU", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 23, "Alternatif Adı", "a_aadi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 24, "Özel Kodu", "a_ekod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 25, "Satış İsk", "a_sisk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 26, "Açıklama", "a_acik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 27, "Alış Fiyatı", "a_afiyat", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 28, "Satış Fiyatı", "a_sfiyat", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 29, "Fiyat Liste Kullanımı", "a_flkul", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 30, "Alış Fiyat Listesi", "a_afliste", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 31, "Satış Fiyat Listesi", "a_sfliste", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 32, "Oluşturan Kullanıcı", "a_cuser", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The dd.MM.yyyy format shows a two-digit day and month and a four-digit year, separated
        ' by dots. It applies to every date column in these grids, regardless of the culture's own
        ' date pattern.
        XGrid2.X_Kolon_Ekle("T", 33, "Oluşturma Tarihi", "a_cdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The time columns Oluşturma Saati and Güncelleme Saati pass no format string, while the
        ' date columns next to them pass dd.MM.yyyy. A time value therefore appears in whatever
        ' form the grid gives it by default.
        XGrid2.X_Kolon_Ekle("T", 34, "Oluşturma Saati", "a_ctime", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 35, "Güncelleyen Kullanıcı", "a_muser", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 36, "Güncelleme Tarihi", "a_mdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 37, "Güncelleme Saati", "a_mtime", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 38, "Bloke", "a_bloke", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 39, "Alış Ön Değeri", "a_aon", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 40, "Satış Ön Değeri", "a_son", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The Kur ID columns, here and at column indices 64 to 69, 80, 81, 94 and 97, pass no
        ' format string. Their values do not get the grouped two-decimal layout that the price
        ' columns near them get.
        XGrid2.X_Kolon_Ekle("T", 41, "Alış Kur ID", "a_afkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 42, "Satış Kur ID", "a_sfkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 43, "Yazar ID", "a_yazar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 44, "YayınEvi ID", "a_yayinevi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 45, "Muhasebe Kodu", "a_malim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 46, "Muhasebe Kodu", "a_muretim_giris", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 47, "Muhasebe Kodu", "a_malim_iade", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 48, "Muhasebe Kodu", "a_mdiger_giris", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 49, "Muhasebe Kodu", "a_malim_indirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 50, "Muhasebe Kodu", "a_msatis", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 51, "Muhasebe Kodu", "a_msarf", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 52, "Muhasebe Kodu", "a_mfire", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 53, "Muhasebe Kodu", "a_msatis_iade", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 54, "Muhasebe Kodu", "a_msatis_indirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 55, "Muhasebe Kodu", "a_mdiger_cikis", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 56, "Ötv ID", "a_otvid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 57, "Küçük Resim", "a_kresim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The six special prices sit at indices 58 to 63 and their Kur Id columns at 64 to 69, so
        ' each price pairs with the Kur Id column six indices higher. For example, Özel Fiyat1 at
        ' 58 pairs with Özel Fiyat1 Kur Id at 64, and Özel Fiyat6 at 63 pairs with index 69.
        ' Inserting a column inside either block changes that fixed distance of six.
        XGrid2.X_Kolon_Ekle("T", 58, "Özel Fiyat1", "a_ofiyat1", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 59, "Özel Fiyat2", "a_ofiyat2", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 60, "Özel Fiyat3", "a_ofiyat3", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 61, "Özel Fiyat4", "a_ofiyat4", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 62, "Özel Fiyat5", "a_ofiyat5", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 63, "Özel Fiyat6", "a_ofiyat6", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 64, "Özel Fiyat1 Kur Id", "a_ofkurid1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 65, "Özel Fiyat2 Kur Id", "a_ofkurid2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 66, "Özel Fiyat3 Kur Id", "a_ofkurid3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 67, "Özel Fiyat4 Kur Id", "a_ofkurid4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 68, "Özel Fiyat5 Kur Id", "a_ofkurid5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 69, "Özel Fiyat6 Kur Id", "a_ofkurid6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 70, "Puan", "a_puan", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 71, "TPLU Numarası", "a_tplu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 72, "Yazar Kasa", "a_ykasa", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 73, "Barkod Tip", "a_bartip", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 74, "Marka ", "a_marka", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 75, "Model", "a_model", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 76, "Raf", "a_raf", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' İnt Peşin Fiyat and İnt Vadeli Fiyat at 77 and 78 get the grouped two-decimal format.
        ' Their Kur ID columns sit apart from them at 80 and 81, with Durum Kod at 79 between.
        XGrid2.X_Kolon_Ekle("T", 77, "İnt Peşin Fiyat", "a_intpfiyat", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 78, "İnt Vadeli Fiyat", "a_intvfiyat", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 79, "Durum Kod", "a_akpas", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 80, "İnt Peşin Kur ID", "a_pesfkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 81, "İnt Vadeli Kur ID", "a_vadfkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The FIFO value and its date are next to each other at indices 82 and 83. The LIFO value
        ' at 84 has its date at 89, with four columns between them. The date columns in this
        ' stretch, 83, 89, 91 and 100, all pass dd.MM.yyyy, and their value columns pass the
        ' grouped two-decimal format.
        XGrid2.X_Kolon_Ekle("T", 82, "FIFO", "a_mailkgilkc", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 83, "FIFO Tarihi", "a_mailkgilkctar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 84, "LIFO", "a_masongilkc", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 85, "Muhasebe Kodu", "a_mfire", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 86, "Muhasebe Kodu", "a_msatis_iade", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 87, "Muhasebe Kodu", "a_msatis_indirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 88, "Muhasebe Kodu", "a_mdiger_cikis", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 89, "LIFO Tarih", "a_masongilkctar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The weighted average cost at 90 and its date at 91 sit side by side, as do the
        ' production cost at 99 and its date at 100.
        XGrid2.X_Kolon_Ekle("T", 90, "Ağırlıklı Ortalama Maliyeti", "a_mayuragort", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 91, "Ağırlıklı Ortalama Tarihi", "a_mayuragorttar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 92, "1.Brm Barkodu", "a_1brmbar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 93, "1.Brm Fiyatı", "a_1brmfiy", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 94, "1.Brm Kur ID", "a_1brmkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 95, "2.Brm Barkod", "a_2brmbar", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 96, "2.Brm Fiyat", "a_2brmfiy", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 97, "2.Brm Kur ID", "a_2brmkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 98, "Ö.I.V", "a_oivy", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 99, "Üretim Maliyeti", "a_mauretim", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 100, "Üretim Maliyet Tarihi", "a_mauretimtar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The dimension, weight and colour columns, En through Renk at indices 101 to 105, pass no
        ' format string, so their numbers are neither grouped nor padded to two decimals.
        XGrid2.X_Kolon_Ekle("T", 101, "En", "a_xen", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 102, "Boy", "a_xboy", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 103, "Yükseklik", "a_xyuk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 104, "Ağırlık", "a_xagir", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 105, "Renk", "a_xrenk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 106, "Ursur", "a_xursur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 107, "Resim", "a_resim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 108, "Seri Lot Kullanımı", "a_selo", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid2.X_Kolon_Ekle("T", 109, "Kdv Tur", "a_kdvdh", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' As with XGrid1, this call comes after the full XGrid2 column list.
        XGrid2.X_Tasarim_Yukle()

        ' Each call in this block has the same index, header, key and formats as the XGrid2 call
        ' with that index; only the grid receiving it differs. Both grids are given the same RFont
        ' instance, so a change made to that one Font object shows in both.
        XGrid3.X_Kolon_Ekle("T", 1, "Kod", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 2, "Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 3, "Ana Birim", "a_birim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' As in XGrid2, only these three total columns pass "0" as the seventh argument in this
        ' grid.
        XGrid3.X_Kolon_Ekle("T", 4, "Top Giren", "a_giren", 100, 20, "0", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 5, "Top Çıkan", "a_cikan", 100, 20, "0", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 6, "Top Kalan", "a_kalan", 100, 20, "0", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 7, "Evrak Adet", "a_gir", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 8, "İşlem Mik.", "a_cik", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 9, " ", "a_girmaliyet", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 10, "İşlem Tutar", "a_cikmaliyet", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 11, "Grup 1", "a_grup1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 12, "Grup 2", "a_grup2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 13, "Grup 3", "a_grup3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 14, "Grup 4", "a_grup4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 15, "Grup 5", "a_grup5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 16, "Grup 6", "a_grup6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 17, "Yazar Adı", "YAZAR_ADI", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 18, "YayınEvi Adı", "YAYIN_ADI", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 19, "User", "a_user", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 20, "ID", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 21, "Yazar Kodu", "YAZAR_KODU", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 22, "YayınEvi Kodu", "YAYIN_KODU", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 23, "Alternatif Adı", "a_aadi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 24, "Özel Kodu", "a_ekod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 25, "Satış İsk", "a_sisk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 26, "Açıklama", "a_acik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 27, "Alış Fiyatı", "a_afiyat", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 28, "Satış Fiyatı", "a_sfiyat", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 29, "Fiyat Liste Kullanımı", "a_flkul", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 30, "Alış Fiyat Listesi", "a_afliste", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 31, "Satış Fiyat Listesi", "a_sfliste", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 32, "Oluşturan Kullanıcı", "a_cuser", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 33, "Oluşturma Tarihi", "a_cdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 34, "Oluşturma Saati", "a_ctime", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 35, "Güncelleyen Kullanıcı", "a_muser", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 36, "Güncelleme Tarihi", "a_mdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 37, "Güncelleme Saati", "a_mtime", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 38, "Bloke", "a_bloke", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 39, "Alış Ön Değeri", "a_aon", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 40, "Satış Ön Değeri", "a_son", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 41, "Alış Kur ID", "a_afkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 42, "Satış Kur ID", "a_sfkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 43, "Yazar ID", "a_yazar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 44, "YayınEvi ID", "a_yayinevi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 45, "Muhasebe Kodu", "a_malim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 46, "Muhasebe Kodu", "a_muretim_giris", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 47, "Muhasebe Kodu", "a_malim_iade", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 48, "Muhasebe Kodu", "a_mdiger_giris", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 49, "Muhasebe Kodu", "a_malim_indirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 50, "Muhasebe Kodu", "a_msatis", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 51, "Muhasebe Kodu", "a_msarf", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 52, "Muhasebe Kodu", "a_mfire", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 53, "Muhasebe Kodu", "a_msatis_iade", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 54, "Muhasebe Kodu", "a_msatis_indirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 55, "Muhasebe Kodu", "a_mdiger_cikis", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 56, "Ötv ID", "a_otvid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 57, "Küçük Resim", "a_kresim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 58, "Özel Fiyat1", "a_ofiyat1", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 59, "Özel Fiyat2", "a_ofiyat2", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 60, "Özel Fiyat3", "a_ofiyat3", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 61, "Özel Fiyat4", "a_ofiyat4", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 62, "Özel Fiyat5", "a_ofiyat5", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 63, "Özel Fiyat6", "a_ofiyat6", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 64, "Özel Fiyat1 Kur Id", "a_ofkurid1", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 65, "Özel Fiyat2 Kur Id", "a_ofkurid2", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 66, "Özel Fiyat3 Kur Id", "a_ofkurid3", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 67, "Özel Fiyat4 Kur Id", "a_ofkurid4", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 68, "Özel Fiyat5 Kur Id", "a_ofkurid5", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 69, "Özel Fiyat6 Kur Id", "a_ofkurid6", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 70, "Puan", "a_puan", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 71, "TPLU Numarası", "a_tplu", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 72, "Yazar Kasa", "a_ykasa", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 73, "Barkod Tip", "a_bartip", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 74, "Marka ", "a_marka", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 75, "Model", "a_model", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 76, "Raf", "a_raf", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 77, "İnt Peşin Fiyat", "a_intpfiyat", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 78, "İnt Vadeli Fiyat", "a_intvfiyat", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 79, "Durum Kod", "a_akpas", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 80, "İnt Peşin Kur ID", "a_pesfkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 81, "İnt Vadeli Kur ID", "a_vadfkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 82, "FIFO", "a_mailkgilkc", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 83, "FIFO Tarihi", "a_mailkgilkctar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 84, "LIFO", "a_masongilkc", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 85, "Muhasebe Kodu", "a_mfire", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 86, "Muhasebe Kodu", "a_msatis_iade", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 87, "Muhasebe Kodu", "a_msatis_indirim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 88, "Muhasebe Kodu", "a_mdiger_cikis", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 89, "LIFO Tarih", "a_masongilkctar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 90, "Ağırlıklı Ortalama Maliyeti", "a_mayuragort", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 91, "Ağırlıklı Ortalama Tarihi", "a_mayuragorttar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 92, "1.Brm Barkodu", "a_1brmbar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 93, "1.Brm Fiyatı", "a_1brmfiy", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 94, "1.Brm Kur ID", "a_1brmkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 95, "2.Brm Barkod", "a_2brmbar", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 96, "2.Brm Fiyat", "a_2brmfiy", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 97, "2.Brm Kur ID", "a_2brmkurid", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 98, "Ö.I.V", "a_oivy", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 99, "Üretim Maliyeti", "a_mauretim", 100, 20, "", "##,##0.#0", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 100, "Üretim Maliyet Tarihi", "a_mauretimtar", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 101, "En", "a_xen", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 102, "Boy", "a_xboy", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 103, "Yükseklik", "a_xyuk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 104, "Ağırlık", "a_xagir", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 105, "Renk", "a_xrenk", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 106, "Ursur", "a_xursur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 107, "Resim", "a_resim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid3.X_Kolon_Ekle("T", 108, "Seri Lot Kullanımı", "a_selo", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Kdv Tur at index 109 ends the XGrid3 list, as it ends XGrid2's. A column added to one
        ' list at index 110 has no counterpart in the other grid until it is added there as well.
        XGrid3.X_Kolon_Ekle("T", 109, "Kdv Tur", "a_kdvdh", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)

        ' As with XGrid2, this call comes after the full XGrid3 column list.
        XGrid3.X_Tasarim_Yukle()

#Region "XGrid4"
        ' The first two XGrid4 columns pass 0 as the fifth argument, where every other column
        ' passes 100 or 150. They are also the only columns in any grid drawn in blue instead of
        ' DimGray.
        XGrid4.X_Kolon_Ekle("T", 0, "Firma", "firma", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid4 takes indices 0 through 126, 127 columns, the longest list of the six grids.
        ' Going by the headers, the columns cover order, document, line pricing, account, stock,
        ' personnel, depot and author fields.
        XGrid4.X_Kolon_Ekle("T", 1, "Sipariş Tür Adı", "siptur", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 2, "Sipariş Tür", "a_tur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 3, "Sipariş Id", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Only the Tarih column in XGrid4 gets the dd.MM.yyyy format. The a_teslim, Kay_Tarih and
        ' Teslim_Tar columns pass an empty format string, so their values appear in the grid's
        ' default form.
        XGrid4.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 5, "Teslim Tarihi", "a_teslim", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 6, "Cari Id", "a_cari_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 7, "Stok Id", "a_stok_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Miktar, Kapanan and Kalan pass no format string and 0 as the ninth argument, unlike the
        ' balance and price columns further down. Quantity values here appear without grouping or
        ' fixed decimals.
        XGrid4.X_Kolon_Ekle("T", 8, "Miktar", "a_mik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 9, "Kapanan", "a_kapamik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 10, "Kalan", "kalan", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' From Ch.Kodu on, XGrid4 columns pass 150 and 200 as the fifth and sixth arguments. The
        ' exceptions are Kalan Miktar, işlem No and Belge No at indices 19 to 21, which go back to
        ' 100 and 20.
        XGrid4.X_Kolon_Ekle("T", 11, "Ch.Kodu", "ckod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 12, "Ch.Adı", "cad", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 13, "Stok Kodu", "skod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 14, "Stok Adı", "sad", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 15, "Açıklama", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 16, "Yayın Evi Kodu", "a_kod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 17, "Yayın Evi Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 18, "Depo Adı", "Depo_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 19, "Kalan Miktar", "SKalan_Miktar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 20, "işlem No", "Islem_No", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 21, "Belge No", "Belge_No", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 22, "Evrak Açıklaması", "Aciklama", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 23, "Kayıt Tarihi", "Kay_Tarih", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 24, "Teslim Tarihi", "Teslim_Tar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 25, "Evrak Açıklaması", "Aciklama", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 26, "İskonto Toplamı", "a_isktop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 27, "Kdv Toplamı", "a_kdvtop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 28, "Tutar Toplamı", "a_tuttop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 29, "Cariye Yansıtma", "a_cyansit", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 30, "Ödeme Şekli", "a_is_odesek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 31, "Sevkiyat Şekli", "a_is_sevsek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 32, "Ambalaj Şekli", "a_is_ambsek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 33, "Nakliye Şekli", "a_is_naksek", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 34, "Birim Fiyat", "a_brmfiy", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 35, "Kdv %", "a_kdv", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 36, "Kdvtutarı", "a_kdvtut", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 37, "İsk %", "a_isk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 38, "İskonto Tutarı", "a_isktut", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 39, "Tutar", "a_tutar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 40, "Stok Birimi", "a_sbrm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 41, "Birim Çarpanı", "a_sbrmcrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 42, "Ana Birim Mik.", "a_sbrmmik", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 43, "Ana Birim Fiy.", "a_sbrmfiy", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 44, "Cari Alternatif Adı", "a_aadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 45, "Cari İlgili", "a_ilgili", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 46, "Cari Unvan1", "a_unvan1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 47, "Cari Unvan2", "a_unvan2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 48, "Fatura Adresi 1. Satır", "a_fadres1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 49, "Fatura Adresi 2. Satır", "a_fadres2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 50, "Fatura Adresi 3. Satır", "a_fadres3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 51, "Cari F.Tel ", "a_ftel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 52, "Cari F.Fax", "a_ffax", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 53, "Cari F.Gsm", "a_fgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 54, "Cari F.Sehir", "a_fsehir", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 55, "Cari F.Mail", "a_femail", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 56, "Cari F.Web", "a_fweb", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 57, "Cari S.Adr1", "a_sadres1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 58, "Cari S.Adr2", "a_sadres2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 59, "Cari S.Adr3", "a_sadres3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 60, "Cari S.Tel", "a_stel", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 61, "Cari S.Fax", "a_sfax", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 62, "Cari S.Gsm", "a_sgsm", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 63, "Cari S.Sehir", "a_ssehir", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 64, "Cari S.Mail", "a_semail", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 65, "Cari S.Web", "a_sweb", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 66, "Cari V.Da.", "a_vn", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 67, "Cari V.No", "a_vd", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 68, "Cari H.Tur", "a_htur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 69, "Cari H.Grp.", "a_hgrp", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 70, "Cari RiskLim", "a_risklim", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 71, "Cari Risk", "a_risk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 72, "Cari İsk.Meb.", "a_iskmeb", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 73, "Cari İsk.Or.", "a_iskoran", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 74, "Cari Cari Açıklama", "Cari_Aciklama", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 75, "Cari Barkod", "a_barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' In XGrid4, only the balance, debt, credit, price and special-price columns get the
        ' grouped two-decimal format and 4 as the ninth argument. The other columns pass empty
        ' strings and 0.
        XGrid4.X_Kolon_Ekle("T", 76, "Cari Al.Bak.", "a_abakiye", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 77, "Cari Bo.Bak.", "a_bbakiye", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 78, "Cari Bakiye.", "a_bakiye", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 79, "Cari Bak.Tür.", "a_bakiyetur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 80, "Cari Ack.2", "a_ack2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 81, "Cari Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 82, "Cari Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 83, "Cari Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 84, "Cari Al.Vgün", "a_vguna", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 85, "Cari Sa.Vgün", "a_vguns", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 86, "Cari F.İs.Tel", "a_fistel1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 87, "Cari F.Gsm2", "a_fgsm2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 88, "Cari F.İs.Tel1", "a_fistel1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 89, "Cari F.İs.Tel2", "a_fistel2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 90, "Cari Dev.Borç", "a_dborc", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 91, "Cari Dev.Alacak", "a_dalacak", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 92, "Stok Birim", "a_birim", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 93, "Stok Tür", "Stok_Tur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 94, "Stok ÖzelKod", "a_okod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 95, "Stok Barkod", "Stok_Barkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' a_giren and a_cikan pass no format here, while XGrid2 and XGrid3 give the same keys the
        ' grouped two-decimal format. The same value can therefore look different in the two kinds
        ' of grid: 1500 shows as 1,500.00 there and as 1500 here.
        XGrid4.X_Kolon_Ekle("T", 96, "Stok Giren", "a_giren", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 97, "Stok Çıkan", "a_cikan", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 98, "Stok Al.Fiy.", "a_afiyat", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 99, "Stok Sat.Fiy.", "a_sfiyat", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 100, "Stok Grup 1", "Stok_Grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 101, "Stok Grup 2", "Stok_Grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 102, "Stok Grup 3", "Stok_Grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 103, "Stok Özel Fiy.1", "a_ofiyat1", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 104, "Stok Özel Fiy.2", "a_ofiyat2", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 105, "Stok Özel Fiy.3", "a_ofiyat3", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 106, "Stok Özel Fiy.4", "a_ofiyat4", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 107, "Stok Özel Fiy.5", "a_ofiyat5", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 108, "Stok Özel Fiy.6", "a_ofiyat6", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 109, "Stok Marka", "a_marka", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 110, "Stok Model", "a_model", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 111, "Stok Raf", "a_raf", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Stock groups 1 to 3 use the keys Stok_Grup1 to Stok_Grup3, while groups 4 to 6 use
        ' a_grup4 to a_grup6. In this grid the keys a_grup1 to a_grup3 belong to the Cari Grup
        ' columns at indices 81 to 83.
        XGrid4.X_Kolon_Ekle("T", 112, "Stok Grup 4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 113, "Stok Grup 5", "a_grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 114, "Stok Grup 6", "a_grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 115, "Stok Ak/Pas", "a_akpas", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 116, "Stok En", "a_xen", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 117, "Stok Boy", "a_xboy", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 118, "Stok Yük", "a_xyuk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 119, "Stok Agır", "a_xagir", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 120, "Stok Renk", "a_xrenk", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 121, "Stok Ür.Sür.", "a_xursur", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 122, "Pers.Kodu", "Per_Kodu", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 123, "Pers.Adı", "Per_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 124, "Depo Adı", "a_ambar_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid4.X_Kolon_Ekle("T", 125, "Yazar Kodu", "Yazar_Kod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The author keys here, Yazar_Kod and Yazar_Adi, are spelled differently from the
        ' YAZAR_KODU and YAZAR_ADI keys in XGrid2 and XGrid3, and from the single Yazar key in
        ' XGrid1, XGrid5 and XGrid6. A rename in one grid does not carry over to another.
        XGrid4.X_Kolon_Ekle("T", 126, "Yazar Adı", "Yazar_Adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid4's column list ends here, before this call.
        XGrid4.X_Tasarim_Yukle()
#End Region

#Region "XGrid5"
        'Depo Raporları
        XGrid5.X_Kolon_Ekle("T", 0, "Fiş Tür", "a_tur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid5 has separate columns for the exit depot and the entry depot, at indices 13 and
        ' 14.
        XGrid5.X_Kolon_Ekle("T", 1, "Fiş Id", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid5 takes indices 0 through 16 in rising order. The code and text columns, İşlem No,
        ' Belge No and Açıklama, pass 150 and 200 in the fifth and sixth places, where the id and
        ' date columns pass 100 and 20.
        XGrid5.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 5, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Each depot appears twice in XGrid5: as an id at indices 6 and 7, from the keys
        ' a_ambar_id and a_oplan_id, and as a name at 13 and 14. Both pairs list the exit depot
        ' first and the entry depot second.
        XGrid5.X_Kolon_Ekle("T", 6, "Çıkış Ambar ID", "a_ambar_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 7, "Giriş Ambar ID", "a_oplan_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Tutar is the only XGrid5 column with the grouped two-decimal format and 4 as the ninth
        ' argument. Miktar at index 12 passes neither, so quantities here appear without fixed
        ' decimals.
        XGrid5.X_Kolon_Ekle("T", 8, "Tutar", "a_tuttop", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 9, "Stok Id", "a_stok_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 10, "Stok Kodu", "SKod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 11, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 12, "Miktar", "a_mik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 13, "Çıkış Deposu", "C_Deop", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 14, "Giriş Deposu", "G_Depo", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Yazar and Yayinci use the same keys as the last two XGrid6 columns. XGrid1 also uses
        ' Yazar, but its publisher key is Yayin.
        XGrid5.X_Kolon_Ekle("T", 15, "Yazar", "Yazar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid5.X_Kolon_Ekle("T", 16, "Yayıncı", "Yayinci", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid5's column list ends here, before this call.
        XGrid5.X_Tasarim_Yukle()
#End Region

#Region "XGrid6"
        'Envanter Listeleri
        XGrid6.X_Kolon_Ekle("T", 0, "Stok Id", "a_id", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' In XGrid6, only the two amount columns get the grouped two-decimal format. The quantity
        ' columns pass an empty format string.
        XGrid6.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Exit values come before entry values here: Çık.Mik. and Çık.Tutar at 3 and 4, then
        ' Gir.Mik. and Gir.Tutar at 5 and 6. XGrid2 and XGrid3 order the same keys differently,
        ' with a_gir and a_cik at 7 and 8 and a_girmaliyet and a_cikmaliyet at 9 and 10.
        XGrid6.X_Kolon_Ekle("T", 3, "Çık.Mik.", "a_cik", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 4, "Çık.Tutar", "a_cikmaliyet", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 5, "Gir.Mik.", "a_gir", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 6, "Gir.Tutar", "a_girmaliyet", 150, 200, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' The six group columns use the same a_grup1 to a_grup6 keys as XGrid2 and XGrid3 and sit
        ' together at indices 7 to 12.
        XGrid6.X_Kolon_Ekle("T", 7, "Stok Grup1", "a_grup1", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 8, "Stok Grup2", "a_grup2", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 9, "Stok Grup3", "a_grup3", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 10, "Stok Grup4", "a_grup4", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 11, "Stok Grup5", "a_grup5", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 12, "Stok Grup6", "a_grup6", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        XGrid6.X_Kolon_Ekle("T", 13, "Yazar", "Yazar", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' Yayıncı at index 14 is the last XGrid6 column, so a new column for this grid takes index
        ' 15 and belongs above the X_Tasarim_Yukle call.
        XGrid6.X_Kolon_Ekle("T", 14, "Yayıncı", "Yayinci", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, RFont)
        ' XGrid6's column list ends here, before this call.
        XGrid6.X_Tasarim_Yukle()
#End Region

#Region "ComboBoxlar"
        ' Clearing first makes the four Add calls below the whole list, even if the designer
        ' placed items in the box. Without it the new items would follow those, and index 0 would
        ' no longer be the Satışlar entry.
        ComboBox1.Items.Clear()
        ' The order of these Add calls fixes each choice's index, from 0 for the first through 3
        ' for the last. The texts go through Sozlukde_Bul and change with the language, so only
        ' the index stays the same across languages. Inserting an item in the middle shifts every
        ' index after it.
        ComboBox1.Items.Add(Sozlukde_Bul("Satışlar", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Alışlar", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Stok", L_LISAN))
        ' After this last item, the next line selects index 0. Moving SelectedIndex from -1 to 0
        ' raises SelectedIndexChanged, so any handler for that event runs at that moment. At that
        ' point the branch picker, the account-type and group lists, and all the document-type and
        ' depot pickers are still unfilled.
        ComboBox1.Items.Add(Sozlukde_Bul("Transfer Giriş", L_LISAN))
        ' The screen opens on the first choice added above.
        ComboBox1.SelectedIndex = 0

        ' Val reads only the leading numeric characters of KUL.KOD. For example, "12ab" gives 12,
        ' and a code that does not start with a digit gives 0.
        GENEL.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        ' The account-type list below reads cariht, and the group list after it reads carihg. Both
        ' queries select only a_adi, so ComboBox2 and ComboBox3 hold bare names without ids. Code
        ' reading a selection from either box gets the name text or the position, never a database
        ' key.
        Sor = ""
        Sor = "Select a_adi"
        Sor = Sor & " FROM " & KUL.tfrm & "cariht"
        Sor = Sor & " ORDER BY a_adi"
        ' Tablo is replaced by each query result, so after the group query below it no longer
        ' holds the account-type rows. Copy it first if both lists are ever needed together.
        Tablo = SQL_TABLO(Sor, "T", False, False, False)
        ' As with ComboBox1, Clear drops any designer items, so XL_Tumu is the first item however
        ' the query's names sort.
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(XL_Tumu)
        kk = 0
        ' XL_Tumu already sits at index 0, so table row kk lands at item index kk + 1. For
        ' example, with three rows the box holds four items and row 0 is item 1. Code that maps
        ' SelectedIndex back to a table row has to subtract one. An empty table skips the loop
        ' entirely and leaves only the XL_Tumu item.
        Do Until kk = Tablo.Rows.Count
            ' Each item is the a_adi value of row kk, read through NULA. Rows arrive in the
            ' query's Order By a_adi order, so after XL_Tumu the names follow the database's
            ' sorting of a_adi, which depends on its collation rather than on .NET string
            ' comparison.
            ComboBox2.Items.Add(NULA(Tablo, kk, "a_adi"))
            kk = kk + 1
        Loop
        ' Index 0 always exists here, because XL_Tumu is added before the loop even when the query
        ' returns no rows.
        ComboBox2.SelectedIndex = 0

        Sor = ""
        Sor = "Select a_adi"
        Sor = Sor & " FROM " & KUL.tfrm & "carihg"
        Sor = Sor & " ORDER BY a_adi"
        ' Assigning the carihg result to Tablo drops the reference to the cariht result. ComboBox2
        ' is not affected, because its items were added one at a time and are not bound to the
        ' table.
        Tablo = SQL_TABLO(Sor, "T", False, False, False)
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu)
        kk = 0
        ' This uses the same offset as the account-type loop above: XL_Tumu is item 0 and table
        ' row kk is item kk + 1.
        Do Until kk = Tablo.Rows.Count
            ComboBox3.Items.Add(NULA(Tablo, kk, "a_adi"))
            kk = kk + 1
        Loop
        ' ComboBox3 starts like ComboBox2, on XL_Tumu. Setting index 0 on an empty box would throw
        ' ArgumentOutOfRangeException, and XL_Tumu being added first is what prevents that. Both
        ' assignments move from -1 to 0 and raise SelectedIndexChanged for any attached handler.
        ComboBox3.SelectedIndex = 0


        ' The comparison is against the translated text in L_LISAN, so the panel appears only when
        ' KUL.PRM_Faliyet matches that text in the current language. This line only ever turns the
        ' panel on; otherwise it keeps its designer visibility.
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            ' The = comparison runs under Option Compare Binary unless the project sets Text, and
            ' under Binary it is case-sensitive. KUL.PRM_Faliyet must therefore equal the
            ' looked-up text exactly, letter case and spaces included.
            Pnl_yazarYayin.Visible = True
        End If

#End Region
        ' The names of these tables do not match the pickers they fill; only the Ekle_Data calls
        ' below decide that. TBLtransgiris goes to CbMs4, TBLCARI to CbM_Sat, TBLDEVIR to
        ' CbM_Sat2, TBLTMAKS to CbM_Sat3 and TBLSTOK to CbMs9.
        Dim TBLCARI As New DataTable
        Dim TBLDEVIR As New DataTable
        Dim TBLTMAKS As New DataTable
        Dim TBLSTOK As New DataTable
        Dim TBLtransgiris As New DataTable

        Sor = ""
        Sor = "Select a_gc, a_id, a_kod, a_adi"
        ' maxid is read with the KUL.tper prefix, unlike the firm tables, which use KUL.tfrm.
        Sor = Sor & " From " & KUL.tper & "maxid"
        ' The same a_id filter appears again in the query for CB_Sip1. If one list is changed, the
        ' other has to change with it to keep the two pickers matched.
        Sor = Sor & " Where  a_id IN(33,34) "
        Sor = Sor & " Order By a_adi"
        ' This table keeps a_gc and a_kod as well. The order-type query further down reads only
        ' a_id and a_adi.
        TBLtransgiris = SQL_TABLO(Sor, "T", False, False, False)

        ' CbMs4 lists the rows whose a_id is 33 or 34, in a_adi order. IN matches only ids that
        ' exist, so if maxid lacks one of them the picker shows a single entry, and it shows none
        ' if both are missing.
        CbMs4.Ekle_Data(TBLtransgiris, "a_id", "a_adi", True)
        Sor = ""
        Sor = "Select a_gc, a_id, a_kod, a_adi"
        Sor = Sor & " From " & KUL.tper & "maxid"
        ' Only rows whose a_deger is exactly -1 reach CbM_Sat. A NULL a_deger fails this equality
        ' in SQL, so such rows appear only in the unfiltered lists of CbM_Sat2 and CbM_Sat3.
        Sor = Sor & " Where  a_tur IN('SCFAT','SGFAT','SGIRS','SCIRS') AND a_deger = -1"
        Sor = Sor & " Order By a_adi"
        ' TBLCARI receives the -1 rows for CbM_Sat. A row with one of the four a_tur codes lands
        ' in CbM_Sat if its a_deger is -1 and in CbM_Al if it is 1. For 0, any other value or NULL
        ' it lands in neither, while CbM_Sat2 and CbM_Sat3 list it in every case.
        TBLCARI = SQL_TABLO(Sor, "T", False, False, False)



        Sor = ""
        Sor = "Select a_gc, a_id, a_kod, a_adi"
        Sor = Sor & " From " & KUL.tper & "maxid"
        ' This query has no a_deger condition, so it holds every row of both the -1 and the 1
        ' lists. It also holds any row with another or a NULL a_deger.
        Sor = Sor & " Where  a_tur IN('SCFAT','SGFAT','SGIRS','SCIRS')"
        Sor = Sor & " Order By a_adi"
        ' TBLDEVIR and TBLTMAKS come from the same unfiltered statement, so CbM_Sat2 and CbM_Sat3
        ' open with the same rows in the same order.
        TBLDEVIR = SQL_TABLO(Sor, "T", False, False, False)
        ' The same unfiltered query runs a second time instead of sharing TBLDEVIR. CbM_Sat2 and
        ' CbM_Sat3 therefore each receive a DataTable object of their own, and a change to one
        ' table never reaches the other picker.
        TBLTMAKS = SQL_TABLO(Sor, "T", False, False, False)


        CbM_Sat.Ekle_Data(TBLCARI, "a_id", "a_adi", True)
        CbM_Sat2.Ekle_Data(TBLDEVIR, "a_id", "a_adi", True)
        CbM_Sat3.Ekle_Data(TBLTMAKS, "a_id", "a_adi", True)

        ' TBLSATC1 is declared here, beside its query, rather than with the five tables above; it
        ' ends up in CbM_Al.
        Dim TBLSATC1 As New DataTable

        Sor = ""
        Sor = "Select a_gc, a_id, a_kod, a_adi"
        Sor = Sor & " From " & KUL.tper & "maxid"
        ' This is the counterpart of the -1 query above, with the same a_tur list, and it feeds
        ' CbM_Al. A type added to one a_tur list has to be added to all three to keep them
        ' aligned.
        Sor = Sor & " Where  a_tur IN('SCFAT','SGFAT','SGIRS','SCIRS') AND a_deger = 1"
        Sor = Sor & " Order By a_adi"
        TBLSATC1 = SQL_TABLO(Sor, "T", False, False, False)

        ' This reuses Sor exactly as the a_deger = 1 query above left it, so CbMs9 lists the same
        ' rows as CbM_Al. Moving or reassigning Sor between these lines would silently change what
        ' CbMs9 shows.
        TBLSTOK = SQL_TABLO(Sor, "T", False, False, False)

        CbM_Al.Ekle_Data(TBLSATC1, "a_id", "a_adi", True)
        CbMs9.Ekle_Data(TBLSTOK, "a_id", "a_adi", True)

        Dim tmscbm1 As New DataTable
        Dim tmscbm2 As New DataTable
        Dim tmscbm3 As New DataTable
        Dim tmsbcbm5 As New DataTable
        Dim tmsbcbm7 As New DataTable
        Dim tmsbcbm6 As New DataTable
        Dim tmsbcbm10 As New DataTable

        ' TBLDEPCikis goes to CbMs10, and the two DEPMs tables go to the standard depot boxes
        ' CB_CDepo and CB_GDepo, which are bound further down.
        Dim TBLDEPCikis As New DataTable

        Dim DEPMs_GDEpo As New DataTable
        Dim DEPMs_CDEpo As New DataTable

        Sor = ""
        ' The ambar query also selects a_kod, besides a_id and a_adi. The pickers below are given
        ' only a_id and a_adi, and the two standard ComboBoxes bind ValueMember to a_id and
        ' DisplayMember to a_adi, so a_kod travels in every depot table without being named by any
        ' of these calls.
        Sor = "Select a_id, a_kod, a_adi"
        Sor = Sor & " From " & KUL.tfrm & "ambar"
        Sor = Sor & " Order By a_adi"

        ' All ten depot pickers are filled from this one statement, but each call to SQL_TABLO is
        ' a separate round trip that yields a separate DataTable. Adding a depot picker means
        ' adding one more call here rather than handing an existing table to it.
        DEPMs_GDEpo = SQL_TABLO(Sor, "T", False, False, False)
        ' The ten runs happen one after another, and each result is a separate snapshot. If depot
        ' rows are added or renamed while they run, pickers filled from later runs can list a
        ' different set from those filled earlier.
        DEPMs_CDEpo = SQL_TABLO(Sor, "T", False, False, False)
        tmscbm1 = SQL_TABLO(Sor, "T", False, False, False)
        tmscbm2 = SQL_TABLO(Sor, "T", False, False, False)
        tmscbm3 = SQL_TABLO(Sor, "T", False, False, False)
        tmsbcbm5 = SQL_TABLO(Sor, "T", False, False, False)
        tmsbcbm7 = SQL_TABLO(Sor, "T", False, False, False)
        tmsbcbm6 = SQL_TABLO(Sor, "T", False, False, False)
        tmsbcbm10 = SQL_TABLO(Sor, "T", False, False, False)
        TBLDEPCikis = SQL_TABLO(Sor, "T", False, False, False)


        ' The table variable names do not follow the control numbers. tmsbcbm7 goes to CbMs2,
        ' tmsbcbm6 to CbMs3, and tmscbm3 to CbMs5. Go by these Ekle_Data lines, not by the names,
        ' when tracing which picker holds which table.
        CbM_Depo.Ekle_Data(tmscbm1, "a_id", "a_adi", True)
        CbM_Depo_Cik.Ekle_Data(tmscbm2, "a_id", "a_adi", True)
        CbMs1.Ekle_Data(tmsbcbm5, "a_id", "a_adi", True)
        CbMs2.Ekle_Data(tmsbcbm7, "a_id", "a_adi", True)
        CbMs3.Ekle_Data(tmsbcbm6, "a_id", "a_adi", True)
        CbMs5.Ekle_Data(tmscbm3, "a_id", "a_adi", True)
        CbMs6.Ekle_Data(tmsbcbm10, "a_id", "a_adi", True)
        ' CbMs10 receives TBLDEPCikis. This block fills eight pickers through Ekle_Data, all with
        ' True as the last argument. The two remaining depot tables go to the standard ComboBoxes
        ' below through DataSource instead.
        CbMs10.Ekle_Data(TBLDEPCikis, "a_id", "a_adi", True)

        Dim TBLSip1 As New DataTable
        Dim TBLSip2 As New DataTable

        Sor = ""
        Sor = "Select  a_id ,a_adi"
        Sor = Sor & " From " & KUL.tper & "maxid"
        Sor = Sor & " Where  a_id IN(33,34)"
        Sor = Sor & " Order By a_adi"
        ' CB_Sip1 gets the same two ids as CbMs4. This Select names only a_id and a_adi, the two
        ' columns the binding below uses, while CbMs4's table also carries a_gc and a_kod.
        TBLSip1 = SQL_TABLO(Sor, "T", False, False, False)

        Sor = ""
        Sor = "Select  a_id ,a_adi"
        Sor = Sor & " From " & KUL.tper & "maxid"
        ' This list is a superset of CB_Sip1's list: it holds the same two ids plus one more. Both
        ' lists are sorted by a_adi, so the extra row can appear anywhere in the list.
        Sor = Sor & " Where  a_id IN(33,34,49)"
        Sor = Sor & " Order By a_adi"
        ' TBLSip2 comes from its own query rather than from TBLSip1, so each box is bound to a
        ' separate table and keeps its own current position.
        TBLSip2 = SQL_TABLO(Sor, "T", False, False, False)

        ' DisplayMember and ValueMember are set before DataSource, as they are again below.
        ' Binding first would make the box show and report DataRowView objects until the members
        ' are set, and would raise extra selection-change events along the way.
        CB_Sip1.DisplayMember = "a_adi"
        CB_Sip1.ValueMember = "a_id"
        ' Binding to a table that has rows selects its first row, here whichever of the two names
        ' sorts first by a_adi, and that selection raises the box's selection events during Load.
        ' If the query returns no rows, the box shows nothing, SelectedIndex is -1 and
        ' SelectedValue is Nothing.
        CB_Sip1.DataSource = TBLSip1
        CB_Sip2.DisplayMember = "a_adi"
        CB_Sip2.ValueMember = "a_id"
        ' CB_Sip2 likewise opens on the first of its rows in a_adi order. That need not be the row
        ' CB_Sip1 opens on, because the extra id's name may sort first.
        CB_Sip2.DataSource = TBLSip2

        ' CB_CDepo and CB_GDepo each get their own depot table. With standard ComboBoxes on one
        ' form, two controls bound to the same DataSource share one CurrencyManager, so choosing
        ' an exit depot would also move the entry depot.
        CB_CDepo.ValueMember = "a_id"
        CB_CDepo.DisplayMember = "a_adi"
        CB_CDepo.DataSource = DEPMs_CDEpo

        CB_GDepo.ValueMember = "a_id"
        CB_GDepo.DisplayMember = "a_adi"
        ' Both depot boxes open on the first row of their tables, and both tables come from the
        ' same statement. The exit and entry depots therefore start on the same depot until the
        ' user changes one. The form position and the language texts are applied only after this
        ' binding.
        CB_GDepo.DataSource = DEPMs_GDEpo

        ' Point (0, 0) is the top-left of the parent's client area for a child form and of the
        ' screen for a top-level form. Setting it here, at the end of Load, overrides the designer
        ' position.
        Location = New Point(0, 0)
        ' This runs last, after every grid column, list item and caption above exists.
        Lisan_Yukle("T-SET", Me)

    End Sub


End Class
