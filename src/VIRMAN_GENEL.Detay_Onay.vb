' Keeps the voucher's detail lines in step with the database and handles approval. XGrid2_Yukle
' sets up the line grid. Every cell edit, and every pick made through ref_yardim (opened by the
' KOD button or F3), reaches Detay_Guncelle, which inserts or updates that one line and then
' rewrites the voucher totals. The shared flag SW stops the grid's change event from saving again
' while code itself writes cells. Lines can only be saved once the voucher header has an id in
' KKON.Tag. Approval checks that the totals balance, then posts or removes current-account, bank
' and cash documents through Hareket_Isle before flipping a_onay.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class VIRMAN_GENEL
    Inherits System.Windows.Forms.Form

    ''' <summary>Designer container for non-visual components.</summary>
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fiş satırlarının kolonları; alanlar DETAY_YUKLE sorgusunun adlarıdır. REFTUR, ref_yardim'in tanıdığı
    ''' hesap türlerinden seçilir; KOD / ADI o türün yardım penceresinden (XGrid_But_Click) gelir.
    ''' </summary>
    Public Sub XGrid2_Yukle()
        Dim FF As New Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim TUR As New DataTable
        TUR.Columns.Add("a_id", GetType(Integer)) : TUR.Columns.Add("a_adi", GetType(String))
        ' These type ids are the same numbers ref_yardim switches on, so a row's REFTUR picks its
        ' lookup. Adding a type here also needs a case there.
        For Each R As Object() In New Object()() {New Object() {1, "Cari"}, New Object() {2, "Hizmet / Masraf"}, New Object() {4, "Banka"},
                                                  New Object() {5, "Kasa"}, New Object() {9, "Muhasebe Hesabı"}, New Object() {13, "Personel"}}
            ' Only the displayed name passes through Sozlukde_Bul with L_LISAN, so the stored id
            ' does not change with language.
            TUR.Rows.Add(R(0), Sozlukde_Bul(CStr(R(1)), L_LISAN))
        Next
        XGrid2.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 1, "@a_key", "a_key", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 2, "@a_masid", "a_masid", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        ' The combo is bound to TUR, so the cell holds the numeric type id that Detay_Guncelle
        ' saves as a_ref_tur.
        XGrid2.X_Kolon_Ekle("CB", TUR, 3, "Hesap Türü", "REFTUR", 110, 10, "", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 4, "@REFID", "REFID", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        ' The button on this editor raises XGrid_But_Click, which opens the lookup for the row's
        ' type.
        XGrid2.X_Kolon_Ekle("BT", 5, "Kodu", "KOD", 110, 50, "", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 6, "Adı", "ADI", 200, 200, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("TAR", 7, "Vade", "VTARIH", 90, 15, "", "dd.MM.yyyy", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 8, "Açıklama", "ACK", 200, 200, "", "", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("HMZ", 9, "Borç", "BTUTAR", 90, 15, "0", "##,###.#0", 4, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("HMZ", 10, "Alacak", "ATUTAR", 90, 15, "0", "##,###.#0", 4, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 11, "@Mas_ID", "Mas_ID", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 12, "Masraf Merkezi", "Mas_Adi", 120, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 13, "@MasYer_ID", "MasYer_ID", 20, 10, "0", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Kolon_Ekle("T", 14, "Masraf Yeri", "MasYer_Adi", 120, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, FF)
        XGrid2.X_Tasarim_Yukle()
        XGrid2.GridView1.OptionsBehavior.Editable = False
    End Sub

    ''' <summary>
    ''' Satırı (SATIR) veritabanına yazar: a_id yoksa fişe (KKON.Tag) yeni satır ekler, varsa günceller;
    ''' sonra fişin borç / alacak toplamlarını ve bakiyesini yeniler. Fiş kaydedilmeden satır yazılmaz.
    ''' </summary>
    Public Sub Detay_Guncelle(ByVal SATIR As Integer)
        ' Cell writes made by code while SW is set are ignored, so a lookup pick that fills three
        ' cells costs one save, not three.
        If SW Then Exit Sub
        ' Val turns an empty or non-numeric Tag into 0, so a voucher that was never saved gets the
        ' warning and no line is written.
        Dim MASID As Long = Val(KKON.Tag)
        If MASID = 0 Then
            MKUTU("Önce fişi kaydediniz.", "T", "Uyarı")
            Exit Sub
        End If
        ' Row handles outside 0 to RowCount - 1, such as negative grid handles, are skipped.
        If SATIR < 0 OrElse SATIR >= XGrid2.RowCount Then Exit Sub
        Dim VT As Object = DBNull.Value
        ' A blank or invalid due date is stored as NULL instead of failing the conversion.
        If IsDate(XGrid2.GridView1.GetRowCellValue(SATIR, "VTARIH")) Then VT = CDate(XGrid2.GridView1.GetRowCellValue(SATIR, "VTARIH"))
        ' Names and values alternate in this array. The line's a_tarih always takes the header
        ' date in TB_TAR, and @ID is 0 for a line not yet inserted.
        Dim PRM As Object() = {"@MAS", MASID, "@TUR", CLng(XGrid2.X_NULN(SATIR, "REFTUR")), "@REF", CLng(XGrid2.X_NULN(SATIR, "REFID")),
            "@KOD", XGrid2.X_NULA(SATIR, "KOD"), "@ADI", XGrid2.X_NULA(SATIR, "ADI"), "@VTAR", VT, "@ACK", XGrid2.X_NULA(SATIR, "ACK"),
            "@BORC", XGrid2.X_NULD(SATIR, "BTUTAR"), "@ALACAK", XGrid2.X_NULD(SATIR, "ATUTAR"), "@MER", XGrid2.X_NULD(SATIR, "Mas_ID"),
            "@YER", XGrid2.X_NULD(SATIR, "MasYer_ID"), "@TAR", CDate(TB_TAR.TextBox1.Text), "@ID", CLng(XGrid2.X_NULN(SATIR, "a_id"))}
        If XGrid2.X_NULN(SATIR, "a_id") = 0 Then
            ' The insert and SCOPE_IDENTITY run as one batch, so the key returned is the one this
            ' insert created.
            Dim YENI As Object = SqlServer.Veritabani.Deger(B_SQL, "INSERT INTO " & KUL.tfrm & "cvirmandet (a_masid, a_ref_tur, a_ref_id, a_kod, a_adi, a_vtarih, a_aciklama," &
                " a_borc, a_alacak, a_masmer, a_masyer, a_tarih, a_key) VALUES (@MAS, @TUR, @REF, @KOD, @ADI, @VTAR, @ACK, @BORC, @ALACAK, @MER, @YER, @TAR, N'')" &
                " SELECT SCOPE_IDENTITY()", PRM)
            ' The new key is written back under SW so the change event does not start a second
            ' save. The next edit of this row then takes the update path.
            SW = True
            XGrid2.GridView1.SetRowCellValue(SATIR, "a_id", Val(YENI & ""))
            XGrid2.GridView1.SetRowCellValue(SATIR, "a_masid", MASID)
            SW = False
        Else
            ' The update also matches a_masid, so a line of another voucher is never changed.
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cvirmandet SET a_ref_tur = @TUR, a_ref_id = @REF, a_kod = @KOD, a_adi = @ADI, a_vtarih = @VTAR," &
                " a_aciklama = @ACK, a_borc = @BORC, a_alacak = @ALACAK, a_masmer = @MER, a_masyer = @YER, a_tarih = @TAR WHERE a_id = @ID AND a_masid = @MAS", PRM)
        End If
        ' Totals are summed from the stored lines of the voucher, not from the grid, so a row that
        ' was never saved does not count.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(a_borc) AS B, SUM(a_alacak) AS A FROM " & KUL.tfrm & "cvirmandet WHERE a_masid = @MAS", "@MAS", MASID)
        Dim BORC As Double = NULD(T, 0, "B"), ALACAK As Double = NULD(T, 0, "A")
        ' The currency totals a_dtut and a_dtuta receive the same amounts as the local totals.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cvirmanmas SET a_borc = @B, a_alacak = @A, a_dtut = @B, a_dtuta = @A WHERE a_id = @MAS",
                                      "@B", BORC, "@A", ALACAK, "@MAS", MASID)
        L_Borc.Text = Format(BORC, "##,###.#0")
        L_Alacak.Text = Format(ALACAK, "##,###.#0")
        ' Only the size of the balance is shown, and the side goes in L_BakiyeT. For example, 150
        ' debit and 100 credit give 50 with "B"; the reverse gives 50 with "A".
        Dim BAKIYE As Double = BORC - ALACAK
        L_Bakiye.Text = Format(Math.Abs(BAKIYE), "##,###.#0")
        L_BakiyeT.Text = If(BAKIYE > 0, "B", If(BAKIYE < 0, "A", ""))
        ' The format string has no forced digit before the decimal point, so a balanced voucher is
        ' shown as a plain 0.
        If BAKIYE = 0 Then L_Bakiye.Text = "0"
    End Sub

    ''' <summary>Satırın hesap kodu düğmesi: satırın hesap türüne göre yardım listesi (ref_yardim).</summary>
    Private Sub XGrid2_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid2.XGrid_But_Click
        ref_yardim()
    End Sub

    ''' <summary>Satırda değişen her hücre satırı kaydeder (ref_yardim'in yazdıkları SW açıkken bir kez, sonunda).</summary>
    Private Sub XGrid2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid2.XGrid_CellValueChanged
        If SW Then Exit Sub
        Detay_Guncelle(e.RowHandle)
    End Sub

    ''' <summary>F3 satırın hesap yardımını açar (ızgarada ve hücre düzenlerken).</summary>
    Private Sub XGrid2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid2.XGrid_KeyDown, XGrid2.XGrid_Text_KeyDown
        ' This handler serves both the grid and its cell editor, so F3 works while a cell is being
        ' edited.
        If e.KeyCode = Keys.F3 Then
            e.Handled = True
            ref_yardim()
        End If
    End Sub

    ''' <summary>
    ''' Onayla / Onay İptal: onaylanacak fişin borç ve alacak toplamı eşit olmalıdır; onayda cari, banka ve kasa satırları
    ''' kartlarına işlenir (Hareket_Isle), iptalde geri alınır; onaylı fiş kilitlenir (başlık paneli ve satırlar), iptalde yeniden açılır.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        ' The voucher is re-read from the database so the approval state and totals are current,
        ' not what the grid last showed.
        Dim MASID As Long = Val(KKON.Tag)
        If MASID = 0 Then MKUTU("Kaydedilmemiş fiş onaylanamaz.", "T", "Uyarı") : Exit Sub
        Dim T As DataTable = Kayit_Oku(MASID)
        Dim ONAYLI As Boolean = DOGRU_YANLIS_T(NULN(T, 0, "ONAY"))
        ' Balance is checked only when approving, on the difference rounded to two decimals.
        ' 100.004 against 100.00 passes, and 100.01 against 100.00 is refused. Cancelling an
        ' approval is never blocked by the totals.
        If Not ONAYLI AndAlso Math.Round(NULD(T, 0, "BTUT") - NULD(T, 0, "ATUT"), 2) <> 0 Then
            MKUTU("Borç ve alacak toplamları eşit olmayan fiş onaylanamaz.", "T", "Uyarı") : Exit Sub
        End If
        ' Documents are posted or removed before a_onay changes. An approved voucher gets "-", an
        ' open one "+".
        Hareket_Isle(MASID, If(ONAYLI, "-", "+"))
        ' The flag flips to the opposite state, and the current user and time are stored as the
        ' last change.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cvirmanmas SET a_onay = @ONAY, a_muser = @KUL, a_mdate = @TAR WHERE a_id = @ID",
                                      "@ONAY", If(ONAYLI, 0, 1), "@KUL", Val(KUL.KOD), "@TAR", Now, "@ID", MASID)
        ' After approval the header panel and line grid are locked. After cancelling they are
        ' opened again.
        BFis_Kaydet.Text = If(ONAYLI, "&Onayla", "&Onay İptal")
        Panel7.Enabled = ONAYLI
        XGrid2.GridView1.OptionsBehavior.Editable = ONAYLI
    End Sub

    ''' <summary>
    ''' Fişin cari (1), banka (4) ve kasa (5) satırlarını kartlarına işler (ISARET "+") ya da dekontlarını silerek geri alır ("-"), cari virmanın
    ''' dekontları gibi (a_yer CARI-VİRMAN, a_yerid fiş): borç satırı borç dekontu (24) / bankaya para girişi (90) / kasa
    ''' girişi (114) ve kartın borcu, alacak satırı alacak dekontu (23) / bankadan para çıkışı (91) / kasa çıkışı (115) ve alacağı.
    ''' </summary>
    Private Sub Hareket_Isle(ByVal MASID As Long, ByVal ISARET As String)
        If ISARET = "-" Then
            ' Removal works from the posted documents themselves, found by the place marker and
            ' voucher id, not from the voucher's lines.
            Dim N As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur, a_id FROM " & KUL.tper & "nakitgc WHERE a_yer = N'CARI-VİRMAN' AND a_yertur = 0 AND a_yerid = @MAS", "@MAS", MASID)
            For i As Integer = 0 To N.Rows.Count - 1
                Dim NTUR As Long = NULN(N, i, "a_tur")
                ' Types 23 and 24 are current-account documents and 90 and 91 bank documents.
                ' Every other type is treated as a cash document.
                Dim S As XDekont = If(NTUR = 23 OrElse NTUR = 24, New XCari.XCari_Hesap_Dekontlari, If(NTUR = 90 OrElse NTUR = 91, New XBanka_Dekontlari, CType(New XKasa_Dekontlari, XDekont)))
                S.Dekont_Sil(NTUR, NULN(N, i, "a_id"))
            Next
            Exit Sub
        End If
        ' Only current-account (1), bank (4) and cash (5) lines with a chosen account are posted,
        ' so service, ledger and staff lines are not. The join brings the voucher's code,
        ' description and date.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_ref_tur, D.a_ref_id, D.a_borc, D.a_alacak, D.a_aciklama, D.a_vtarih, D.a_masmer, D.a_masyer," &
            " M.a_kod, M.a_adi, M.a_tarih FROM " & KUL.tfrm & "cvirmandet AS D INNER JOIN " & KUL.tfrm & "cvirmanmas AS M ON D.a_masid = M.a_id" &
            " WHERE D.a_masid = @MAS AND D.a_ref_tur IN (1, 4, 5) AND D.a_ref_id <> 0 ORDER BY D.a_id", "@MAS", MASID)
        For i As Integer = 0 To T.Rows.Count - 1
            Dim TUR As Long = NULN(T, i, "a_ref_tur"), REF As Long = NULN(T, i, "a_ref_id")
            ' A line is a debit if its debit amount is non-zero, otherwise its credit amount is
            ' used. A line with both set posts only the debit, and a line with neither is skipped.
            Dim BORC As Boolean = NULD(T, i, "a_borc") <> 0
            Dim TUTAR As Double = If(BORC, NULD(T, i, "a_borc"), NULD(T, i, "a_alacak"))
            If TUTAR = 0 Then Continue For
            Dim D As XDekont
            If TUR = 1 Then D = New XCari.XCari_Hesap_Dekontlari With {.V01_Cari_Id = REF} Else If TUR = 4 Then D = New XBanka_Dekontlari With {.V01_Banka_Id = REF} Else D = New XKasa_Dekontlari With {.V01_Kasa_Id = REF}
            D.V03_BelgeNosu = NULA(T, i, "a_kod")
            D.V05_Tarihi = Format(CDate(T.Rows(i)("a_tarih")), "dd.MM.yyyy")
            If IsDate(T.Rows(i)("a_vtarih")) Then D.V16_VadeTarihi = Format(CDate(T.Rows(i)("a_vtarih")), "dd.MM.yyyy")
            ' An empty line note falls back to the voucher's own description, M.a_adi.
            D.V06_Aciklama = If(NULA(T, i, "a_aciklama") <> "", NULA(T, i, "a_aciklama"), NULA(T, i, "a_adi"))
            D.V07_Tutar = TUTAR : D.V13_Dovtut = TUTAR
            ' The "-" path searches on this place marker and voucher id to remove these documents.
            D.V08_IslemYeri = "CARI-VİRMAN" : D.V10_YerId = MASID
            D.V14_MasMer = NULN(T, i, "a_masmer") : D.V14_MasYer = NULN(T, i, "a_masyer")
            ' For example, a cash line with 250 credit becomes type 115 for 250. A failed insert
            ' shows its error and the loop goes on, so earlier postings stay.
            If D.Dekont_Ekle(If(TUR = 1, If(BORC, 24, 23), If(TUR = 4, If(BORC, 90, 91), If(BORC, 114, 115)))) = 0 Then MKUTU(D.Hata_text, "T", "Hata")
        Next
    End Sub

    ''' <summary>Kayıt Bilgisi: who made and last changed the transfer open (its id in KKON.Tag), and when.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val gives 0 when no voucher is loaded.
        INFO_GORSER(KUL.tfrm & "cvirmanmas", "K", 0, Val(KKON.Tag & ""))
    End Sub

End Class
