' Sets up the CEKSENKART form when it loads. It lays out the columns of three grids, fills the
' search-field and criterion lists, links the entry fields into a fixed chain, puts TTAR.TARIH
' into both date boxes and binds the currency list from tbl_doviz. Everything runs in one order
' inside the Load handler: Ozellik_Yukle first, then each grid receives all its columns before its
' own X_Tasarim_Yukle call, and Lisan_Yukle last. The grids share the one bold header font created
' at the start. The field list offered for searching mirrors part of the first grid's columns,
' entry for entry.
Imports eyaz.eyazdll4

Partial Public Class CEKSENKART
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads, before the user can touch the grids or lists it fills.
    ''' Nothing in it depends on data the user has entered.
    ''' </summary>
    Public Sub CEKSENKART_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Called first with the key "T-SET". The same key is passed to Lisan_Yukle at the very end
        ' of this handler, so the two calls bracket all of the setup below.
        Ozellik_Yukle("T-SET", Me)
        '0-ADI#1-KOD#2-GENISLIK#3-YUKSEKLIK#4-FORMAT#5-YENIFORMAT
        '6-TIP(Yazi,Sayi,Tarih)# 7-KONUM(0-sol,1-Orta,2-Sag)#8-RENK#9-ISTEN=1
        '10-textalign,11-SUTUNSIRALAMATURU={xa xd xn xc},12-FONT
        Dim fntBaslik As New Font("Arial", 8, FontStyle.Bold)

        ' Every column call has the same shape: grid type "T", a column index, caption, field
        ' name, two sizes, a default, a format, an alignment-like number, two booleans, two
        ' colours, the sort mode and the shared header font. Within each grid the indexes run from
        ' 0 upward without gaps, so a new column takes the next free number.
        XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' The two columns whose captions start with "@" (a_id and a_key) pass False as the second
        ' boolean. Every data column from index 2 onward passes True there.
        XGrid1.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        '----------------------------------------------------------------------------------------
        XGrid1.X_Kolon_Ekle("T", 2, "Türü", "TUR", 50, 10, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' Date columns pass "dd.MM.yyyy" as the format. Read as a .NET date pattern, a vade date
        ' of 5 March shows as two-digit day, two-digit month and four-digit year, separated by
        ' dots.
        XGrid1.X_Kolon_Ekle("T", 3, "Vade Tarihi", "VTAR", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 4, "Tanzim Tarihi", "TANTAR", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 5, "Pörtföy No", "PNOSU", 50, 10, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 6, "İl/Şube", "ILSUBE", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 7, "Ödeme Yeri", "ODEYER", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 8, "Seri Nosu", "SERINO", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 9, "Borçlusu", "BORCLU", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 10, "1.Kefili", "KEFIL1", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 11, "2.Kefili", "KEFIL2", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' Amount columns pass "0" as the default, "##,###.#0" as the format and 4 in the following
        ' argument. Read as a .NET custom numeric format, 1234.5 shows as "1,234.50": thousands
        ' grouped by commas and two decimals forced by the final 0.
        XGrid1.X_Kolon_Ekle("T", 12, "Tutarı", "TUTAR", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 13, "Bankası", "BANKA", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 14, "Şubesi", "SUBESI", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 15, "Hesap Nosu", "HESABI", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' Count and id columns such as PULADET default to "0" but pass no format and 0 for the
        ' alignment-like argument, unlike the amount columns above them.
        XGrid1.X_Kolon_Ekle("T", 16, "Pul Adet", "PULADET", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 17, "Banka Id", "BANKID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 18, "Banka Kodu", "BANKKOD", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 19, "Banka Adi", "BANKADI", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 20, "Döviz Cinsi", "DOVID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 21, "Döviz Kodu", "DOVKOD", 100, 20, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)

        ' DOVKUR and DOVTUT use the same default, format and alignment as TUTAR, so all three
        ' money-like columns render alike.
        XGrid1.X_Kolon_Ekle("T", 22, "Döviz Kuru", "DOVKUR", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 23, "Döviz Tutarı", "DOVTUT", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 24, "Vergi Nosu", "VNO", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 25, "Vergi Dairesi", "VDA", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 26, "TC. Nosu", "TCNO", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 27, "IBAN Nosu", "IBAN", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 28, "Durum Id", "DURUMID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 29, "Durumu", "DURUMU", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 30, "Ekleyen Id", "CUSER", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 31, "Ekleme Tarihi", "CDATE", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 32, "Güncelleyen Id", "MUSER", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 33, "Güncelleme Tarihi", "MDATE", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 34, "Kart Grp.Id", "KRTGRPID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 35, "Kart Grp.Adİ", "KRTGRPADI", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 36, "Cari Id", "CARIID", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 37, "Cari Kodu", "CARIKOD", 200, 50, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 38, "Cari Adi", "CARIADI", 200, 100, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 39, "Parçalı Tahsilat", "a_partah", 80, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid1.X_Kolon_Ekle("T", 40, "Devir", "a_devir", 50, 10, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        '20.03.24
        XGrid1.X_Kolon_Ekle("T", 41, "Takas Banka Kodu", "a_takasbnkkod", 100, 15, "0", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' Index 42 is the last column of XGrid1, giving 43 columns in all. X_Tasarim_Yukle comes
        ' right after it, so any new column must be added above that call to be included when it
        ' runs.
        XGrid1.X_Kolon_Ekle("T", 42, "Takas Banka Adı", "a_takasbnkadi", 100, 10, "", "", 0, True, True, Color.White, Color.Black,
                           DataGridViewColumnSortMode.Automatic, fntBaslik)
        '--------------------------------------------------------------------------------------------
        XGrid1.X_Tasarim_Yukle()
        ' Several cards are selected for the total (toplam_bul) and the buttons that work on the selected cards (+ selects them all).
        XGrid1.GridView1.OptionsSelection.MultiSelect = True
        '-----------------------------------------------------------------------------------------------------------2.0 GRİD YAPILANMASI
        XGrid2.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' XGrid2 is built the same way as XGrid1, with its own index sequence starting again at 0.
        ' Its first column, "@a_id", is again the one passing False in the second boolean.
        XGrid2.X_Kolon_Ekle("T", 1, "İşlem Adı", "Islemi", 100, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 2, "Durumu", "Durumu", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 3, "Bordro No", "BrdNosu", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 4, "Bordro Türü", "BrdAdi", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 5, "Bordro Açıklaması", "BrdAcik", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 6, "Cari Kodu", "CarKod", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 7, "Cari Adı", "CarAdi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 8, "Ekleyen Kullanıcı", "UsrAdi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' KayTar is the only column here with a time part in its format. "dd.MM.yyyy HH:mm:ss"
        ' uses a 24-hour clock, so 2 pm shows as 14:00:00.
        XGrid2.X_Kolon_Ekle("T", 9, "Ekleme Tarihi", "KayTar", 100, 100, "", "dd.MM.yyyy HH:mm:ss", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' "@Bordro Id" (BrdId) follows the "@" naming and the False second boolean of the a_id
        ' columns. It keeps the bordro key in the row next to the visible bordro number and type.
        XGrid2.X_Kolon_Ekle("T", 10, "@Bordro Id", "BrdId", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 11, "Banka Kodu", "Bnk_Kod", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 12, "Banka Adı", "Bnk_Adi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid2.X_Kolon_Ekle("T", 13, "İşlem Açıklaması", "a_ack", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' Closes XGrid2's column list. All 14 columns (0 to 13) are added before this call.
        XGrid2.X_Tasarim_Yukle()
        '-------------------------------------------------------------------------------------
        XGrid3.X_Kolon_Ekle("T", 0, "Borçlusu", "a_borclu", 100, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' XGrid3 uses lower-case, prefixed field names (a_, b_, c_), unlike XGrid1's upper-case
        ' aliases. Whatever data is bound to it must supply these exact names.
        XGrid3.X_Kolon_Ekle("T", 1, "TC. Nosu", "a_tcnosu", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 2, "Vergi Nosu", "a_vnosu", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' Kart_Id is XGrid3's only column passing False in the second boolean, matching the a_id
        ' columns of the other two grids. It sits at index 3 rather than 0.
        XGrid3.X_Kolon_Ekle("T", 3, "Kart_Id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 4, "Bordro Türü", "b_tur", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 5, "Cari Kodu", "c_kod", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 6, "Cari Adı", "c_adi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 7, "Vade Tarihi", "a_vadetar", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 8, "Tanzim Tarihi", "a_tanzimtar", 90, 15, "", "dd.MM.yyyy", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 9, "Pörtföy No", "a_portno", 50, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        XGrid3.X_Kolon_Ekle("T", 10, "Seri Nosu", "a_serino", 200, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' XGrid3's amount column repeats XGrid1's TUTAR settings exactly: default "0", format
        ' "##,###.#0" and 4.
        XGrid3.X_Kolon_Ekle("T", 11, "Tutarı", "a_tutar", 80, 15, "0", "##,###.#0", 4, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fntBaslik)
        ' XGrid3 is the last grid set up. All three grids have their columns before the search
        ' lists are built.
        XGrid3.X_Tasarim_Yukle()

        ' Alan is an in-memory table with two text columns. a_kod holds a qualified database
        ' column name and a_adi holds the caption shown to the user. It becomes the data source of
        ' CB_Alanlar.
        Dim Alan As New DataTable
        Dim sql As String = ""
        Alan.Columns.Add("a_kod")
        Alan.Columns.Add("a_adi")
        Dim satir As DataRow

        satir = Alan.NewRow
        ' Each a_kod joins KUL.tper to "cskart." and a column name, so the table part of the
        ' stored name depends on KUL.tper at load time. The 32 rows follow XGrid1's columns 2 to
        ' 33 (TUR through MDATE) in the same order, with the same captions.
        satir.Item("a_kod") = KUL.tper & "cskart.a_tur"
        satir.Item("a_adi") = "Türü"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_vadetar"
        satir.Item("a_adi") = "Vade Tarihi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_tanzimtar"
        satir.Item("a_adi") = "Tanzim Tarihi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_portno"
        satir.Item("a_adi") = "Pörtföy No"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_ilsube"
        satir.Item("a_adi") = "İl/Şube"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_odyeri"
        satir.Item("a_adi") = "Ödeme Yeri"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_serino"
        satir.Item("a_adi") = "Seri Nosu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_borclu"
        satir.Item("a_adi") = "Borçlusu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_kefil1"
        satir.Item("a_adi") = "1.Kefili"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_kefil2"
        satir.Item("a_adi") = "2.Kefili"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_tutar"
        satir.Item("a_adi") = "Tutarı"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_banka"
        satir.Item("a_adi") = "Bankası"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_sube"
        satir.Item("a_adi") = "Şubesi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_hesap"
        satir.Item("a_adi") = "Hesap Nosu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_puladet"
        satir.Item("a_adi") = "Pul Adet"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_bankaid"
        satir.Item("a_adi") = "Banka Id"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        ' The bank code and name come from TBANKA rather than the card table, so they carry no
        ' KUL.tper prefix. They are stored exactly as written.
        satir.Item("a_kod") = "TBANKA.a_kod"
        satir.Item("a_adi") = "Banka Kodu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = "TBANKA.a_adi"
        satir.Item("a_adi") = "Banka Adi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_did"
        satir.Item("a_adi") = "Döviz Cinsi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        ' The currency code also comes from a separate name, TDOVIZ, without the prefix. The
        ' currency id on the row above still comes from the card table.
        satir.Item("a_kod") = "TDOVIZ.a_kod"
        satir.Item("a_adi") = "Döviz Kodu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_dkur"
        satir.Item("a_adi") = "Döviz Kuru"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_dtut"
        satir.Item("a_adi") = "Döviz Tutarı"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_vnosu"
        satir.Item("a_adi") = "Vergi Nosu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_vdairesi"
        satir.Item("a_adi") = "Vergi Dairesi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_tcnosu"
        satir.Item("a_adi") = "TC. Nosu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_iban"
        satir.Item("a_adi") = "IBAN Nosu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_durum"
        satir.Item("a_adi") = "Durum Id"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        ' The status text comes from TDURUM without the prefix, while the status id on the row
        ' above is the card table's a_durum. Together they match XGrid1's DURUMID and DURUMU
        ' columns.
        satir.Item("a_kod") = "TDURUM.a_adi"
        satir.Item("a_adi") = "Durumu"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_cuser"
        satir.Item("a_adi") = "Ekleyen Id"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_cdate"
        satir.Item("a_adi") = "Ekleme Tarihi"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_muser"
        satir.Item("a_adi") = "Güncelleyen Id"
        Alan.Rows.Add(satir)

        satir = Alan.NewRow
        satir.Item("a_kod") = KUL.tper & "cskart.a_mdate"
        satir.Item("a_adi") = "Güncelleme Tarihi"
        Alan.Rows.Add(satir)

        ' Items.Clear runs before DataSource is assigned. WinForms rejects changes to Items once a
        ' ComboBox is bound, so this line must stay above the binding if the block is moved or
        ' rerun.
        CB_Alanlar.Items.Clear()
        ' ValueMember and DisplayMember are set before DataSource so the binding uses them at
        ' once. The list shows a_adi captions and returns the qualified a_kod name as the selected
        ' value.
        CB_Alanlar.ValueMember = "a_kod"
        CB_Alanlar.DisplayMember = "a_adi"
        CB_Alanlar.DataSource = Alan
        ' Alan always holds 32 rows here, so index 0 exists and selects "Türü". An empty source
        ' would make this assignment throw.
        CB_Alanlar.SelectedIndex = 0

        ' The criterion list is filled by hand with seven comparison words, from "Benzer" through
        ' "Küçük Eşit". Any code that reads the choice by position depends on this exact order.
        CB_Kriter.Items.Clear()
        CB_Kriter.Items.Add("Benzer")
        CB_Kriter.Items.Add("Eşit")
        CB_Kriter.Items.Add("Eşit Değil")
        CB_Kriter.Items.Add("Büyük")
        CB_Kriter.Items.Add("Küçük")
        CB_Kriter.Items.Add("Büyük Eşit")
        CB_Kriter.Items.Add("Küçük Eşit")
        ' The default criterion is "Benzer", the first entry.
        CB_Kriter.SelectedIndex = 0

        '----------------------------------------------- vade tarihi yükle+++-------------------------------------------------------------------
        TB_VTAR.Yukle2("VTAR", TB_TANTAR, TB_TANTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH, Me)
        ' Each Yukle2 call names two neighbouring fields. The second argument is the next field in
        ' the listed order and the third is the previous one, so TB_TANTAR points forward to
        ' TM_PNOSU and back to TB_VTAR. A field added to the chain must update both of its
        ' neighbours' calls.
        TB_TANTAR.Yukle2("TANTAR", TM_PNOSU, TB_VTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, TTAR.TARIH, Me)
        TM_PNOSU.Yukle2("PNOSU", TM_ODEYER, TB_TANTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
        TM_ODEYER.Yukle2("ODEYER", TM_SERINO, TM_PNOSU, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        ' ODEYER is the only field made read-only and greyed. These two settings come after its
        ' Yukle2 call, so they are the last values set on its Metin.
        TM_ODEYER.Metin.BackColor = Color.Gainsboro
        TM_ODEYER.Metin.ReadOnly = True
        TM_SERINO.Yukle2("SERINO", TM_BORCLU, TM_ODEYER, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        ' BORCLU, TCNO, VNO and VDA take XBORCLUSU, XTCNO, XVNOSU and XVDAIRE as their last
        ' argument. The other text fields pass "", the numeric fields pass "0" and the two date
        ' fields pass TTAR.TARIH.
        TM_BORCLU.Yukle2("BORCLU", TN_TCNO, TM_SERINO, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, XBORCLUSU, Me)
        ' TCNO passes 11 where the text fields pass 50 or 100. 11 is the digit count of a Turkish
        ' identity number.
        TN_TCNO.Yukle2("TCNO", TM_VNO, TM_BORCLU, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 11, XTCNO, Me)
        TM_VNO.Yukle2("VNO", TM_VDA, TN_TCNO, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, XVNOSU, Me)
        TM_VDA.Yukle2("VDA", TN_DOVKUR, TM_VNO, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, XVDAIRE, Me)
        ' DOVKUR, DOVTUT, TUTAR and PULADET each pass 12 and "0", which sets them apart from the
        ' text fields in the chain.
        TN_DOVKUR.Yukle2("DOVKUR", TN_DOVTUT, TM_VDA, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
        TN_DOVTUT.Yukle2("DOVTUT", TN_TUTAR, TN_DOVKUR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
        TN_TUTAR.Yukle2("TUTAR", TM_KEFIL1, TN_DOVTUT, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
        TM_KEFIL1.Yukle2("KEFIL1", TM_KEFIL2, TN_TUTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        TM_KEFIL2.Yukle2("KEFIL2", TN_PULADET, TM_KEFIL1, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        TN_PULADET.Yukle2("PULADET", TM_BANKA, TM_KEFIL2, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
        TM_BANKA.Yukle2("BANKA", TM_SUBESI, TN_PULADET, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        TM_SUBESI.Yukle2("SUBESI", TM_HESABI, TM_BANKA, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        TM_HESABI.Yukle2("HESABI", TM_IBAN, TM_SUBESI, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
        ' The chain ends at B_KAYDET instead of another field. IBAN's forward link leads to that
        ' button.
        TM_IBAN.Yukle2("IBAN", B_KAYDET, TM_HESABI, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)

        ' Both date boxes start on the same TTAR.TARIH value, so the initial range covers a single
        ' day.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH

        ' The currency list is read from the database rather than built by hand like the criterion
        ' list. Its display and value members are set before binding, as with CB_Alanlar.
        Dim DOVTAB As New DataTable
        CB_DOVID.ValueMember = "a_id"
        CB_DOVID.DisplayMember = "a_adi"
        ' The query selects exactly the a_id and a_adi columns named as CB_DOVID's value and
        ' display members. Renaming either one in the SQL would break the binding.
        sql = "SELECT a_id, a_adi"
        sql = sql & " FROM tbl_doviz"
        ' The longer prefix "tbl_001_01_" is replaced before the shorter "tbl_001_". In the other
        ' order, the shorter one would also match inside the longer one and rewrite it first.
        sql = sql.Replace("tbl_001_01_", KUL.tper)
        sql = sql.Replace("tbl_001_", KUL.tfrm)
        ' The sql variable declared at the start of the handler is reused here. Its text is run
        ' through SQL_TABLO_2005 with B_SQL, and the returned table replaces the empty DOVTAB
        ' created above.
        DOVTAB = SQL_TABLO_2005(B_SQL, sql, "T", False, False, False, False)
        CB_DOVID.DataSource = DOVTAB
        ' HAZIRLAN runs after the currency list is bound and after every grid, list and field
        ' above is set up.
        HAZIRLAN()

        ' Lisan_Yukle is the final step, called with the same "T-SET" key as Ozellik_Yukle. Every
        ' column, list entry and field exists by the time it runs.
        Lisan_Yukle("T-SET", Me)
    End Sub

End Class
