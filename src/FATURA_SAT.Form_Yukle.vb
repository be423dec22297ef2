' Prepares the invoice form when it loads. It reads a few numeric and flag settings through
' Parametre, defines the columns of three grids (the invoice list DGV1, the stock-line grid XGrid2
' and the waybill-link grid XGrid3), and fills the filter and option combo boxes with entries
' translated through Sozlukde_Bul. It then pulls lookup rows with SQL_TABLO, sets the point-system
' fields from the psis table, applies user rights, language and menu translation, and restores a
' saved panel height. Class-level values such as BASAMAK, PUAN, SatirKontrol and KDV_TEV_SINIR are
' set here for the rest of the class to read. Each grid gets all its columns before its
' X_Tasarim_Yukle call.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll11
Imports eyaz.eyazdll
Imports eyaz
Imports DevExpress.XtraGrid
Partial Public Class FATURA_SAT
  Inherits System.Windows.Forms.Form



  ''' <summary>
  ''' Handles MyBase.Load even though its name differs from the form's, so it runs each time an
  ''' instance is loaded. The steps run strictly top to bottom, and an exception outside the two
  ''' local Try blocks ends the handler at that point.
  ''' </summary>
  Private Sub STOK_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' sorgu is reused as the SQL text for three separate lookups below and is rebuilt before each
    ' one.
    Dim sorgu As String = ""

    ' The fallback of 14 applies only when Parametre "059" returns an empty string. Otherwise Val
    ' parses the leading number, so "10" gives 10, "12x" gives 12, and a non-numeric text such as
    ' "abc" gives 0 rather than the default.
    If Parametre(-1, "059") = "" Then
      BASAMAK = 14
    Else
      BASAMAK = CInt(Val(Parametre(-1, "059")))
    End If
    ' There is no empty-string fallback here: a missing or non-numeric "086" makes Val return 0,
    ' so Irsaliye_Fiyat_Degisim becomes 0.
    Irsaliye_Fiyat_Degisim = CInt(Val(Parametre(-1, "086")))

    ' Uses the same "T-SET" key that Lisan_Yukle receives near the end of this handler.
    Ozellik_Yukle("T-SET", Me)

    ' Moves the form to the top-left corner of its container's coordinate space (the screen for a
    ' top-level form) on every load.
    Me.Location = New Point(0, 0)
    Grid1_Yukle()
    'FATURA LİSTESİ GRİD
    Dim fontPARABP_HEDEF1 As New Font("Arial", 8, FontStyle.Bold)
    '---------------------------------------------------------------------------------------------------------------------------------------
    Call DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 000, 10, "", "", 000, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    ' The fourth argument becomes the column's name in GridView1, which is how the unbound
    ' expressions below look columns up. The "CH" kind is used for a_kesin, a_onay, a_yurtdisi,
    ' a_ihrac and a_earsiv; "T" is used for the rest.
    Call DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 000, 10, "", "", 000, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 5, "Cari İd", "c_id", 0, 10, "", "", 000, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 6, "Ch.Kodu", "c_kod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 7, "Ch.Adı", "c_adi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    ' Amount columns pass "0" and the pattern "##,##0.#0". The trailing 0 forces two decimals, so
    ' 1234.5 shows as 1,234.50, with group and decimal separators taken from the current culture.
    Call DGV1.X_Kolon_Ekle("T", 8, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("CH", 9, "Onay ID", "a_kesin", 60, 20, "", "", 32, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 10, "Tahsilat Tutarı", "a_tahtut", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 11, "Kdv Tutar", "a_kdvtop", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 12, "Belge Türü", "Belge_Tur", 10, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 13, "Evrak Açıklaması", "a_ack", 20, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 14, "Fatura Cari Adı", "a_fcari", 20, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("CH", 15, "Onay", "a_onay", 60, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 16, "Şube Adı", "a_subeadi", 150, 200, "", "", 000, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 17, "Kul.Id", "a_cuser", 0, 10, "", "", 000, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 18, "Ekleyen Kullanıcı", "Kul_Adi", 150, 200, "", "", 000, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 19, "Ekleme Tarihi", "a_cdate", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 20, "Ekleme Saati", "a_ctime", 100, 20, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 21, "Yazdırma Sayısı", "a_yazsay", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 22, "Fatura Grubu", "a_fattur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 23, "Döviz Türü", "a_dovadi", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 24, "Döviz Kuru", "a_dkur", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 25, "Döviz Tutarı", "a_dtut", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 26, "İsk Tutarı", "a_isktop", 100, 20, "0", "##,##0.#0", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("CH", 27, "İhracat ID", "a_yurtdisi", 60, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("CH", 28, "İhracat", "a_ihrac", 60, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("CH", 29, "E-Arşiv", "a_earsiv", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    Call DGV1.X_Kolon_Ekle("T", 30, "E-Belge No", "EFatBelgeNo", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF1)
    ' In DevExpress criteria syntax, an a_kesin of 1 gives True and every other value, including
    ' 0, gives False. a_onay therefore holds no stored value of its own.
    DGV1.GridView1.Columns("a_onay").UnboundExpression = "Iif([a_kesin]==1, True , False)" 'kontrol kolonunu resim ve checkbox yapmak için kullanılan unbound  değişken.
    ' Same pattern: a_ihrac is True only when a_yurtdisi is exactly 1.
    DGV1.GridView1.Columns("a_ihrac").UnboundExpression = "Iif([a_yurtdisi]==1, True , False)" 'kontrol kolonunu resim ve checkbox yapmak için kullanılan unbound  değişken.
    ' Unlike the two above, this test is against 2, not 1: a_earsiv is True only when a_efat
    ' equals 2. a_efat is not one of the columns added to DGV1 here.
    DGV1.GridView1.Columns("a_earsiv").UnboundExpression = "Iif([a_efat]==2, True , False)" 'kontrol kolonunu resim ve checkbox yapmak için kullanılan unbound  değişken.
    ' Runs once DGV1's column list and unbound expressions are complete, so new DGV1 columns
    ' belong above this call.
    DGV1.X_Tasarim_Yukle()

    'STOK LİSTESİ GRİD
    '---------------------------------------------------------------------------------------------------------------------------------------
    Dim fontPARABP_HEDEF2 As New Font("Arial", 8, FontStyle.Bold)
    Dim XG_Kolon As New eyaz.eyazdll4.IZGARA2

    ' XGrid2 uses the second font instance. Its first three columns (a_tur, a_id, a_sira) are the
    ' only ones passed False in both flag positions, the same pattern XGrid3 uses for its first
    ' three.
    Call XGrid2.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 000, 10, "", "", 000, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 1, "Id", "a_id", 000, 10, "", "", 000, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    ' a_sira is passed DataGridViewColumnSortMode.NotSortable, as are miktar, kapanan, kalan,
    ' a_brmfiy, a_dkur, a_tutar, a_sbrmfiy and a_reftur. The remaining XGrid2 columns use
    ' Automatic.
    Call XGrid2.X_Kolon_Ekle("T", 2, "Sıra", "a_sira", 000, 10, "", "", 000, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 3, "Tarih", "tarih", 100, 20, "", "dd.MM.yyyy", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 4, "Stok Kodu", "skod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 6, "Miktar", "miktar", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)

    ' kapanan and kalan sit directly after miktar and share its "0" default and the 4 argument.
    Call XGrid2.X_Kolon_Ekle("T", 7, "Kapanan", "kapanan", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 8, "Kalan", "kalan", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)

    Call XGrid2.X_Kolon_Ekle("T", 9, "Cari Kodu", "ckod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 10, "Cari Adı", "cadi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 11, "Yazar", "yazar", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 12, "Yayın Evi", "yayinevi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)


    Call XGrid2.X_Kolon_Ekle("T", 13, "Telefon", "a_tel", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 14, "Açıklama", "a_ack", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)

    Call XGrid2.X_Kolon_Ekle("T", 15, "Fiyat", "a_brmfiy", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 16, "Kdv%", "a_kdv", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 17, "İsk%", "a_isk", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 18, "İşlem Nosu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 19, "Belge Nosu", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 20, "Döviz ID", "a_did", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 21, "Döviz Kur", "a_dkur", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 22, "Tutar", "a_tutar", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 23, "Genel Isk", "a_gsisko", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 24, "İsk1%", "a_isk1", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 25, "İsk2%", "a_isk2", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 26, "İsk3%", "a_isk3", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 27, "İsk4%", "a_isk4", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 28, "İsk5%", "a_isk5", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 29, "Depo Adı", "a_ambar_adi", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 30, "Depo ID", "a_ambar_id", 100, 20, "0", "", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 31, "Rez Depo ID", "a_cambar_id", 100, 20, "0", "", 4, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 32, "Belge Genel Açıklaması", "GACK", 200, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("CH", 33, "Kur Güncellensin", "KURGUNCEL", 20, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 34, "İ.Birimi", "a_sbrm", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 35, "İ.B. Çarpanı", "a_sbrmcrp", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 36, "İ.B. Fiyatı", "a_sbrmfiy", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)
    Call XGrid2.X_Kolon_Ekle("T", 37, "RefTür", "a_reftur", 80, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, fontPARABP_HEDEF2)

    ' As with DGV1, XGrid2's design load comes after all 38 of its columns, indexes 0 to 37.
    Call XGrid2.X_Tasarim_Yukle()
    '---------------------------------------------------------------------------------------------------------------------------------------
    'İRSALİYE BAĞLA GRİD
    '---------------------------------------------------------------------------------------------------------------------------------------
    Call XGrid3.X_Kolon_Ekle("T", 0, "Türü", "a_tur", 000, 10, "", "", 000, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    ' XGrid3 reuses fontPARABP_HEDEF2 and the same field names as XGrid2 for shared columns, but
    ' at different indexes. For example, a_brmfiy is index 15 in XGrid2 and index 7 here.
    Call XGrid3.X_Kolon_Ekle("T", 1, "Id", "a_id", 000, 10, "", "", 000, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 2, "Sıra", "a_sira", 000, 10, "", "", 000, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 3, "Tarih", "tarih", 100, 20, "", "dd.MM.yyyy", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 4, "Stok Kodu", "skod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 5, "Stok Adı", "sadi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 6, "Miktar", "miktar", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 7, "Fiyat", "a_brmfiy", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 8, "Kdv%", "a_kdv", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 9, "İsk%", "a_isk", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 10, "Cari Kodu", "ckod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 11, "Cari Adı", "cadi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 12, "Yazar", "yazar", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 13, "Yayın Evi", "yayinevi", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 14, "Açıklama", "a_ack", 150, 200, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 15, "İşlem Nosu", "a_kod", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    Call XGrid3.X_Kolon_Ekle("T", 16, "Belge Nosu", "a_bno", 100, 20, "", "", 000, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fontPARABP_HEDEF2)
    ' XGrid3 has 17 columns, indexes 0 to 16, all registered before its design load.
    Call XGrid3.X_Tasarim_Yukle()
    '---------------------------------------------------------------------------------------------------------------------------------------
    TbTarih1.TextBox1.Text = TARIH_FILTE_OKU(1, Name)
    ' TbTarih1 and TbTarih5 both take slot 1, and TbTarih2 and TbTarih6 both take slot 2, for this
    ' form's Name. The two date pairs therefore open with the same range.
    TbTarih2.TextBox1.Text = TARIH_FILTE_OKU(2, Name)
    TbTarih5.TextBox1.Text = TARIH_FILTE_OKU(1, Name)
    TbTarih6.TextBox1.Text = TARIH_FILTE_OKU(2, Name)

    ComboBox13.Items.Clear()
    ' Items are translated one by one with L_LISAN as they are added. Because SelectedIndex is
    ' then set to 0, the first entry ("Yazıcı") is the default, and changing the order changes
    ' that default.
    ComboBox13.Items.Add(Sozlukde_Bul("Yazıcı", L_LISAN))
    ComboBox13.Items.Add(Sozlukde_Bul("Ekran", L_LISAN))
    ComboBox13.Items.Add(Sozlukde_Bul("Grafik", L_LISAN))
    ComboBox13.Items.Add(Sozlukde_Bul("Grafik Özel", L_LISAN))
    ComboBox13.Items.Add(Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN))
    ComboBox13.Items.Add(Sozlukde_Bul("Kare Barkod", L_LISAN))
    ComboBox13.SelectedIndex = 0

    ComboBox3.Items.Clear()
    ' Three fixed approval filters, with the first, XL_Tumu, preselected.
    ComboBox3.Items.Add(XL_Tumu)
    ComboBox3.Items.Add(XL_ONAYLI)
    ComboBox3.Items.Add(XL_ONAYSIZ)
    ComboBox3.SelectedIndex = 0

    ComboBox5.Items.Clear()
    ' ComboBox5 and ComboBox24 get the same three grouping entries in the same order, each
    ' defaulting to "Stok bazında".
    ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
    ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
    ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
    ComboBox5.SelectedIndex = 0

    ComboBox21.Items.Clear()
    ' ComboBox21's entries depend on menu rights, so positions are not fixed. With both rights,
    ' "Alınan" is index 0 and "Verilen" index 1. With only the MenuItem361 right, "Verilen"
    ' becomes index 0. With neither right, the list stays empty and no selection is made. Setting
    ' index 0 again after the second add keeps the first entry selected.
    If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) = True Then
      ComboBox21.Items.Add(Sozlukde_Bul("Alınan", L_LISAN))
      ComboBox21.SelectedIndex = 0
    End If
    If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) = True Then
      ComboBox21.Items.Add(Sozlukde_Bul("Verilen", L_LISAN))
      ComboBox21.SelectedIndex = 0
    End If

    ComboBox24.Items.Clear()
    ComboBox24.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
    ComboBox24.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
    ComboBox24.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
    ComboBox24.SelectedIndex = 0


    ComboBox1.Items.Clear()
    ' Unlike ComboBox21, ComboBox1 always gets both entries regardless of rights, so index 0 is
    ' always "Alınan" and index 1 "Verilen".
    ComboBox1.Items.Add(Sozlukde_Bul("Alınan", L_LISAN))
    ComboBox1.Items.Add(Sozlukde_Bul("Verilen", L_LISAN))
    ComboBox1.SelectedIndex = 0



    ComboBox22.Items.Clear()
    ' Two entries, with "Barkod" preselected.
    ComboBox22.Items.Add(Sozlukde_Bul("Barkod", L_LISAN))
    ComboBox22.Items.Add(Sozlukde_Bul("Adı", L_LISAN))
    ComboBox22.SelectedIndex = 0

    'FATURA LİSTESİ sorgu tarih qombo bilgisi
    CB_Tarih.Items.Clear()
    ' Date field choice for the invoice list filter, with "Kayıt Tarihi" preselected at index 0.
    CB_Tarih.Items.Add(Sozlukde_Bul("Kayıt Tarihi", L_LISAN))
    CB_Tarih.Items.Add(Sozlukde_Bul("Ekleme Tarihi", L_LISAN))
    CB_Tarih.Items.Add(Sozlukde_Bul("Güncellenme Tarihi", L_LISAN))
    CB_Tarih.SelectedIndex = 0
    'STOK HAREKETLERİ SEKMESİ
    '** TAKSIT PANEL
    '---------------------------------------------------------------------------
    TbTarih3.TextBox1.Text = TTAR.TARIH
    ' Both dates of this pair start at TTAR.TARIH, with times of 00:00:00 and 23:59:00, so the
    ' default window is that single day.
    TbTarih4.TextBox1.Text = TTAR.TARIH
    TbSaat1.TextBox1.Text = "00:00:00"
    TbSaat2.TextBox1.Text = "23:59:00"
    '---------------------------------------------------------------------------
    Call Grid2_Olustur()

    Call tur_doldur(ComboBox2)
    '-------------------------------------------------------------------------------------------------------------------

    sorgu = "Select a_id, a_adi"
    ' The table name is the KUL.tper prefix joined to "maxid". Only rows whose a_tur is N'SCFAT'
    ' are read, sorted by a_adi, and their a_id and a_adi columns fill CbMs1.
    sorgu = sorgu & " From " & KUL.tper & "maxid"
    sorgu = sorgu & " Where  a_tur = N'SCFAT'"
    sorgu = sorgu & " Order By a_adi"

    Dim T As DataTable

    ' Every lookup in this handler calls SQL_TABLO with three False flags, and the same T variable
    ' is replaced by each query's result.
    T = SQL_TABLO(sorgu, "T", False, False, False)
    CbMs1.Ekle_Data(T, "a_id", "a_adi", True)

    faturatur_doldur()
    depo_doldur()
    genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
    user_doldur()
    Personel_doldur()

    ' ComboBox23 and ComboBox25 are filled by the same dov_doldur routine, so they carry identical
    ' lists.
    Call dov_doldur(ComboBox23)
    Call dov_doldur(ComboBox25)

    ' Setting index 0 requires K_Combo to already contain at least one item. On an empty list this
    ' line throws ArgumentOutOfRangeException and the rest of the load does not run.
    K_Combo.SelectedIndex = 0

    sorgu = ""
    sorgu = "SELECT a_durum, a_puan, a_ytl, a_puanyer"
    ' Reads the KUL.tfrm-prefixed psis table; only its first row is used below.
    sorgu = sorgu & " FROM " & KUL.tfrm & "psis"
    T = SQL_TABLO(sorgu, "T", False, False, False)
    ' Any exception in this block is caught and ignored, which leaves PUAN and the three point
    ' values as they were before this handler ran.
    Try
      If T.Rows.Count > 0 Then
        ' PUAN is switched on only when a_durum equals this exact constant, and then PPUAN, PYTL
        ' and PUANYER are read from the same row. Any other value, or an empty table, sets PUAN to
        ' False and leaves those three values untouched.
        If NULD(T, 0, "a_durum") = 5478520.0 Then
          PUAN = True
          PPUAN = NULD(T, 0, "a_puan")
          PYTL = NULD(T, 0, "a_ytl")
          PUANYER = NULN(T, 0, "a_puanyer")
        Else
          PUAN = False
        End If
      Else
        PUAN = False
      End If
    Catch ex As Exception

    End Try

    ' SatirKontrol takes the raw string of parameter "014", with no numeric conversion.
    SatirKontrol = Parametre(-1, "014")
    KULLANICI_DE_YETKI()
    'Menüyü Cevir
    Lisan_Yukle("T-SET", Me)    'LİSAN KONTROLÜ için
    ' The three context menus are translated after Lisan_Yukle. The combo items above were already
    ' translated individually through Sozlukde_Bul.
    Menuleri_Cevir(ContextMenu1)
    Menuleri_Cevir(ContextMenu3)
    Menuleri_Cevir(ContextMenu4)
    'Menüyü Cevir
    H_Combo.Items.Clear()
    ' Each entry starts with a two-digit code, but list positions do not follow the codes. The
    ' index equals the code only for "04" to "12". "01" to "03" sit one below their code, "13" is
    ' at index 3, and "14" to "17" sit one below their code. Matching on the prefix and matching
    ' on the position therefore give different results.
    H_Combo.Items.Add("01 " & Sozlukde_Bul("Detay Bilgileri", L_LISAN))
    H_Combo.Items.Add("02 " & Sozlukde_Bul("Stok Hareketi", L_LISAN))
    H_Combo.Items.Add("03 " & Sozlukde_Bul("Sipariş Göster Aktar", L_LISAN))
    H_Combo.Items.Add("13 " & Sozlukde_Bul("Teklif Göster", L_LISAN))
    H_Combo.Items.Add("04 " & Sozlukde_Bul("İrsaliye Bağla", L_LISAN))
    H_Combo.Items.Add("05 " & Sozlukde_Bul("Seçilen Satırları Sil", L_LISAN))
    H_Combo.Items.Add("06 " & Sozlukde_Bul("Taksitli Satış", L_LISAN))
    H_Combo.Items.Add("07 " & Sozlukde_Bul("Ek Notlar", L_LISAN))
    H_Combo.Items.Add("08 " & Sozlukde_Bul("Tablo", L_LISAN))
    H_Combo.Items.Add("09 " & Sozlukde_Bul("Kolon Ayarlarını Sıfırla", L_LISAN))
    H_Combo.Items.Add("10 " & Sozlukde_Bul("Barkod Basımı", L_LISAN))
    H_Combo.Items.Add("11 " & Sozlukde_Bul("Puan Tablosunu Göster", L_LISAN))
    H_Combo.Items.Add("12 " & Sozlukde_Bul("Taksitleri Yazdır", L_LISAN))
    H_Combo.Items.Add("14 " & Sozlukde_Bul("Kare Barkod Oku", L_LISAN))
    H_Combo.Items.Add("15 " & Sozlukde_Bul("Stok Yeterlilik Durumu", L_LISAN))
    H_Combo.Items.Add("16 " & Sozlukde_Bul("Dosyadan Oku", L_LISAN))
    H_Combo.Items.Add("17 " & Sozlukde_Bul("KDV Oran Matrah Bilgisi", L_LISAN))
    H_Combo.SelectedIndex = 0

    Dim KUL_PARAM As New eyaz.eyazdll4.Kul_Param
    ' Looks up the key "SFAR_PAN3_SIZE" for the current user code. Only when Bul finds it is
    ' Panel3's height replaced with a_6ideger, and a failing assignment is swallowed so the
    ' existing height stays.
    If KUL_PARAM.Bul(Val(KUL.KOD), "SFAR_PAN3_SIZE") Then
      Try
        Panel3.Height = KUL_PARAM.Veri.a_6ideger
      Catch ex As Exception

      End Try
    End If

    HOK6_Yukle()
    ' A missing or non-numeric "069" gives 0 through Val.
    KDV_TEV_SINIR = Val(Parametre(-1, "069"))

    ' This is a plain string comparison: the labels show only for exactly "1", so values such as
    ' "01" or " 1" hide them.
    If Parametre(-1, "068") = "1" Then
      Label96.Visible = True
      Label97.Visible = True

    Else
      Label96.Visible = False
      Label97.Visible = False
    End If

    ' The ENT_GIT links run from TbTarih1 to TbTarih2 to TextBox14, and YUK_GIT links TbTarih2
    ' back to TbTarih1. Only the first date pair gets these links; TbTarih5 and TbTarih6 get none
    ' here.
    TbTarih1.ENT_GIT = TbTarih2
    TbTarih2.ENT_GIT = TextBox14
    TbTarih2.YUK_GIT = TbTarih1


    sorgu = ""
    ' Reads the current user's group type from the unprefixed tbl_user and tbl_user_grp tables.
    ' The LEFT OUTER JOIN still returns the user's row when no group matches, with a_tur empty.
    sorgu = sorgu & " SELECT tbl_user.a_id, tbl_user.a_grpid, tbl_user_grp.a_tur"
    sorgu = sorgu & " FROM "
    sorgu = sorgu & " tbl_user LEFT OUTER JOIN"
    sorgu = sorgu & " tbl_user_grp ON tbl_user.a_grpid = tbl_user_grp.a_id"
    sorgu = sorgu & " WHERE(tbl_user.a_id = " & Val(KUL.KOD) & ")"
    T = SQL_TABLO(sorgu, "T", False, False, False)
    ' TbSaat3 is enabled only when the group type read from the first row is 1; any other result
    ' disables it.
    If NULN(T, 0, "a_tur") = 1 Then
      TbSaat3.Enabled = True
    Else
      TbSaat3.Enabled = False
    End If

    ' CB_ihracat is shown only when Lisans_Yetki grants "Z002"; otherwise it is hidden.
    If Lisans_Yetki("Z002") Then
      CB_ihracat.Visible = True
    Else
      CB_ihracat.Visible = False
    End If


    ' Indexler runs after all controls are filled, and moving focus to TextBox19 is the final
    ' step.
    Call Indexler()
    TextBox19.Focus()
  End Sub
End Class
