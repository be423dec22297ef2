' Loads, creates, deletes, searches and pages through account cards (cari), and fills the card's
' side tabs: movements, foreign-currency movements, groups, documents, cheque/bill portfolio,
' phone notes, orders and sold/bought stock. B_BUL_Click is the hub: most navigation paths write a
' code into TextBox1 and call it, and it stores the loaded record id in K_ID, which most other
' routines read as the current card's id, with 0 or empty meaning the card is not saved yet.
' Opening-balance rows live in the nakitgc table with a_tur 23 or 24 and a_id set to the negated
' card id. CARI_ISLEM rewrites those rows, B_SIL removes them, and the movement lists show them.
' The save helpers rewrite the child grids by deleting and re-inserting, and user tab changes on
' TabControl2 are refused unless the TAB_IZIN flag is set.
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors

Partial Public Class CARI
    Inherits System.Windows.Forms.Form

    '==============================
    ' KART: BUL / YENİ / SİL / ARA
    '==============================

    ''' <summary>
    ''' TextBox1'deki koda göre cari kartı yükler. Kod boşsa sıradaki kod verilir; bulunamayan kod
    ''' yeni kayıt olarak bırakılır.
    ''' </summary>
    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        ' TBL holds the card row and TBL2 the opening-balance rows; KOD keeps a typed code across
        ' the form reset when no card is found.
        Dim TBL As New DataTable : Dim TBL2 As New DataTable : Dim KOD As String = ""
        ' When the table name is still empty, the company-prefixed cari table is used, so the
        ' later queries and the neighbour paging in Button64_Click all read the same table.
        If TABLO = "" Then TABLO = KUL.tfrm & "cari"
        ' Clearing K_ID first means every exit path below leaves the form marked as having no
        ' loaded id, so nothing saves or deletes against the previous card.
        K_ID.Text = "" : K_ID.Tag = ""
        ' An empty code starts a new card: the form is reset and the next free code is put in, so
        ' the user can go straight to the name box.
        If Trim(TextBox1.Text) = "" Then
            BOSALT()
            TextBox1.Text = TSAY.MAX_Cari(0)
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            TextBox2.Focus() : Exit Sub
        End If
        ' The code is trimmed and passed as the @KOD parameter, so surrounding spaces typed into
        ' TextBox1 do not stop a match.
        TBL = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & ALANLAR & " FROM " & TABLO & " WHERE a_kod = @KOD", "@KOD", Trim(TextBox1.Text))
        ' No row means a new card with the typed code. KOD saves the code before BOSALT and writes
        ' it back, so the user's code survives the reset.
        If TBL.Rows.Count = 0 Then
            KOD = TextBox1.Text
            BOSALT()
            TextBox1.Text = KOD
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            TextBox2.Focus() : Exit Sub
        End If
        ' The branch check runs before BOSALT, so a refused card leaves the form's current
        ' contents untouched and K_ID already cleared.
        If Sube_Yetki_Kontrol(Val(KUL.KOD), NULN(TBL, 0, "a_subeid")) = False Then
            MKUTU("Bu Kayıdın Şubesi Yetkiniz Dışındadır.", "T", "Uyarı")
            Exit Sub
        End If
        ' From here the card is known and allowed; the form is reset first so fields that the row
        ' leaves empty do not keep values from the previous card.
        BOSALT()
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        ' The Tag keeps a copy of the loaded id next to the visible text.
        K_ID.Text = NULN(TBL, 0, "a_id") : K_ID.Tag = K_ID.Text
        TextBox1.Text = NULA(TBL, 0, "a_kod")
        TextBox2.Text = NULA(TBL, 0, "a_adi")
        TextBox3.Text = NULA(TBL, 0, "a_ilgili")
        TextBox28.Text = NULA(TBL, 0, "a_unvan1")
        TextBox29.Text = NULA(TBL, 0, "a_unvan2")
        TextBox4.Text = NULA(TBL, 0, "a_fadres1")
        TextBox5.Text = NULA(TBL, 0, "a_fadres2")
        TextBox6.Text = NULA(TBL, 0, "a_fadres3")
        TextBox7.Text = NULA(TBL, 0, "a_ftel")
        TextBox8.Text = NULA(TBL, 0, "a_ffax")
        TextBox9.Text = NULA(TBL, 0, "a_fgsm")
        TextBox61.Text = NULA(TBL, 0, "a_fistel1")
        TextBox60.Text = NULA(TBL, 0, "a_fistel2")
        TextBox62.Text = NULA(TBL, 0, "a_fgsm2")
        ComboBox1.Text = NULA(TBL, 0, "a_fsehir")
        TextBox10.Text = NULA(TBL, 0, "a_femail")
        TextBox11.Text = NULA(TBL, 0, "a_fweb")
        TextBox19.Text = NULA(TBL, 0, "a_vn")
        TextBox18.Text = NULA(TBL, 0, "a_vd")
        TextBox20.Text = NULA(TBL, 0, "a_htur")
        TextBox21.Text = NULA(TBL, 0, "a_hgrp")
        TextBox22.Text = NULD(TBL, 0, "a_risklim")
        ' Each stored index is assigned inside Try because a value beyond the combo's item count
        ' throws; the combo then keeps whatever BOSALT left.
        Try : ComboBox3.SelectedIndex = NULN(TBL, 0, "a_risk") : Catch : End Try
        TNsayi1.TextBox1.Text = NULD(TBL, 0, "a_crisklim")
        Try : ComboBox13.SelectedIndex = NULN(TBL, 0, "a_crisk") : Catch : End Try
        TNsayi2.TextBox1.Text = NULD(TBL, 0, "a_srisklim")
        Try : ComboBox14.SelectedIndex = NULN(TBL, 0, "a_srisk") : Catch : End Try
        TNsayi3.TextBox1.Text = NULD(TBL, 0, "a_toprisklim")
        ' The active/passive combo is only overwritten when the row has a value, so an empty
        ' column keeps the reset default.
        If NULA(TBL, 0, "a_akpas") <> "" Then ComboBox21.Text = NULA(TBL, 0, "a_akpas")
        TextBox23.Text = NULD(TBL, 0, "a_iskmeb")
        TextBox24.Text = NULD(TBL, 0, "a_iskoran")
        TextBox27.Text = NULA(TBL, 0, "a_ack")
        TextBox51.Text = NULA(TBL, 0, "a_ack2")
        TextBox30.Text = NULA(TBL, 0, "a_barkod")
        TextBox31.Text = NULA(TBL, 0, "a_aadi")
        TextBox54.Text = NULA(TBL, 0, "a_grup1")
        TextBox53.Text = NULA(TBL, 0, "a_grup2")
        TextBox52.Text = NULA(TBL, 0, "a_grup3")
        TextBox32.Text = NULA(TBL, 0, "a_issicno")
        TextBox55.Text = TTAR.KTAR(NULA(TBL, 0, "a_issicaltar"))
        MUH_TEXT.Tag = NULN(TBL, 0, "a_hpid")
        ' The account-plan code and name are looked up by the stored a_hpid, while the id itself
        ' goes into MUH_TEXT.Tag. MUH_TEXT_LostFocus keeps Tag in step when the user edits the
        ' code.
        MUH_TEXT.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_kod", NULN(TBL, 0, "a_hpid"))
        MUH_L2.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_adi", NULN(TBL, 0, "a_hpid"))
        TextBox57.Tag = NULN(TBL, 0, "a_hpidsat")
        ' The same lookup as above, for the second account-plan field (a_hpidsat), into TextBox57
        ' and Label67.
        TextBox57.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_kod", NULN(TBL, 0, "a_hpidsat"))
        Label67.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_adi", NULN(TBL, 0, "a_hpidsat"))
        TextBox59.Text = NULN(TBL, 0, "a_vguna")
        TextBox58.Text = NULN(TBL, 0, "a_vguns")
        TextBox63.Text = NULD(TBL, 0, "a_puan")
        Tsayi3.TextBox1.Text = NULD(TBL, 0, "a_puancarp")
        Tsayi1.TextBox1.Text = NULD(TBL, 0, "a_dborc")
        Tsayi2.TextBox1.Text = NULD(TBL, 0, "a_dalacak")
        ' The due dates are only set when the stored text is not empty, so an empty column leaves
        ' the date control as BOSALT left it.
        If NULA(TBL, 0, "a_dborcvadetar") <> "" Then Ttextbox3.Deger_Ata(TTAR.KTAR(NULA(TBL, 0, "a_dborcvadetar")))
        If NULA(TBL, 0, "a_dalacakvadetar") <> "" Then Ttextbox4.Deger_Ata(TTAR.KTAR(NULA(TBL, 0, "a_dalacakvadetar")))
        TextBox65.Text = NULN(TBL, 0, "a_ayvadeor")
        Try : ComboBox7.SelectedIndex = NULN(TBL, 0, "a_seviye") : Catch : End Try
        TextBox64.Text = NULA(TBL, 0, "a_sevnot")
        ' ComboBox6 öğeleri 200 haneye yaslanmış ad ve ardından personel id'sidir.
        For i As Integer = 0 To ComboBox6.Items.Count - 1
            ' Mid from character 201 drops the 200-character padded name. For an item "Ali" padded
            ' to 200 characters plus "15", Val gives 15 and that item is selected. A stored id of
            ' 0 never selects anything.
            If Val(Trim(Mid(ComboBox6.Items(i).ToString, 201))) = NULN(TBL, 0, "a_perid") And NULN(TBL, 0, "a_perid") <> 0 Then ComboBox6.SelectedIndex = i
        Next
        TextBox66.Text = NULA(TBL, 0, "a_kef1_tck") : TextBox67.Text = NULA(TBL, 0, "a_kef1_adi")
        TextBox68.Text = NULA(TBL, 0, "a_kef1_tlf") : TextBox69.Text = NULA(TBL, 0, "a_kef1_gsm")
        TextBox70.Text = NULA(TBL, 0, "a_kef1_adr1") : TextBox71.Text = NULA(TBL, 0, "a_kef1_adr2")
        TextBox72.Text = NULA(TBL, 0, "a_kef1_adr3") : TextBox73.Text = NULA(TBL, 0, "a_kef2_tck")
        TextBox74.Text = NULA(TBL, 0, "a_kef2_adi") : TextBox75.Text = NULA(TBL, 0, "a_kef2_tlf")
        TextBox76.Text = NULA(TBL, 0, "a_kef2_gsm") : TextBox77.Text = NULA(TBL, 0, "a_kef2_adr1")
        TextBox78.Text = NULA(TBL, 0, "a_kef2_adr2") : TextBox79.Text = NULA(TBL, 0, "a_kef2_adr3")
        TextBox80.Text = NULA(TBL, 0, "a_kef1_baba") : TextBox81.Text = NULA(TBL, 0, "a_kef1_ana")
        TextBox82.Text = NULA(TBL, 0, "a_kef1_dyer")
        ' Guarantor birth dates are only assigned when present, like the due dates above.
        If NULA(TBL, 0, "a_kef1_dtar") <> "" Then TbTarih3.Deger_Ata(TTAR.KTAR(NULA(TBL, 0, "a_kef1_dtar")))
        TextBox83.Text = NULA(TBL, 0, "a_kef2_baba") : TextBox84.Text = NULA(TBL, 0, "a_kef2_ana")
        TextBox85.Text = NULA(TBL, 0, "a_kef2_dyer")
        If NULA(TBL, 0, "a_kef2_dtar") <> "" Then TbTarih4.Deger_Ata(TTAR.KTAR(NULA(TBL, 0, "a_kef2_dtar")))
        CheckBox13.Checked = (NULN(TBL, 0, "a_aonk") <> 0)
        Try : ComboBox9.SelectedIndex = NULN(TBL, 0, "a_aon") : Catch : End Try
        CheckBox12.Checked = (NULN(TBL, 0, "a_sonk") <> 0)
        Try : ComboBox8.SelectedIndex = NULN(TBL, 0, "a_son") : Catch : End Try
        ' Each day combo is enabled only when its checkbox is ticked, mirroring the stored
        ' a_aonk/a_sonk flags.
        ComboBox8.Enabled = CheckBox12.Checked : ComboBox9.Enabled = CheckBox13.Checked
        G1.Text = NULA(TBL, 0, "a_ogrup1") : G2.Text = NULA(TBL, 0, "a_ogrup2")
        G3.Text = NULA(TBL, 0, "a_ogrup3") : G4.Text = NULA(TBL, 0, "a_ogrup4")
        TextBox88.Text = NULA(TBL, 0, "a_fpkod")
        ' The country is set after the city text (ComboBox1). Its SelectedIndexChanged calls
        ' sehir_yukle, which restores the current city text after refilling the list, so the
        ' loaded city is kept.
        Try : ComboBox11.SelectedValue = NULN(TBL, 0, "a_fulke") : Catch : End Try
        Try : ComboBox15.SelectedValue = CInt(NULN(TBL, 0, "a_subeid")) : Catch : End Try
        B_Tan_Adres.Tag = NULN(TBL, 0, "a_mahid")
        TextBox45.Text = NULA(TBL, 0, "a_csifre")
        TextBox86.Tag = NULN(TBL, 0, "a_ref_cari_id")
        ' The reference card's code and name are fetched only for a non-zero id; TextBox86.Tag
        ' holds the id either way.
        If NULN(TBL, 0, "a_ref_cari_id") <> 0 Then
            TextBox86.Text = VT_BILGI(TABLO, "a_id", "a_kod", NULN(TBL, 0, "a_ref_cari_id"))
            Label128.Text = VT_BILGI(TABLO, "a_id", "a_adi", NULN(TBL, 0, "a_ref_cari_id"))
        End If
        ' The stored balances are shown with group separators and two decimals; Label20 is later
        ' read back with V_SIL in Button12_Click for the instalment form.
        Label48.Text = Format(NULD(TBL, 0, "a_bbakiye"), "###,##0.00")
        Label51.Text = Format(NULD(TBL, 0, "a_abakiye"), "###,##0.00")
        Label20.Text = Format(NULD(TBL, 0, "a_bakiye"), "###,##0.00")
        Label25.Text = NULA(TBL, 0, "a_bakiyetur")
        ' Kimlik bilgileri kimlik tablosunda (a_tur = 2) tutulur.
        kimlik_bul(Val(K_ID.Text), 2)
        ' Devir hareketlerinin tarih, döviz ve kurları
        TBL2 = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur, a_tarih, a_did, a_dkur FROM " & KUL.tper & "nakitgc WHERE a_tur IN (23, 24) AND a_id = @YER AND a_cari_id = @ID", "@YER", -Val(K_ID.Text), "@ID", Val(K_ID.Text))
        ' Each opening-balance row fills either the debit (type 24) or the credit (type 23) group
        ' of controls. When several rows of one type exist, the last one read wins.
        For i As Integer = 0 To TBL2.Rows.Count - 1
            If NULN(TBL2, i, "a_tur") = 24 Then
                TbTarih6.Deger_Ata(TTAR.KTAR(NULA(TBL2, i, "a_tarih")))
                Try : CB_DBorc.SelectedValue = NULN(TBL2, i, "a_did") : Catch : End Try
                ' The stored rate is written after SelectedValue. Setting the currency fires
                ' CB_DBorc_SelectedIndexChanged, which fetches a rate for the date, so this order
                ' keeps the saved rate rather than the looked-up one.
                TN_BKur.TextBox1.Text = NULD(TBL2, i, "a_dkur")
            Else
                TbTarih7.Deger_Ata(TTAR.KTAR(NULA(TBL2, i, "a_tarih")))
                Try : CB_DAlacak.SelectedValue = NULN(TBL2, i, "a_did") : Catch : End Try
                ' As for the debit side: the rate set by CB_DAlacak_SelectedIndexChanged is
                ' replaced by the stored a_dkur.
                TN_AKur.TextBox1.Text = NULD(TBL2, i, "a_dkur")
            End If
        Next
        ' These tab loaders run after K_ID is set because portfoy_yukle and Gorusme_Bul read the
        ' current id from K_ID.Text.
        calisan() : ozeltarih() : bankahesap() : portfoy_yukle() : Gorusme_Bul()
        Grup_Bul(Val(K_ID.Text))
        DOKUMAN_BUL("C", Val(K_ID.Text))
        HAREKET_BUL(Val(K_ID.Text))
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Emptying the code makes B_BUL_Click take its empty-code branch: a full reset with the next
    ''' free code.
    ''' </summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        TextBox1.Text = ""
        B_BUL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the account lookup dialog. An empty KOD after it closes means nothing was chosen, and
    ''' the form is left as it was.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("CARI_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            TextBox1.Text = YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        YARDIM.Dispose()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Hareketi olmayan kayıtlı cari kartı, kullanıcının silme yetkisi varsa onayla siler.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        ' Val turns an empty K_ID into 0, which is treated like an unsaved card.
        Dim ID As Long = Val(K_ID.Text)
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then
            SORU("Uyarı", "Kaydedilmemiş kayıt silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Deletion needs the user's a_csiler column in tbl_user to equal XL_Evet; the user is
        ' found by the numeric value of KUL.KOD.
        If VT_BILGI("tbl_user", "a_id", "a_csiler", Val(KUL.KOD)) <> XL_Evet Then
            SORU("Uyarı", "Cari kartı silme yetkiniz yok.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Movements are counted, excluding the card's own opening-balance rows (type 23/24 with
        ' a_id = -ID). A card whose only rows are opening balances can therefore still be deleted.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT COUNT(*) AS SAY FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND NOT (a_tur IN (23, 24) AND a_id = @YER)", "@ID", ID, "@YER", -ID)
        If NULN(DT, 0, "SAY") <> 0 Then
            SORU("Uyarı", "Hareket görmüş cari kart silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If SORU("Uyarı", "Kayıt silinsin mi ?", "EH") <> XL_Evet Then TextBox1.Focus() : Exit Sub
        ' Devir hareketleri kartla birlikte gider.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_tur IN (23, 24) AND a_id = @YER AND a_cari_id = @ID", "@YER", -ID, "@ID", ID)
        ' Each of these child tables is keyed by a_mus_id and gets the company prefix, so one loop
        ' clears all three.
        For Each T As String In New String() {"calisan", "ozelgun", "carbanka"}
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & T & " WHERE a_mus_id = @ID", "@ID", ID)
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "kimlik WHERE a_id = @ID AND a_tur = 2", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "cari_g0 WHERE a_cid = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_id = @ID", "@ID", ID)
        SORU("Bilgi", "Kayıt Silindi", "T")
        ' After deletion the form returns to an empty new-record state with K_ID cleared, so a
        ' second delete click is refused by the first check.
        TextBox1.Text = "" : K_ID.Text = ""
        BOSALT()
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the code box only moves focus to the find button, and Handled stops the keystroke
    ''' from reaching the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            B_BUL.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F3 in the code box opens the same lookup as the search button.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then B_ARA_Click(sender, e)
    End Sub

    ''' <summary>
    ''' An apostrophe in a code is replaced with an acute accent (´) when the box is left, so stored
    ''' codes never contain a straight single quote.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        If TextBox1.Text = "" Then Exit Sub
        TextBox1.Text = TextBox1.Text.Replace("'", "´")
    End Sub

    ''' <summary>Metin kutularında Enter bir sonraki kutuya geçer.</summary>
    Private Sub Metin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, _
            TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress, TextBox11.KeyPress, TextBox18.KeyPress, _
            TextBox19.KeyPress, TextBox20.KeyPress, TextBox21.KeyPress, TextBox28.KeyPress, TextBox29.KeyPress, TextBox31.KeyPress, TextBox32.KeyPress, _
            TextBox33.KeyPress, TextBox34.KeyPress, TextBox35.KeyPress, TextBox36.KeyPress, TextBox37.KeyPress, TextBox38.KeyPress, TextBox39.KeyPress, _
            TextBox40.KeyPress, TextBox41.KeyPress, TextBox42.KeyPress, TextBox43.KeyPress, TextBox44.KeyPress, TextBox46.KeyPress, TextBox47.KeyPress, _
            TextBox48.KeyPress, TextBox49.KeyPress, TextBox50.KeyPress, TextBox53.KeyPress, TextBox54.KeyPress, TextBox55.KeyPress, TextBox57.KeyPress, _
            TextBox60.KeyPress, TextBox61.KeyPress, TextBox62.KeyPress, TextBox88.KeyPress, MUH_TEXT.KeyPress, ComboBox1.KeyPress
        ' SelectNextControl moves forward by tab order, only to tab stops, into nested containers,
        ' and wraps from the last control to the first.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>Sayı alanları: yalnız rakam, virgül, nokta ve silme; Enter sonraki kutuya geçer.</summary>
    Private Sub Sayi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox22.KeyPress, TextBox23.KeyPress, TextBox24.KeyPress, _
            TextBox58.KeyPress, TextBox59.KeyPress, TextBox65.KeyPress
        ' Enter moves on as in the text boxes. Any other key is dropped unless it is a digit,
        ' comma, dot or backspace (Chr(8)), so a minus sign cannot be typed.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        ElseIf Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "," Or e.KeyChar = "." Or e.KeyChar = Chr(8)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>Risk ve iskonto tutarları ayrılmış biçimde gösterilir.</summary>
    Private Sub TextBox22_LostFocus(sender As Object, e As EventArgs) Handles TextBox22.LostFocus, TextBox23.LostFocus
        ' On leaving, the number is shown with separators and two decimals; for example, typing
        ' 1500 displays "1,500.00" in a dot-decimal culture.
        Dim T As TextBox = CType(sender, TextBox)
        T.Text = Format(Val(V_SIL(T.Text)), "###,##0.00")
    End Sub

    Private Sub TextBox22_GotFocus(sender As Object, e As EventArgs) Handles TextBox22.GotFocus, TextBox23.GotFocus
        ' On entering, the formatted text is turned back into a plain number through V_SIL and
        ' Val, so the user edits a value without separators.
        Dim T As TextBox = CType(sender, TextBox)
        T.Text = Val(V_SIL(T.Text))
    End Sub

    '==============================
    ' LİSTE SEKMESİ
    '==============================

    ''' <summary>Kart sekmesine yalnız programın kendisi geçer (TAB_IZIN).</summary>
    Private Sub TabControl2_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl2.Selecting
        ' Every tab change that does not come from Kart_Sekmesi is cancelled, so the user cannot
        ' switch the list/card tabs by clicking.
        If TAB_IZIN = False Then e.Cancel = True
    End Sub

    Private Sub Kart_Sekmesi()
        ' The flag is raised only around the assignment, so the Selecting handler lets this one
        ' switch through and blocks later clicks again.
        TAB_IZIN = True
        TabControl2.SelectedTab = TabControl2.TabPages(1)
        TAB_IZIN = False
    End Sub

    ''' <summary>
    ''' Switches to the card tab and resets the form to an empty new record, leaving the code box
    ''' empty for the user to type in.
    ''' </summary>
    Public Sub S_Ekle_Click(sender As Object, e As EventArgs) Handles S_Ekle.Click
        Kart_Sekmesi()
        TextBox1.Text = "" : K_ID.Text = ""
        BOSALT()
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Edit and Inspect both load the selected list row's code into the card; a row without a code
    ''' does nothing.
    ''' </summary>
    Private Sub S_Duzelt_Click(sender As Object, e As EventArgs) Handles S_Duzelt.Click, S_Incele.Click
        If XGrid1.RowCount = 0 Or XGrid1.X_Secili_Satir < 0 Then Exit Sub
        Dim KOD As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_kod")
        If KOD = "" Then Exit Sub
        Kart_Sekmesi()
        TextBox1.Text = KOD
        B_BUL_Click(sender, e)
    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        S_Duzelt_Click(sender, e)
    End Sub

    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If e.KeyCode = Keys.Enter Then S_Duzelt_Click(sender, e)
    End Sub

    Private Sub S_Cikis_Click(sender As Object, e As EventArgs) Handles S_Cikis.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On closing, the form's title text is passed to U_YONET.CIKART.
    ''' </summary>
    Private Sub CARI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Cari Hesap Kartları")
    End Sub

    ''' <summary>
    ''' Arama kutularındaki (kod, ad, barkod, bakiye türü, hesap türü, grup, şehir, vergi dairesi,
    ''' vergi no) değerlere, kayıt durumuna, şubeye ve grup ağacına uyan cari kartları listeler.
    ''' </summary>
    Private Sub S_Bul_Click(sender As Object, e As EventArgs) Handles S_Bul.Click
        ' PRM collects parameter names and values alternately (name, value, name, value) and is
        ' passed to Tablo as one array.
        Dim SQL As String = "" : Dim PRM As New List(Of Object)
        ' The WHERE 1 = 1 base lets each filter be appended uniformly as AND ... whether or not
        ' any filter came before it.
        Dim KOSUL As String = " WHERE 1 = 1"
        ' Columns and search boxes are paired by index, so both arrays must keep the same order
        ' and length.
        Dim Sutunlar() As String = {"a_kod", "a_adi", "a_barkod", "a_bakiyetur", "a_htur", "a_hgrp", "a_fsehir", "a_vd", "a_vn"}
        Dim Kutular() As Tmetin = {Tmetin1, Tmetin2, Tmetin3, Tmetin4, Tmetin5, Tmetin6, Tmetin7, Tmetin8, Tmetin9}
        For i As Integer = 0 To Sutunlar.Length - 1
            If Trim(Kutular(i).Metin.Text) <> "" Then
                ' Each filled box adds a prefix match. Typing "AB" in the code box adds a_kod LIKE
                ' @P0 with the value "AB%".
                KOSUL &= " AND " & Sutunlar(i) & " LIKE @P" & i
                PRM.Add("@P" & i) : PRM.Add(Trim(Kutular(i).Metin.Text) & "%")
            End If
        Next
        ' Index 0 of the status combo means no status filter; any later item filters on its
        ' displayed text.
        If ComboBox5.SelectedIndex > 0 Then
            KOSUL &= " AND a_akpas = @AKPAS"
            PRM.Add("@AKPAS") : PRM.Add(ComboBox5.Text)
        End If
        ' The group selector supplies a ready id list that is pasted into an IN clause when not
        ' empty.
        If CGrp1.SQL_IN <> "" Then KOSUL &= " AND a_id IN (" & CGrp1.SQL_IN & ")"
        SQL = "SELECT " & ALANLAR & ", a_tckimlik AS a_TCNO FROM " & KUL.tfrm & "cari" & KOSUL & " ORDER BY a_kod"
        ' The pointer is switched to busy during the query and back afterwards.
        FARE(Me, 1)
        XGrid1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray)
        FARE(Me, 0)
    End Sub

    Private Sub Tmetin_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin1.xEYAZ_KeyDown, Tmetin2.xEYAZ_KeyDown, Tmetin3.xEYAZ_KeyDown, _
            Tmetin4.xEYAZ_KeyDown, Tmetin5.xEYAZ_KeyDown, Tmetin6.xEYAZ_KeyDown, Tmetin7.xEYAZ_KeyDown, Tmetin8.xEYAZ_KeyDown, Tmetin9.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then S_Bul_Click(sender, e)
    End Sub

    '==============================
    ' KAYIT YARDIMCILARI
    '==============================

    ''' <summary>
    ''' Cari zorunlu alanlar tanımındaki (ZorunluAlanlar, a_form = CARI, a_deger = 1) her nesne
    ''' doldurulmuş mu bakar; boş olanda uyarıp False döner.
    ''' </summary>
    Function CariZorunluAlanlar() As Boolean
        ' Only rules for the CARI form with a_deger = 1 are loaded; a_obje names the control to
        ' check and a_metin names the field in the warning.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_metin, a_obje, a_deger FROM " & KUL.tfrm & "ZorunluAlanlar WHERE a_form = @FORM AND a_deger = 1", "@FORM", "CARI")
        For i As Integer = 0 To DT.Rows.Count - 1
            ' Controls are searched by name in all nested containers; a rule naming a control that
            ' does not exist on this form is skipped.
            Dim Bulunan() As Control = Me.Controls.Find(NULA(DT, i, "a_obje"), True)
            If Bulunan.Length = 0 Then Continue For
            Dim Deger As String = Bulunan(0).Text
            ' For an XKutu the text is read through its own Text property instead of the base
            ' Control one.
            If TypeOf Bulunan(0) Is XKutu Then Deger = CType(Bulunan(0), XKutu).Text
            ' An unfilled masked date "__.__.____" counts as empty, like blank text.
            If Trim(Deger) = "" Or Trim(Deger) = "__.__.____" Then
                ' The first empty field stops the check: the user is warned, the control gets
                ' focus, and later rules are not checked.
                SORU("Uyarı", NULA(DT, i, "a_metin") & Sozlukde_Bul(" hanesini boş bırakamazsınız.", L_LISAN), "T")
                Bulunan(0).Focus()
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' T.C. kimlik numarasının kuralları: 11 hane, ilk hane 0 değil, 10. hane tek ve çift sıradaki
    ''' hanelerden, 11. hane ilk on hanenin toplamından gelir.
    ''' </summary>
    Function TCKimlikDogrulama(ByVal TC As String) As Boolean
        TC = Trim(TC)
        ' Anything other than exactly 11 characters after trimming fails at once, as does any
        ' non-digit character.
        If TC.Length <> 11 Then Return False
        For Each c As Char In TC
            If Not Char.IsDigit(c) Then Return False
        Next
        If TC(0) = "0"c Then Return False
        Dim H(10) As Integer
        For i As Integer = 0 To 10 : H(i) = Val(TC(i)) : Next
        ' Tek sums the 1st, 3rd, 5th, 7th and 9th digits and Cift the 2nd, 4th, 6th and 8th.
        Dim Tek As Integer = H(0) + H(2) + H(4) + H(6) + H(8)
        Dim Cift As Integer = H(1) + H(3) + H(5) + H(7)
        ' VB Mod keeps the sign of the dividend, so 10 is added before a second Mod. With Tek = 1
        ' and Cift = 20, (7 - 20) Mod 10 is -3, then (-3 + 10) Mod 10 = 7, so the tenth digit must
        ' be 7.
        If ((Tek * 7 - Cift) Mod 10 + 10) Mod 10 <> H(9) Then Return False
        Dim Top As Integer = 0
        ' The eleventh digit must equal the last digit of the sum of the first ten; for a sum of
        ' 46 it must be 6.
        For i As Integer = 0 To 9 : Top += H(i) : Next
        Return Top Mod 10 = H(10)
    End Function

    ''' <summary>
    ''' Cari devir hareketlerini (borç a_tur 24 'G', alacak a_tur 23 'C'; a_id = -cari id) yeniden
    ''' yazar ve cari bakiyesini düzeltir. Tarihler işlem tarihi, vadeler vade tarihi olur.
    ''' </summary>
    Sub CARI_ISLEM(ByVal CARI As Long, ByVal Borc As Double, ByVal BorcVade As String, ByVal Alacak As Double, ByVal AlacakVade As String, ByVal BorcTarih As String, ByVal AlacakTarih As String)
        ' The negated card id is the a_id that ties opening-balance rows to this card without
        ' clashing with ordinary positive ids.
        Dim YERID As Long = CARI * -1
        Dim DT As DataTable
        ' The debit type (24) is handled before the credit type (23); for each, the old amounts
        ' are summed and deleted first.
        For Each TUR As Integer In New Integer() {24, 23}
            DT = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_mebla FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @YER AND a_cari_id = @ID", "@TUR", TUR, "@YER", YERID, "@ID", CARI)
            Dim Eski As Double = 0
            For i As Integer = 0 To DT.Rows.Count - 1 : Eski += NULD(DT, i, "a_mebla") : Next
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_id = @YER AND a_cari_id = @ID", "@TUR", TUR, "@YER", YERID, "@ID", CARI)
            ' The old total is passed to BG.cari_guncelle with "B-" for debit or "A-" for credit.
            ' Old debit rows totalling 500 lead to BG.cari_guncelle(CARI, 500, "B-") before any
            ' new row is written.
            If Eski <> 0 Then BG.cari_guncelle(CARI, Eski, If(TUR = 24, "B-", "A-"))
        Next
        ' The currency and rate are read from the form's controls here, not passed in, so the
        ' devir combos and rate boxes must already hold the intended values.
        Devir_Ekle(CARI, 24, "G", Borc, BorcTarih, BorcVade, "Cari Devir İşlemi (Borç) ", Val(CB_DBorc.SelectedValue), TN_BKur.D_Deger)
        Devir_Ekle(CARI, 23, "C", Alacak, AlacakTarih, AlacakVade, "Cari Devir İşlemi (Alacak) ", Val(CB_DAlacak.SelectedValue), TN_AKur.D_Deger)
    End Sub

    Private Sub Devir_Ekle(ByVal CARI As Long, ByVal TUR As Integer, ByVal GC As String, ByVal Mebla As Double, ByVal Tarih As String, ByVal Vade As String, ByVal Ack As String, ByVal Doviz As Long, ByVal Kur As Double)
        ' A zero amount writes no row, so clearing an opening balance to 0 only removes the old
        ' rows.
        If Mebla = 0 Then Exit Sub
        ' A zero rate becomes 1 so the foreign amount below is never a division by zero.
        If Kur = 0 Then Kur = 1
        ' An empty or unfilled masked date falls back to KUL.btar, and an empty due date falls
        ' back to the transaction date.
        If Tarih = "" Or Tarih = "__.__.____" Then Tarih = KUL.btar
        If Vade = "" Or Vade = "__.__.____" Then Vade = Tarih
        ' Rows get the fixed document number C-DEVİR001 and place CARI-DEVİR, which is the value
        ' the CheckBox8 filter in HAREKET_BUL selects.
        Dim SQL As String = "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_vtarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
            " VALUES (@TUR, @YER, @GC, @ID, N'C-DEVİR001', N'C-DEVİR001', 0, @TARIH, @VADE, @ACK, @MEBLA, N'CARI-DEVİR', @TUR, @YER, @DID, @DTUT, @DKUR, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT)"
        ' a_dtut is the amount divided by the rate: 1000 at a rate of 25 stores 40. Dates go
        ' through TTAR.TR2UK before being written.
        If SqlServer.Veritabani.Calistir(B_SQL, SQL, "@TUR", TUR, "@YER", CARI * -1, "@GC", GC, "@ID", CARI, "@TARIH", TTAR.TR2UK(Tarih), "@VADE", TTAR.TR2UK(Vade),
                "@ACK", Ack, "@MEBLA", Mebla, "@DID", Doviz, "@DTUT", Mebla / Kur, "@DKUR", Kur, "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString) > 0 Then
            ' The matching "B+" or "A+" call is made only when the insert call returns a positive
            ' count, so a failed insert leaves that call out.
            BG.cari_guncelle(CARI, Mebla, If(TUR = 24, "B+", "A+"))
        End If
    End Sub

    ''' <summary>Çalışanlar ızgarasını (tbl_eleman) carinin çalışan kayıtlarının yerine yazar.</summary>
    Sub Calisanlari_Kaydet()
        Dim ID As Long = Val(K_ID.Text)
        ' All existing contact rows for the card are deleted and the grid is written back, so the
        ' grid must hold the full list. The id comes from K_ID, so the card must already be saved.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "calisan WHERE a_mus_id = @ID", "@ID", ID)
        Dim Sira As Integer = 0
        For Each R As DataRow In tbl_eleman.Rows
            ' Rows marked Deleted and rows without a name are skipped, and a_sira is renumbered
            ' from 1 over the rows actually written.
            If R.RowState = DataRowState.Deleted Then Continue For
            If Trim(R("a_adi").ToString) = "" Then Continue For
            Sira += 1
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "calisan (a_mus_id, a_sira, a_adi, a_gorevi, a_birim, a_tel1, a_tel2, a_email) VALUES (@ID, @SIRA, @ADI, @GOREV, @BIRIM, @TEL1, @TEL2, @EMAIL)",
                "@ID", ID, "@SIRA", Sira, "@ADI", R("a_adi").ToString, "@GOREV", R("a_gorevi").ToString, "@BIRIM", R("a_birim").ToString, "@TEL1", R("a_tel1").ToString, "@TEL2", R("a_tel2").ToString, "@EMAIL", R("a_email").ToString)
        Next
    End Sub

    ''' <summary>Özel günler ızgarasını (tbl_ozelgun) carinin özel gün kayıtlarının yerine yazar.</summary>
    Sub Ozel_Gun_Kaydet()
        Dim ID As Long = Val(K_ID.Text)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "ozelgun WHERE a_mus_id = @ID", "@ID", ID)
        Dim Sira As Integer = 0
        For Each R As DataRow In tbl_ozelgun.Rows
            If R.RowState = DataRowState.Deleted Then Continue For
            ' A row is skipped only when both the description and the note are empty.
            If Trim(R("a_aciklama").ToString) = "" And Trim(R("a_not").ToString) = "" Then Continue For
            Sira += 1
            ' The date text is normalised with TTAR.KTAR before TTAR.TR2UK converts it for the
            ' a_tarih column.
            Dim Tarih As String = TTAR.TR2UK(TTAR.KTAR(R("a_tarih").ToString))
            Dim T As Date
            ' If the text does not parse, T keeps the Date default (1.1.0001), so a_gun, a_ay and
            ' a_yil are written as 1, 1 and 1.
            Date.TryParse(R("a_tarih").ToString, T)
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "ozelgun (a_mus_id, a_sira, a_aciklama, a_not, a_tarih, a_gun, a_ay, a_yil, a_uyari, a_tip) VALUES (@ID, @SIRA, @ACK, @NOT, @TARIH, @GUN, @AY, @YIL, 0, @TIP)",
                "@ID", ID, "@SIRA", Sira, "@ACK", R("a_aciklama").ToString, "@NOT", R("a_not").ToString, "@TARIH", Tarih, "@GUN", T.Day, "@AY", T.Month, "@YIL", T.Year, "@TIP", R("a_tip").ToString)
        Next
    End Sub

    ''' <summary>Banka hesapları ızgarasını (tbl_banka) carinin banka kayıtlarının yerine yazar.</summary>
    Sub Banka_Kaydet()
        Dim ID As Long = Val(K_ID.Text)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "carbanka WHERE a_mus_id = @ID", "@ID", ID)
        Dim Sira As Integer = 0
        For Each R As DataRow In tbl_banka.Rows
            If R.RowState = DataRowState.Deleted Then Continue For
            ' A bank row is skipped only when the bank name, account number and IBAN are all
            ' empty.
            If Trim(R("a_bankaadi").ToString) = "" And Trim(R("a_hesapno").ToString) = "" And Trim(R("a_iban").ToString) = "" Then Continue For
            Sira += 1
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "carbanka (a_mus_id, a_sira, a_bankaadi, a_subekod, a_subeadi, a_hesapno, a_hesapadi, a_aciklama, a_iban) VALUES (@ID, @SIRA, @BANKA, @SKOD, @SADI, @HNO, @HADI, @ACK, @IBAN)",
                "@ID", ID, "@SIRA", Sira, "@BANKA", R("a_bankaadi").ToString, "@SKOD", R("a_subekod").ToString, "@SADI", R("a_subeadi").ToString, "@HNO", R("a_hesapno").ToString,
                "@HADI", R("a_hesapadi").ToString, "@ACK", R("a_aciklama").ToString, "@IBAN", R("a_iban").ToString)
        Next
    End Sub

    '==============================
    ' SEKMELER: HAREKET, GRUP, DÖKÜMAN, ŞEHİR, PORTFÖY
    '==============================

    ''' <summary>The column field names here are bound to the aliases in HAREKET_BUL.</summary>
    Sub DGV1_ILKLE()
        Dim YaziTip1 As New Font("Arial", 8, FontStyle.Regular)
        ' The fourth argument of each column is the field name it binds to; the last two columns
        ' carry a_tur and a_id, which Hareket_Ac reads from the selected row.
        DGV1.X_Kolon_Ekle("T", 0, "İşlem Yeri", "Islem_Yeri", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 1, "İşlem Türü", "Islem_Turu", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 2, "Tarih", "Tarih", 80, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 3, "Vade", "Vade", 80, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 4, "Belge No", "Belge_No", 60, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 5, "Açiklama", "Aciklama", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 6, "Borç", "Borc", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 7, "Alacak", "Alacak", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 8, "Bakiye", "Bakiye", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 9, "Tür", "Tur", 30, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 10, "a_tur", "a_tur", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Kolon_Ekle("T", 11, "a_id", "a_id", 10, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV1.X_Tasarim_Yukle()
    End Sub

    ''' <summary>The column field names here are bound to the aliases in DOV_HAREKET_BUL.</summary>
    Sub DGV5_ILKLE()
        Dim YaziTip1 As New Font("Arial", 8, FontStyle.Regular)
        ' The dollar-free layout has no a_tur or a_id columns, unlike DGV1, and shows the rate and
        ' foreign-currency amounts in their place.
        DGV5.X_Kolon_Ekle("T", 0, "İşlem Yeri", "Islem_Yeri", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 1, "Tarih", "Tarih", 80, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 2, "Belge No", "Belge_No", 60, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 3, "Açiklama", "Aciklama", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 4, "Kur", "Kur", 60, 100, "0", "##,###.###0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 5, "Döv.Borç", "Borc", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 6, "Döv.Alacak", "Alacak", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 7, "Döv.Bakiye", "Bakiye", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Kolon_Ekle("T", 8, "Tür", "Tur", 30, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        DGV5.X_Tasarim_Yukle()
    End Sub

    ''' <summary>
    ''' Carinin nakit hareketlerini (a_gc 'G' borç, 'C' alacak) tarih aralığı ve işlem yeri
    ''' seçimine göre listeler; yürüyen bakiye ile toplamları yazar. -1453 listeyi boşaltır.
    ''' </summary>
    Sub HAREKET_BUL(ByVal Cari_Id As Long)
        Dim P As String = KUL.tper & "nakitgc"
        ' The card id is always the first parameter; date and place parameters are appended only
        ' when their filters apply.
        Dim PRM As New List(Of Object) From {"@ID", Cari_Id}
        ' Borc and Alacak split a_mebla by direction, and Bakiye and Tur are placeholders filled
        ' by the loop below. The maxid join supplies the movement type name by a_yertur.
        Dim SQL As String = "SELECT " & P & ".a_yer AS Islem_Yeri, " & KUL.tper & "maxid.a_adi AS Islem_Turu, " & P & ".a_tarih AS Tarih, " & P & ".a_vtarih AS Vade, " & P & ".a_belgeno AS Belge_No, " & P & ".a_ack AS Aciklama," &
            " CASE WHEN " & P & ".a_gc = 'G' THEN " & P & ".a_mebla ELSE 0 END AS Borc, CASE WHEN " & P & ".a_gc = 'C' THEN " & P & ".a_mebla ELSE 0 END AS Alacak, 0.00 AS Bakiye, N'' AS Tur, " & P & ".a_tur, " & P & ".a_id" &
            " FROM " & P & " LEFT OUTER JOIN " & KUL.tper & "maxid ON " & P & ".a_yertur = " & KUL.tper & "maxid.a_id" &
            " WHERE " & P & ".a_cari_id = @ID AND " & P & ".a_tur IN (23, 24)"
        ' With the date box ticked, only rows between the two dates are listed; the earlier rows
        ' are summed into a carry-forward row further down.
        If CheckBox11.Checked = True Then
            SQL &= " AND " & P & ".a_tarih BETWEEN @T1 AND @T2"
            PRM.AddRange(New Object() {"@T1", TbTarih1.TarihUk, "@T2", TbTarih2.TarihUk})
        End If
        ' When "all places" is not ticked, each ticked box adds one or more a_yer values. Ticking
        ' only CheckBox3 and CheckBox5 gives CARI, KASA and VKASA as @Y0, @Y1 and @Y2.
        If CheckBox2.Checked = False Then
            Dim Yerler As New List(Of String)
            If CheckBox3.Checked Then Yerler.Add("CARI")
            If CheckBox4.Checked Then Yerler.Add("FATURA")
            If CheckBox5.Checked Then Yerler.AddRange(New String() {"KASA", "VKASA"})
            If CheckBox6.Checked Then Yerler.Add("BANKA")
            If CheckBox7.Checked Then Yerler.AddRange(New String() {"GETAKSIT", "TAKSITPESK", "TAKSITPESC", "TAKSITVADE"})
            If CheckBox8.Checked Then Yerler.Add("CARI-DEVİR")
            If CheckBox9.Checked Then Yerler.AddRange(New String() {"ÇEK GİRİŞİ", "ÇEK ÇIKIŞI", "SENET ÇIKIŞI", "SENET GİRİŞİ"})
            If CheckBox10.Checked Then Yerler.Add("SIPARIS")
            ' If no place box is ticked, no place filter is added and every place is listed.
            If Yerler.Count > 0 Then
                Dim Adlar As New List(Of String)
                For i As Integer = 0 To Yerler.Count - 1
                    Adlar.Add("@Y" & i) : PRM.Add("@Y" & i) : PRM.Add(Yerler(i))
                Next
                SQL &= " AND " & P & ".a_yer IN (" & String.Join(", ", Adlar) & ")"
            End If
        End If
        ' Rows are sorted by date, and within a day 'G' before 'C', so debits come before credits
        ' in the running balance.
        SQL &= " ORDER BY " & P & ".a_tarih, " & P & ".a_gc DESC"
        ' The finished SQL text is shown in V_SQL.
        V_SQL.Text = SQL
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray)
        ' The carry-forward row is built only for a real card id with a date range, from the debit
        ' and credit totals before the start date.
        If Cari_Id > 0 And CheckBox11.Checked = True Then
            Dim DV As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(CASE WHEN a_gc = 'G' THEN a_mebla ELSE 0 END) AS BORC, SUM(CASE WHEN a_gc = 'C' THEN a_mebla ELSE 0 END) AS ALACAK FROM " & P & " WHERE a_cari_id = @ID AND a_tur IN (23, 24) AND a_tarih < @T1", "@ID", Cari_Id, "@T1", TbTarih1.TarihUk)
            If NULD(DV, 0, "BORC") <> 0 Or NULD(DV, 0, "ALACAK") <> 0 Then
                Dim R As DataRow = DT.NewRow
                R("Islem_Yeri") = "DEVIR" : R("Islem_Turu") = "DEVIR" : R("Belge_No") = "DEVIR"
                R("Tarih") = CDate(TbTarih1.TextBox1.Text)
                R("Aciklama") = TbTarih1.TextBox1.Text & " Önceki Cari Devri"
                R("Borc") = NULD(DV, 0, "BORC") : R("Alacak") = NULD(DV, 0, "ALACAK")
                ' The -1 type and id mark this row as synthetic; Hareket_Ac exits for a type of 0
                ' or less, so it never opens a document.
                R("a_tur") = -1 : R("a_id") = -1
                ' Inserting at index 0 puts the carry-forward first, so the running balance starts
                ' from it.
                DT.Rows.InsertAt(R, 0)
            End If
        End If
        ' The running balance is signed (debit minus credit) while the totals are kept separately.
        Dim B_Bakiye As Double = 0, K_Borc As Double = 0, K_Alacak As Double = 0
        For t As Integer = 0 To DT.Rows.Count - 1
            K_Borc += NULD(DT, t, "Borc") : K_Alacak += NULD(DT, t, "Alacak")
            B_Bakiye += NULD(DT, t, "Borc") - NULD(DT, t, "Alacak")
            ' Bakiye shows the absolute value and Tur the side. For debit 100, credit 30, credit
            ' 120 the balances are 100 (B), 70 (B), then 50 (A). A zero balance is shown as (B).
            DT.Rows(t)("Bakiye") = Math.Abs(B_Bakiye)
            DT.Rows(t)("Tur") = If(B_Bakiye < 0, "(A)", "(B)")
        Next
        ' The row count includes the carry-forward row when it was added.
        Label28.Text = DT.Rows.Count
        DGV1.DataSource = DT
        ' The footer balance comes from the totals; with debit 100 and credit 150 it shows 50 with
        ' type A, and equal totals give an empty type.
        B_Bakiye = K_Borc - K_Alacak
        H_BORC.Text = Format(K_Borc, "###,##0.00")
        H_ALACAK.Text = Format(K_Alacak, "###,##0.00")
        H_BAKIYE.Text = Format(Math.Abs(B_Bakiye), "###,##0.00")
        H_BTUR.Text = If(B_Bakiye > 0, "B", If(B_Bakiye < 0, "A", ""))
    End Sub

    ''' <summary>
    ''' Carinin seçilen dövizdeki (ComboBox10) hareketlerini döviz tutarlarıyla DGV5'e, her dövizin
    ''' bakiyesini XGrid6'ya yazar.
    ''' </summary>
    Sub DOV_HAREKET_BUL(ByVal Cari_Id As Long)
        Dim P As String = KUL.tper & "nakitgc"
        ' Only rows in the currency selected in ComboBox10 are listed, using the foreign amount
        ' a_dtut instead of a_mebla, with the same date and direction order as HAREKET_BUL.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_yer AS Islem_Yeri, a_tarih AS Tarih, a_belgeno AS Belge_No, a_ack AS Aciklama, a_dkur AS Kur," &
            " CASE WHEN a_gc = 'G' THEN a_dtut ELSE 0 END AS Borc, CASE WHEN a_gc = 'C' THEN a_dtut ELSE 0 END AS Alacak, 0.00 AS Bakiye, N'' AS Tur, a_tur, a_id" &
            " FROM " & P & " WHERE a_cari_id = @ID AND a_tur IN (23, 24) AND a_did = @DID ORDER BY a_tarih, a_gc DESC", "@ID", Cari_Id, "@DID", Val(ComboBox10.SelectedValue))
        ' B is the signed running foreign balance and TB/TA the debit and credit totals, computed
        ' as in HAREKET_BUL.
        Dim B As Double = 0, TB As Double = 0, TA As Double = 0
        For t As Integer = 0 To DT.Rows.Count - 1
            TB += NULD(DT, t, "Borc") : TA += NULD(DT, t, "Alacak")
            B += NULD(DT, t, "Borc") - NULD(DT, t, "Alacak")
            DT.Rows(t)("Bakiye") = Math.Abs(B)
            DT.Rows(t)("Tur") = If(B < 0, "(A)", "(B)")
        Next
        DGV5.DataSource = DT
        H_DBORC.Text = Format(TB, "###,##0.00")
        H_DALACAK.Text = Format(TA, "###,##0.00")
        H_DBAKIYE.Text = Format(Math.Abs(TB - TA), "###,##0.00")
        H_DBTUR.Text = If(TB - TA > 0, "B", If(TB - TA < 0, "A", ""))
        ' This summary is not limited to types 23/24: it groups all of the card's nakitgc rows by
        ' currency, adding a_dtut for 'G' and subtracting it otherwise. The inner join leaves out
        ' rows whose currency is not in tbl_doviz.
        Dim DB As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT tbl_doviz.a_id, tbl_doviz.a_kod, SUM(CASE WHEN " & P & ".a_gc = 'G' THEN " & P & ".a_dtut ELSE -" & P & ".a_dtut END) AS a_bakiye, N'' AS a_bakiyetur" &
            " FROM " & P & " INNER JOIN tbl_doviz ON " & P & ".a_did = tbl_doviz.a_id WHERE " & P & ".a_cari_id = @ID GROUP BY tbl_doviz.a_id, tbl_doviz.a_kod ORDER BY tbl_doviz.a_kod", "@ID", Cari_Id)
        ' Each currency's signed total becomes an absolute amount plus B, A, or empty for zero.
        For t As Integer = 0 To DB.Rows.Count - 1
            Dim D As Double = NULD(DB, t, "a_bakiye")
            DB.Rows(t)("a_bakiyetur") = If(D > 0, "B", If(D < 0, "A", ""))
            DB.Rows(t)("a_bakiye") = Math.Abs(D)
        Next
        XGrid6.DataSource = DB
    End Sub

    ''' <summary>Carinin üye olduğu grup basamaklarını (cari_g0) adlarıyla DGV6'ya yazar.</summary>
    Sub Grup_Bul(ByVal Cari_Id As Long)
        Dim F As String = KUL.tfrm
        ' Left joins keep membership rows whose group ids have no name row; their name columns
        ' come back empty.
        DGV6.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT G.a_cid, G.a_sira, G.a_g1, G1.a_adi AS a_g1ad, G.a_g2, G2.a_adi AS a_g2ad, G.a_g3, G3.a_adi AS a_g3ad, G.a_g4, G4.a_adi AS a_g4ad" &
            " FROM " & F & "cari_g0 G LEFT OUTER JOIN " & F & "cari_g1 G1 ON G.a_g1 = G1.a_id LEFT OUTER JOIN " & F & "cari_g2 G2 ON G.a_g2 = G2.a_id" &
            " LEFT OUTER JOIN " & F & "cari_g3 G3 ON G.a_g3 = G3.a_id LEFT OUTER JOIN " & F & "cari_g4 G4 ON G.a_g4 = G4.a_id WHERE G.a_cid = @ID ORDER BY G.a_sira", "@ID", Cari_Id)
    End Sub

    ''' <summary>CGrp1'de seçilen grup basamaklarını kayıtlı cariye üyelik olarak ekler.</summary>
    Private Sub Button58_Click(sender As Object, e As EventArgs) Handles Button58.Click
        ' A membership needs a saved card id, and nothing is added unless a first-level group is
        ' chosen in CGrp1.
        If Val(K_ID.Text) = 0 Then
            SORU("Uyarı", "Kayıt Tamamlanmadan Grup Eklenemez. ", "T")
            Exit Sub
        End If
        If CGrp1.G1_Id = 0 Then Exit Sub
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS SIRA FROM " & KUL.tfrm & "cari_g0 WHERE a_cid = @ID", "@ID", Val(K_ID.Text))
        ' The new row takes the current highest a_sira plus one; with existing rows 1 to 3, it
        ' becomes 4.
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "cari_g0 (a_sira, a_cid, a_g1, a_g2, a_g3, a_g4) VALUES (@SIRA, @ID, @G1, @G2, @G3, @G4)",
            "@SIRA", NULN(DT, 0, "SIRA") + 1, "@ID", Val(K_ID.Text), "@G1", CGrp1.G1_Id, "@G2", CGrp1.G2_Id, "@G3", CGrp1.G3_Id, "@G4", CGrp1.G4_Id)
        Grup_Bul(Val(K_ID.Text))
    End Sub

    ''' <summary>DGV6'da seçilen grup üyeliğini çıkarır.</summary>
    Private Sub Button57_Click(sender As Object, e As EventArgs) Handles Button57.Click
        If DGV6.RowCount = 0 Or DGV6.X_Secili_Satir < 0 Then Exit Sub
        ' A membership is identified by card id and a_sira, so the grid's a_sira column must match
        ' the stored row.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "cari_g0 WHERE a_cid = @ID AND a_sira = @SIRA", "@ID", Val(K_ID.Text), "@SIRA", DGV6.X_NULN(DGV6.X_Secili_Satir, "a_sira"))
        Grup_Bul(Val(K_ID.Text))
    End Sub

    ''' <summary>DGV6'da seçilen grup üyeliğini CGrp1'deki basamaklarla değiştirir.</summary>
    Private Sub Button56_Click(sender As Object, e As EventArgs) Handles Button56.Click
        If DGV6.RowCount = 0 Or DGV6.X_Secili_Satir < 0 Or CGrp1.G1_Id = 0 Then Exit Sub
        ' The chosen levels replace all four group ids of the selected membership; its a_sira
        ' stays the same.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari_g0 SET a_g1 = @G1, a_g2 = @G2, a_g3 = @G3, a_g4 = @G4 WHERE a_cid = @ID AND a_sira = @SIRA",
            "@G1", CGrp1.G1_Id, "@G2", CGrp1.G2_Id, "@G3", CGrp1.G3_Id, "@G4", CGrp1.G4_Id, "@ID", Val(K_ID.Text), "@SIRA", DGV6.X_NULN(DGV6.X_Secili_Satir, "a_sira"))
        Grup_Bul(Val(K_ID.Text))
    End Sub

    ''' <summary>As Dokuman_Takip.DOKUMAN_BUL, into this form's DGV3.</summary>
    Public Sub DOKUMAN_BUL(ByVal Tur As String, ByVal Id As Long)
        Dim F As String = KUL.tfrm
        ' Documents are matched by record type and record id; B_BUL_Click passes "C" and the card
        ' id.
        DGV3.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & F & "dokuman.a_rtur, " & F & "dokuman.a_rid, " & F & "dokuman.a_id, " & F & "dokuman.a_gid, " & F & "dokuman_grup.a_adi AS a_gadi, " & F & "dokuman.a_no," &
            " " & F & "dokuman.a_tarih, " & F & "dokuman.a_adi, " & F & "dokuman.a_ack, " & F & "dokuman.a_i_dosya, " & F & "dokuman.a_s_dosya" &
            " FROM " & F & "dokuman LEFT OUTER JOIN " & F & "dokuman_grup ON " & F & "dokuman.a_gid = " & F & "dokuman_grup.a_id" &
            " WHERE " & F & "dokuman.a_rtur = @TUR AND " & F & "dokuman.a_rid = @ID", "@TUR", Tur, "@ID", Id)
    End Sub

    ''' <summary>Ülkenin (tbl_ulke a_id) şehirlerini (tbl_sehir) ComboBox1'e doldurur; ülkenin şehri yoksa tümünü.</summary>
    Sub sehir_yukle(ByVal Ulke As Long)
        ' The typed city is saved first and restored after the list is rebuilt, so changing the
        ' list does not erase it.
        Dim Metin As String = ComboBox1.Text
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM tbl_sehir WHERE a_ulke = @ULKE ORDER BY a_adi", "@ULKE", Ulke)
        ' A country with no cities, such as id 0, falls back to the full city list.
        If DT.Rows.Count = 0 Then DT = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM tbl_sehir ORDER BY a_adi")
        ComboBox1.Items.Clear()
        For i As Integer = 0 To DT.Rows.Count - 1
            ComboBox1.Items.Add(NULA(DT, i, "a_adi"))
        Next
        ComboBox1.Text = Metin
    End Sub

    ''' <summary>
    ''' Carinin çek/senet kartlarını (cskart, a_cid) durum adlarıyla listeler: çekler XGrid3'e
    ''' (Çek Riski), türü senet olanlar XGrid4'e.
    ''' </summary>
    Sub portfoy_yukle()
        Dim P As String = KUL.tper
        ' The {0} placeholder is filled with "<>" for the first grid and "=" for the second. A
        ' null a_tur counts as 'C', so only rows typed 'S' reach XGrid4.
        Dim SQL As String = "SELECT K.a_vadetar, K.a_portno, K.a_serino, K.a_tutar, D.a_adi AS a_durum FROM " & P & "cskart K" &
            " LEFT OUTER JOIN " & P & "csdurum D ON K.a_durum = D.a_id" &
            " WHERE K.a_cid = @ID AND COALESCE(K.a_tur, N'C') {0} N'S' ORDER BY K.a_vadetar"
        XGrid3.DataSource = SqlServer.Veritabani.Tablo(B_SQL, String.Format(SQL, "<>"), "@ID", Val(K_ID.Text))
        XGrid4.DataSource = SqlServer.Veritabani.Tablo(B_SQL, String.Format(SQL, "="), "@ID", Val(K_ID.Text))
    End Sub

    '==============================
    ' DİĞER DÜĞMELER
    '==============================

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        HAREKET_BUL(Val(K_ID.Text))
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        GroupBox1.Visible = True
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        ' Ticking "all places" disables the individual place boxes, matching HAREKET_BUL, which
        ' ignores them in that case.
        For Each C As CheckBox In New CheckBox() {CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10}
            C.Enabled = Not CheckBox2.Checked
        Next
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim rap As New rapor_ekstre
        ' Nothing opens without both a code and a loaded id.
        If TextBox1.Text = "" Or K_ID.Text = "" Then Exit Sub
        rap.K_ID = K_ID.Text
        rap.TUR = "cari_nakli"
        rap.ShowDialog()
        TextBox1.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked, LinkLabel3.LinkClicked
        ' The card's record info is shown for the company cari table, type "C" and the current id.
        INFO_GORSER(KUL.tfrm & "cari", "C", 0, Val(K_ID.Text))
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        YARDIM_CAGIR("CARI.html")
    End Sub

    ''' <summary>
    ''' Only the code and name are filled here. The id in Tag is set by MUH_TEXT_LostFocus, which
    ''' runs when focus later leaves the box it is returned to.
    ''' </summary>
    Private Sub MUH_BUT_Click(sender As Object, e As EventArgs) Handles MUH_BUT.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("HPLAN_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then MUH_TEXT.Text = YAR.KOD : MUH_L2.Text = YAR.ADI
        YAR.Dispose()
        MUH_TEXT.Focus()
    End Sub

    ''' <summary>
    ''' Same as MUH_BUT_Click, for the second account-plan field TextBox57 and its label.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("HPLAN_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then TextBox57.Text = YAR.KOD : Label67.Text = YAR.ADI
        YAR.Dispose()
        TextBox57.Focus()
    End Sub

    Private Sub MUH_TEXT_KeyDown(sender As Object, e As KeyEventArgs) Handles MUH_TEXT.KeyDown
        If e.KeyCode = Keys.F3 Then MUH_BUT_Click(sender, e)
    End Sub

    Private Sub TextBox57_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox57.KeyDown
        If e.KeyCode = Keys.F3 Then Button13_Click(sender, e)
    End Sub

    ''' <summary>Muhasebe hesap kodu yazıldığında id'si Tag'e, adı etikete gelir.</summary>
    Private Sub MUH_TEXT_LostFocus(sender As Object, e As EventArgs) Handles MUH_TEXT.LostFocus, TextBox57.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        ' One handler serves both account boxes; the label to fill is chosen by which box lost
        ' focus.
        Dim L As Label = If(T Is MUH_TEXT, MUH_L2, Label67)
        Dim s As New sinifmuh
        ' Commas are turned into dots and apostrophes into ´ before lookup, so "120,01" is
        ' searched as "120.01".
        T.Text = T.Text.Replace(",", ".").Replace("'", "´")
        If s.F_HP_BUL(T.Text) = True Then
            T.Tag = s.BILGI.a_01_id : L.Text = s.BILGI.a_03_adi
        Else
            ' An unknown code leaves Tag as "0" and clears the name, so no stale id stays behind.
            T.Tag = "0" : L.Text = ""
        End If
    End Sub

    ''' <summary>Referans cari: kod yazıldığında id'si Tag'e, adı Label128'e gelir.</summary>
    Private Sub TextBox86_LostFocus(sender As Object, e As EventArgs) Handles TextBox86.LostFocus
        ' The first matching row gives the reference card's id and name; the code is trimmed
        ' before lookup.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox86.Text))
        TextBox86.Tag = NULN(DT, 0, "a_id")
        Label128.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub SimpleButton10_Click(sender As Object, e As EventArgs) Handles SimpleButton10.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("CARI_Y")
        YAR.ShowDialog()
        ' The lostfocus handler is called directly so the id and name are filled without waiting
        ' for focus to move.
        If YAR.KOD <> "" Then TextBox86.Text = YAR.KOD : TextBox86_LostFocus(sender, e)
        YAR.Dispose()
    End Sub

    Private Sub TextBox86_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox86.KeyDown
        If e.KeyCode = Keys.F3 Then SimpleButton10_Click(sender, e)
    End Sub

    Private Sub Button46_Click_Hareket(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        DOV_HAREKET_BUL(Val(K_ID.Text))
    End Sub

    ''' <summary>"&lt;" ve "&gt;": koda göre önceki ya da sonraki kartı yükler.</summary>
    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click, Button65.Click
        ' One handler serves both arrows; the sender tells whether to step forward.
        Dim Ileri As Boolean = (sender Is Button65)
        ' Neighbours follow string order of the codes, so "C10" comes before "C9". With an empty
        ' code box, forward gives the first card and back finds nothing.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT TOP 1 a_kod FROM " & TABLO & " WHERE a_kod " & If(Ileri, ">", "<") & " @KOD ORDER BY a_kod" & If(Ileri, "", " DESC"), "@KOD", Trim(TextBox1.Text))
        If DT.Rows.Count = 0 Then Exit Sub
        TextBox1.Text = NULA(DT, 0, "a_kod")
        B_BUL_Click(sender, e)
    End Sub

    Private Sub Tanim_Sec(ByVal Anahtar As String, ByVal Kutu As TextBox)
        Dim YAR As New A_YARDIM
        YAR.YUKLE(Anahtar)
        YAR.ShowDialog()
        ' The definition's name, not its code, is written into the target box.
        If YAR.KOD <> "" Then Kutu.Text = YAR.ADI
        YAR.Dispose()
        Kutu.Focus()
    End Sub

    ''' <summary>Hesap türü (cariht) ve hesap grubu (carihg) adları tanımlarından seçilir.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Tanim_Sec("CARIHT_Y", TextBox20)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Tanim_Sec("CARIHG_Y", TextBox21)
    End Sub

    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown, TextBox21.KeyDown
        ' F3 picks the definition list by which box has the key, the type box or the group box.
        If e.KeyCode = Keys.F3 Then Tanim_Sec(If(sender Is TextBox20, "CARIHT_Y", "CARIHG_Y"), CType(sender, TextBox))
    End Sub

    ''' <summary>Devir dövizi seçilince devir tarihindeki kuru getirilir.</summary>
    Private Sub CB_DBorc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_DBorc.SelectedIndexChanged
        If CB_DBorc.SelectedIndex < 0 Then Exit Sub
        ' The rate is looked up for the currency and the date currently shown in TbTarih6;
        ' changing the date afterwards does not refresh it.
        TN_BKur.TextBox1.Text = doviz_kuru(Val(CB_DBorc.SelectedValue), TbTarih6.TextBox1.Text)
    End Sub

    Private Sub CB_DAlacak_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_DAlacak.SelectedIndexChanged
        If CB_DAlacak.SelectedIndex < 0 Then Exit Sub
        ' As for the debit side, using TbTarih7's date for the credit currency.
        TN_AKur.TextBox1.Text = doviz_kuru(Val(CB_DAlacak.SelectedValue), TbTarih7.TextBox1.Text)
    End Sub

    Private Sub ComboBox11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox11.SelectedIndexChanged
        If ComboBox11.SelectedIndex < 0 Then Exit Sub
        ' Changing the country reloads the city list for that country, keeping the city text.
        sehir_yukle(CLng(Val(ComboBox11.SelectedValue)))
    End Sub

    ''' <summary>Seçili sekmeyi bir öne (Yukarı) ya da bir arkaya (Aşağı) taşır.</summary>
    Private Sub Sekme_Tasi(ByVal Yon As Integer)
        Dim Sayfa As DevExpress.XtraTab.XtraTabPage = TabControl1.SelectedTabPage
        If Sayfa Is Nothing Then Exit Sub
        Dim Yer As Integer = TabControl1.TabPages.IndexOf(Sayfa)
        ' A move past either end is ignored; with five tabs, moving the last one forward does
        ' nothing.
        If Yer + Yon < 0 Or Yer + Yon > TabControl1.TabPages.Count - 1 Then Exit Sub
        ' The page is removed and reinserted at the new index, then reselected because removal can
        ' change the selection.
        TabControl1.TabPages.RemoveAt(Yer)
        TabControl1.TabPages.Insert(Yer + Yon, Sayfa)
        TabControl1.SelectedTabPage = Sayfa
    End Sub

    Private Sub YukarıToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YukarıToolStripMenuItem.Click
        Sekme_Tasi(-1)
    End Sub

    Private Sub AşagıToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AşagıToolStripMenuItem.Click
        Sekme_Tasi(1)
    End Sub

    ''' <summary>Sekme sırasını kullanıcı için tbl_TabSira'ya yazar; form açılırken bu sıra kurulur.</summary>
    Private Sub KaydetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KaydetToolStripMenuItem.Click
        ' The user's saved order for this form is deleted and rewritten with each tab's name and
        ' its position as text, starting from "0".
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_TabSira WHERE a_id = @ID AND a_form = @FORM", "@ID", Val(KUL.KOD), "@FORM", Name)
        For i As Integer = 0 To TabControl1.TabPages.Count - 1
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_TabSira (a_id, a_form, a_tabadi, a_yeni) VALUES (@ID, @FORM, @TAB, @SIRA)",
                "@ID", Val(KUL.KOD), "@FORM", Name, "@TAB", TabControl1.TabPages(i).Name, "@SIRA", CStr(i))
        Next
    End Sub

    Private Sub MUH_TEXT_KeyUp(sender As Object, e As KeyEventArgs) Handles MUH_TEXT.KeyUp, TextBox57.KeyUp
        DOT_Key_Up(CType(sender, Control))
    End Sub

    ''' <summary>Posta kodu yardımından seçilen kod TextBox88'e yazılır.</summary>
    Private Sub Button54_Click(sender As Object, e As EventArgs) Handles Button54.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("POSTAKODU_Y")
        YAR.ShowDialog()
        ' Only the chosen code is written; the box gets focus back afterwards.
        If YAR.KOD <> "" Then TextBox88.Text = YAR.KOD
        YAR.Dispose()
        TextBox88.Focus()
    End Sub

    Private Sub TextBox88_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox88.KeyDown
        If e.KeyCode = Keys.F3 Then Button54_Click(sender, e)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim FR As New SEHIR
        FR.ShowDialog()
        FR.Dispose()
        ' After the city definition window closes, the list is reloaded for the current country so
        ' new cities appear.
        sehir_yukle(CLng(Val(ComboBox11.SelectedValue)))
    End Sub

    Private Sub Button59_Click(sender As Object, e As EventArgs) Handles Button59.Click
        Dim FR As New ULKE
        FR.ShowDialog()
        FR.Dispose()
        ' The country list is rebuilt after the country window closes, and the previous selection
        ' is restored inside Try.
        Dim Secili As Object = ComboBox11.SelectedValue
        ComboBox11.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM tbl_ULKE ORDER BY a_kod")
        Try : ComboBox11.SelectedValue = Secili : Catch : End Try
    End Sub

    ''' <summary>Tanımlı (mahalle) adresi CARI_ADRES2'de seçilir; seçilen adresin id'si kaydedilmek üzere Tag'de tutulur.</summary>
    Private Sub B_Tan_Adres_Click(sender As Object, e As EventArgs) Handles B_Tan_Adres.Click
        Dim FR As New CARI_ADRES2
        ' The current address id and card id are handed over, and the window's Mah_Id is read back
        ' before disposal so Tag keeps the chosen address for saving.
        FR.Mah_Id = CLng(Val(B_Tan_Adres.Tag))
        FR.Car_Id = CLng(Val(K_ID.Text))
        FR.ShowDialog()
        B_Tan_Adres.Tag = FR.Mah_Id
        FR.Dispose()
    End Sub

    ''' <summary>Grup ağacı: cari_g1 basamakları ve her birinin altındaki (a_bid) g2, g3, g4 grupları.</summary>
    Private Sub S_LBul_Click(sender As Object, e As EventArgs) Handles S_LBul.Click
        TV1.Nodes.Clear()
        ' The tree is rebuilt from level 1 with no parent.
        Grup_Dugumleri(TV1.Nodes, 1, 0)
    End Sub

    Private Sub Grup_Dugumleri(ByVal Dugumler As TreeNodeCollection, ByVal Basamak As Integer, ByVal Ust As Long)
        ' Level 1 lists every group except id 0, and deeper levels list children of the parent
        ' through a_bid. One query runs per node, down to level 4.
        Dim SQL As String = "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari_g" & Basamak & If(Basamak = 1, " WHERE a_id <> 0", " WHERE a_bid = @UST") & " ORDER BY a_adi"
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@UST", Ust)
        For i As Integer = 0 To DT.Rows.Count - 1
            Dim D As TreeNode = Dugumler.Add(NULA(DT, i, "a_adi"))
            ' The Tag records level and id as "level:id", such as "2:15", which TV1_AfterSelect
            ' splits.
            D.Tag = Basamak & ":" & NULN(DT, i, "a_id")
            If Basamak < 4 Then Grup_Dugumleri(D.Nodes, Basamak + 1, NULN(DT, i, "a_id"))
        Next
    End Sub

    ''' <summary>Ağaçta seçilen grubun üyesi olan carileri (cari_g0) listeler.</summary>
    Private Sub TV1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV1.AfterSelect
        If e.Node Is Nothing OrElse e.Node.Tag Is Nothing Then Exit Sub
        ' A Tag "3:7" becomes the filter a_g3 = 7, listing every card with a membership in group 7
        ' of level 3.
        Dim Parca() As String = CStr(e.Node.Tag).Split(":"c)
        FARE(Me, 1)
        XGrid1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & ALANLAR & ", a_tckimlik AS a_TCNO FROM " & KUL.tfrm & "cari WHERE a_id IN (SELECT a_cid FROM " & KUL.tfrm & "cari_g0 WHERE a_g" & Val(Parca(0)) & " = @ID) ORDER BY a_kod", "@ID", Val(Parca(1)))
        FARE(Me, 0)
    End Sub

    ''' <summary>Carinin telefon görüşme notlarını (cari_telgor) kullanıcı adlarıyla XGrid2'ye yükler.</summary>
    Sub Gorusme_Bul()
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT T.a_id, U.a_adi, T.a_tarih, T.a_not FROM " & KUL.tfrm & "cari_telgor T LEFT OUTER JOIN tbl_user U ON T.a_kul_id = U.a_id WHERE T.a_cari_id = @ID ORDER BY T.a_tarih", "@ID", Val(K_ID.Text))
        ' The bound table is cleared and refilled so XGrid2 keeps the same data object; the fifth
        ' value is always empty.
        tbl_gorusme.Clear()
        For i As Integer = 0 To DT.Rows.Count - 1
            tbl_gorusme.Rows.Add(NULN(DT, i, "a_id"), NULA(DT, i, "a_adi"), NULA(DT, i, "a_tarih"), NULA(DT, i, "a_not"), "")
        Next
        XGrid2.DataSource = tbl_gorusme
    End Sub

    ''' <summary>Insert yeni görüşme satırı açar (kullanıcı ve bugün); not yazılınca kaydedilir.</summary>
    Private Sub XGrid2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid2.XGrid_KeyDown
        ' The handler exits on any key other than Insert, and also when no card is loaded, so
        ' notes are only added to saved cards.
        If e.KeyCode <> Keys.Insert Or Val(K_ID.Text) = 0 Then Exit Sub
        ' The new row has id 0, which tells the cell-change handler to insert rather than update.
        tbl_gorusme.Rows.Add(0, KUL.ADI, TTAR.TARIH, "", "")
        XGrid2.DataSource = tbl_gorusme
    End Sub

    ''' <summary>Görüşme notu değişince satır cari_telgor'a eklenir ya da güncellenir.</summary>
    Private Sub XGrid2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid2.XGrid_CellValueChanged
        ' Only edits to the note column of a loaded card are written.
        If e.Column.FieldName <> "a_not" Or Val(K_ID.Text) = 0 Then Exit Sub
        Dim ID As Long = XGrid2.X_NULN(e.RowHandle, "a_id")
        If ID = 0 Then
            ' A new note takes the table's highest a_id plus one; with 41 as the highest, it gets
            ' 42.
            ID = NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS MX FROM " & KUL.tfrm & "cari_telgor"), 0, "MX") + 1
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "cari_telgor (a_id, a_cari_id, a_kul_id, a_not, a_tarih) VALUES (@ID, @CARI, @KUL, @NOT, @TARIH)",
                "@ID", ID, "@CARI", Val(K_ID.Text), "@KUL", Val(KUL.KOD), "@NOT", CStr(If(e.Value, "")), "@TARIH", TTAR.TR2UK(XGrid2.X_NULA(e.RowHandle, "a_tarih")))
            ' The new id is written back into the row, so later edits of the same note take the
            ' update branch.
            XGrid2.GridView1.SetRowCellValue(e.RowHandle, "a_id", ID)
        Else
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari_telgor SET a_not = @NOT WHERE a_id = @ID", "@NOT", CStr(If(e.Value, "")), "@ID", ID)
        End If
    End Sub

    '==============================
    ' HAREKETLER, RAPORLAR, SİPARİŞLER
    '==============================

    Private Sub Rapor_Ac(ByVal DOSYA As String, ByVal VERI As DataTable)
        ' A missing table opens nothing. The table is named VERI before being passed to FR_Goster,
        ' which shows it as a non-modal MDI child.
        If VERI Is Nothing Then Exit Sub
        VERI.TableName = "VERI"
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = DOSYA
        FR.R_VERI = VERI
        FR.R_CariID = CLng(Val(K_ID.Text))
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
    End Sub

    ''' <summary>İşlem Detayı Göster / çift tık: seçili hareketin fişi, yerine göre kasa, banka ya da cari fişinde açılır.</summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click, DGV1.XGrid_DoubleClick
        Hareket_Ac(DGV1)
    End Sub

    ''' <summary>Dövizli hareketlerde çift tık: hareketin fişi (Button15 gibi).</summary>
    Private Sub DGV5_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV5.XGrid_DoubleClick
        Hareket_Ac(DGV5)
    End Sub

    Private Sub Hareket_Ac(ByVal G As XGrid)
        If G.RowCount = 0 Then Exit Sub
        Dim S As Integer = G.X_Secili_Satir
        ' The type and id come from the selected row; the carry-forward row's -1 type is stopped
        ' by the next check.
        Dim TUR As Long = NULN(G, S, "a_tur"), ID As Long = NULN(G, S, "a_id")
        If TUR <= 0 Then Exit Sub
        ' The place column decides which form opens the document; every place other than KASA,
        ' VKASA and BANKA opens in CARI_ISLEM.
        Select Case Trim(NULA(G, S, "Islem_Yeri"))
            Case "KASA", "VKASA"
                Dim F As New KASA_ISLEM
                F.MdiParent = genel.F_ANA : F.Show() : F.HIZLI_BUL(TUR, ID)
            Case "BANKA"
                Dim F As New BANKA_ISLEM
                ' The bank form also gets its Button4 clicked after HIZLI_BUL.
                F.MdiParent = genel.F_ANA : F.Show() : F.HIZLI_BUL(TUR, ID) : F.Button4.PerformClick()
            Case Else
                Dim F As New CARI_ISLEM
                F.MdiParent = genel.F_ANA : F.Show() : F.HIZLI_BUL(TUR, ID)
        End Select
    End Sub

    ''' <summary>Hareketleri Yazdır: listelenen hareketler bakiyeleriyle ekstre raporunda.</summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Dim DT As DataTable = TryCast(DGV1.DataSource, DataTable)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        ' A copy is passed so Rapor_Ac renames the copy to VERI and not the table bound to the
        ' grid.
        Rapor_Ac("r_cariek.frx", DT.Copy())
    End Sub

    ''' <summary>Kartın tek satırı (Rapor ve Etiket için).</summary>
    Private Function Kart_Satiri() As DataTable
        ' All columns of the current card row are returned, for the card and label reports.
        Return SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", Val(K_ID.Text))
    End Function

    ''' <summary>Rapor: kayıtlı kartın bilgileri (CARI_BILGI'nin raporu gibi r_caribil.frx).</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Printing needs a saved card id.
        If Val(K_ID.Text) = 0 Then MKUTU("Henüz Kaydedilmemiş Kayıt Yazdırılamaz.", "T", "Uyarı") : TextBox1.Focus() : Exit Sub
        Rapor_Ac("r_caribil.frx", Kart_Satiri())
    End Sub

    ''' <summary>Etiket: kartın adres etiketi.</summary>
    Private Sub Button66_Click(sender As Object, e As EventArgs) Handles Button66.Click
        If Val(K_ID.Text) = 0 Then MKUTU("Henüz Kaydedilmemiş Kayıt Yazdırılamaz.", "T", "Uyarı") : TextBox1.Focus() : Exit Sub
        Rapor_Ac("r_cari_adres.frx", Kart_Satiri())
    End Sub

    ''' <summary>Arama listesinin Rapor'u: bulunan kartlar liste raporunda.</summary>
    Private Sub S_Rapor_Click(sender As Object, e As EventArgs) Handles S_Rapor.Click
        Dim DT As DataTable = TryCast(XGrid1.DataSource, DataTable)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        Rapor_Ac("r_carilis.frx", DT.Copy())
    End Sub

    ''' <summary>Diğer Sevk Adresleri: carinin sevk adresleri penceresi (irsaliyenin sevk adresi gibi).</summary>
    Private Sub Button63_Click(sender As Object, e As EventArgs) Handles Button63.Click
        ' Delivery addresses need a saved card; the code, id (in Label1.Tag) and name are passed
        ' through the window's labels.
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Kayıt Tamamlanmadan Sevk Adresi Eklenemez. ", "T") : Exit Sub
        Dim F As New CARI_ADRES_Y
        F.Label1.Text = TextBox1.Text
        F.Label1.Tag = K_ID.Text
        F.Label2.Text = TextBox2.Text
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' Satılan / Alınan Bul: tarih aralığında (TbTarih9 - TbTarih8) carinin faturalarındaki stoklar; satış, satış iadesi,
    ''' alış ve alış iadesi miktarları ve son tarihleri (fatura türünün grubu ve giriş / çıkışı).
    ''' </summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        If Val(K_ID.Text) = 0 Then Exit Sub
        Dim K As String = "", SQL As String = "SELECT S.a_kod, S.a_adi"
        ' Each triple is a column alias, an invoice type and a direction; four SUM/MAX column
        ' pairs are produced from them.
        For Each A As String() In {New String() {"a_satis", "SCFAT", "C"}, New String() {"a_isatis", "SCFAT", "G"}, New String() {"a_alis", "SGFAT", "G"}, New String() {"a_ialis", "SGFAT", "C"}}
            ' For a_satis the condition is X.a_tur = N'SCFAT' AND X.a_gc = N'C', giving columns
            ' a_satis (quantity total) and a_satistar (latest date).
            K = "X.a_tur = N'" & A(1) & "' AND X.a_gc = N'" & A(2) & "'"
            SQL &= ", SUM(CASE WHEN " & K & " THEN D.a_mik ELSE 0 END) AS " & A(0) & ", MAX(CASE WHEN " & K & " THEN D.a_tarih END) AS " & A(0) & "tar"
        Next
        ' Only invoice lines of the two invoice types for this card within the date range are
        ' grouped per stock code and name.
        SQL &= " FROM " & KUL.tper & "stkhdet D INNER JOIN " & KUL.tper & "maxid X ON D.a_tur = X.a_id INNER JOIN " & KUL.tfrm & "stok S ON D.a_stok_id = S.a_id" &
            " WHERE D.a_cari_id = @ID AND D.a_tarih BETWEEN @T1 AND @T2 AND X.a_tur IN (N'SCFAT', N'SGFAT') GROUP BY S.a_kod, S.a_adi ORDER BY S.a_kod"
        FARE(Me, 1)
        ' The range runs from TbTarih9 to TbTarih8.
        XGrid5.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@ID", Val(K_ID.Text), "@T1", TbTarih9.TarihUk, "@T2", TbTarih8.TarihUk)
        FARE(Me, 0)
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        Dim DT As DataTable = TryCast(XGrid5.DataSource, DataTable)
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        Rapor_Ac("r_caristok.frx", DT.Copy())
    End Sub

    ''' <summary>Sipariş hareketleri sekmesinin stok kodu: ... ve F3 stok listesini açar, çıkınca kod okunur, elle değişince kimlik bırakılır.</summary>
    Private Sub SimpleButton24_Click(sender As Object, e As EventArgs) Handles SimpleButton24.Click
        Dim SS As New STOK_Y
        SS.STU = ""
        SS.ShowDialog()
        ' After a stock is picked, the lostfocus handler is called directly to fill the id and
        ' name.
        If Trim(SS.KOD) <> "" Then Txt_SipStok.Text = SS.KOD : Txt_SipStok_LostFocus(Txt_SipStok, EventArgs.Empty)
        SS.Dispose()
        Txt_SipStok.Focus()
    End Sub

    Private Sub Txt_SipStok_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt_SipStok.KeyDown
        If e.KeyCode = Keys.F3 Then SimpleButton24_Click(sender, e)
        ' Enter jumps to the list button.
        If e.KeyCode = Keys.Enter Then SimpleButton25.Focus()
    End Sub

    Private Sub Txt_SipStok_LostFocus(sender As Object, e As EventArgs) Handles Txt_SipStok.LostFocus
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(Txt_SipStok.Text))
        Txt_SipStok.Tag = NULN(DT, 0, "a_id")
        Lbl_SipStok.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub Txt_SipStok_TextChanged(sender As Object, e As EventArgs) Handles Txt_SipStok.TextChanged
        ' Only typing by the user (box focused) drops the stored stock id and name, so code set by
        ' SimpleButton24 keeps the id found for it.
        If Not Txt_SipStok.Focused Then Exit Sub
        Txt_SipStok.Tag = 0
        Lbl_SipStok.Text = ""
    End Sub

    ''' <summary>Sipariş Hareket Listesi: carinin tarih aralığındaki sipariş satırları (stok seçildiyse yalnız o stok).</summary>
    Private Sub SimpleButton25_Click(sender As Object, e As EventArgs) Handles SimpleButton25.Click
        If Val(K_ID.Text) = 0 Then Exit Sub
        ' Card id and date range are always parameters; the stock filter is added below only when
        ' a stock id is set.
        Dim PRM As New List(Of Object) From {"@ID", Val(K_ID.Text), "@T1", Tb_SipTar1.TarihUk, "@T2", Tb_SipTar2.TarihUk}
        Dim SQL As String = "SELECT D.a_tarih, S.a_kod, S.a_adi, D.a_ack, D.a_tel, A.a_adi AS a_depo, D.a_mik, D.a_kapamik FROM " & KUL.tper & "sipdet D" &
            " LEFT OUTER JOIN " & KUL.tfrm & "stok S ON D.a_stok_id = S.a_id LEFT OUTER JOIN " & KUL.tfrm & "ambar A ON D.a_ambar_id = A.a_id" &
            " WHERE D.a_cari_id = @ID AND D.a_tarih BETWEEN @T1 AND @T2"
        ' Appending "" to Tag turns a Nothing Tag into an empty string, which Val reads as 0, so
        ' no stock filter is added.
        If Val(Txt_SipStok.Tag & "") <> 0 Then SQL &= " AND D.a_stok_id = @STK" : PRM.AddRange(New Object() {"@STK", Val(Txt_SipStok.Tag & "")})
        FARE(Me, 1)
        XGrid7.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY D.a_tarih", PRM.ToArray)
        FARE(Me, 0)
    End Sub

    ''' <summary>Kart açılınca imleç cari kodunda.</summary>
    Private Sub CARI_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' The code box gets focus only when both the list tab and the first card page are
        ' selected.
        If TabControl2.SelectedIndex = 0 AndAlso TabControl1.SelectedTabPageIndex = 0 Then TextBox1.Focus()
    End Sub

    ''' <summary>Yedekle: kayıtlı kart yedek veritabanına kopyalanır (kasa kartının Yedekle'si gibi).</summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        ' Backing up needs a saved card, a backup connection in KUL.Y_SQL, and a non-zero id.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Yeni kayıtlar kaydedilmeden yedeklenemz..", "T") : TextBox2.Focus() : Exit Sub
        If KUL.Y_SQL = "" Then SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T") : TextBox2.Focus() : Exit Sub
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Yedeklenmek istenilen kayıt belirtilmemiş.", "T") : TextBox2.Focus() : Exit Sub
        ' The copier reads from this database (KB_SQL) and writes to the backup one (HB_SQL); Init
        ' runs before the copy.
        Dim c_kopyala = New transfer.Cari_Kopyala()
        c_kopyala.KB_SQL = B_SQL
        c_kopyala.HB_SQL = KUL.Y_SQL
        c_kopyala.Init()
        c_kopyala.Kopyala_Cari(Val(K_ID.Text))
        ' On failure a message appears only for result codes 1 and 2; on success the new id in the
        ' backup is shown.
        If c_kopyala.zet_Islem = False Then
            If c_kopyala.zet_Sonuc = 1 Or c_kopyala.zet_Sonuc = 2 Then SORU("Uyarı", c_kopyala.zet_Bilgi, "T")
        Else
            SORU("Bilgi", Sozlukde_Bul("Kayıt Yedeklendi. Yeni Id Numarası :  ", L_LISAN) & c_kopyala.Yeni_ID, "T")
        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>Çalışanlar (DG1), özel günler (DG2) ve banka hesapları (DG4): Insert boş satır ekler, Delete seçili satırı siler (kayıtta tablo yeniden yazılır).</summary>
    Private Sub Liste_KeyDown(sender As Object, e As KeyEventArgs) Handles DG1.XGrid_KeyDown, DG2.XGrid_KeyDown, DG4.XGrid_KeyDown
        ' The grid is first guessed from focus, then replaced by the one the event came from,
        ' whether the sender is the grid or its GridView1.
        Dim G As XGrid = If(DG2.ContainsFocus, DG2, If(DG4.ContainsFocus, DG4, DG1))
        For Each X As XGrid In New XGrid() {DG1, DG2, DG4}
            If sender Is X OrElse sender Is X.GridView1 Then G = X
        Next
        ' Each grid has its own table: contacts, special days or bank accounts.
        Dim T As DataTable = If(G Is DG1, tbl_eleman, If(G Is DG2, tbl_ozelgun, tbl_banka))
        If e.KeyCode = Keys.Insert Then
            Dim R As DataRow = T.NewRow()
            ' String columns start as empty strings rather than DBNull, and special-day rows get
            ' today's date.
            For Each C As DataColumn In T.Columns
                If C.DataType Is GetType(String) Then R(C) = ""
            Next
            If G Is DG2 Then R("a_tarih") = TTAR.TARIH
            T.Rows.Add(R)
            e.Handled = True
        ElseIf e.KeyCode = Keys.Delete AndAlso G.X_Secili_Satir >= 0 AndAlso G.X_Secili_Satir < T.Rows.Count Then
            T.Rows.RemoveAt(G.X_Secili_Satir)
            e.Handled = True
        End If
    End Sub

    ''' <summary>Cari listesi: "Risk Limit Renkli" parametresi (041) Evet ise borç bakiyesi risk limitini aşan kartın kodu ve adı kırmızı (STOK_Y'nin eksi stoğu gibi).</summary>
    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        ' Colouring only applies when the RENKLENDIR setting is Evet, and only to the code and
        ' name cells.
        If RENKLENDIR <> XL_Evet Then Exit Sub
        If e.Column.FieldName <> "a_kod" And e.Column.FieldName <> "a_adi" Then Exit Sub
        Dim LIMIT As Double = XGrid1.X_NULD(e.RowHandle, "a_risklim")
        ' A card turns red only with a positive limit and a debit balance above it; a limit of
        ' 1000 and a balance of 1200 (B) qualifies, 1200 (A) does not.
        If LIMIT > 0 AndAlso XGrid1.X_NULA(e.RowHandle, "a_bakiyetur") = "B" AndAlso XGrid1.X_NULD(e.RowHandle, "a_bakiye") > LIMIT Then
            e.Appearance.ForeColor = Color.White : e.Appearance.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>Veriliş ve iş sicil tarihi kutuları: çıkınca yazılan tarih gün.ay.yıl biçimine getirilir.</summary>
    Private Sub Tarih_LostFocus(sender As Object, e As EventArgs) Handles TextBox33.LostFocus, TextBox55.LostFocus
        Dim T As TextBox = DirectCast(sender, TextBox)
        ' Text that does not parse as a date is left as typed.
        If IsDate(T.Text) Then T.Text = TTAR.KTAR(T.Text)
    End Sub

    ''' <summary>
    ''' İşlemi Gerçekleştir: Hızlı İşlem listesinde (ComboBox4) seçilen iş, kartın carisiyle açılır: faturalar, irsaliyeler ve
    ''' siparişler türü seçili yeni belge olarak, kasa / banka / cari fişleri türü seçili yeni fiş olarak, ekstreler ve taksitler
    ''' bu cari için.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' Every action needs a loaded card id and a code.
        If Val(K_ID.Text) = 0 Or Trim(TextBox1.Text) = "" Then SORU("Uyarı", "Önce cari kartı bulunuz.", "T") : Exit Sub
        Select Case ComboBox4.Text
            ' The second argument is the type value selected in the opened document form's
            ' ComboBox2.
            Case XL_COMBO4_ITEM01 : Belge_Ac(New FATURA_SAT, 10)
            Case XL_COMBO4_ITEM02 : Belge_Ac(New FATURA_SAT, 11)
            Case XL_COMBO4_ITEM16 : Belge_Ac(New FATURA_SAT, 14)
            Case XL_COMBO4_ITEM14 : Belge_Ac(New FATURA_SAT, 16)
            Case XL_COMBO4_ITEM23 : Belge_Ac(New FATURA_SAT, 70)
            Case XL_COMBO4_ITEM03 : Belge_Ac(New FATURA_AL, 17)
            Case XL_COMBO4_ITEM04 : Belge_Ac(New FATURA_AL, 54)
            Case XL_COMBO4_ITEM24 : Belge_Ac(New FATURA_AL, 71)
            Case XL_COMBO4_ITEM19 : Belge_Ac(New FATURA_AL, 88)
            Case XL_COMBO4_ITEM17 : Belge_Ac(New FATURA_AL, 18)
            Case XL_COMBO4_ITEM15 : Belge_Ac(New FATURA_AL, 21)
            Case XL_COMBO4_ITEM18 : Belge_Ac(New FATURA_AL, 22)
            Case XL_COMBO4_ITEM21 : Belge_Ac(New IRSALIYE_SAT, 40)
            Case XL_COMBO4_ITEM22 : Belge_Ac(New IRSALIYE_SAT, 41)
            Case XL_COMBO4_ITEM20 : Belge_Ac(New IRSALIYE_AL, 43)
            Case XL_COMBO4_ITEM26 : Belge_Ac(New SIPARIS With {.GelenIDD = 33}, 33)
            Case XL_COMBO4_ITEM27 : Belge_Ac(New SIPARIS With {.GelenIDD = 34}, 34)
            ' The first ekstre opens through Button8_Click, with type cari_nakli; the next item
            ' opens the same report with type "cari".
            Case XL_COMBO4_ITEM05 : Button8_Click(sender, e)
            Case XL_COMBO4_ITEM06
                Dim rap As New rapor_ekstre
                rap.K_ID = K_ID.Text
                rap.TUR = "cari"
                rap.ShowDialog()
            Case XL_COMBO4_ITEM07
                Dim T As New TAKSIT_ODE
                T.MdiParent = genel.F_ANA : T.Show()
                ' The instalment form receives the code and has its Button1 clicked.
                T.TextBox6.Text = Trim(TextBox1.Text)
                T.Button1.PerformClick()
            Case XL_COMBO4_ITEM25
                Dim T As New Cari_Borc_Taksit
                T.CariIDD = Val(K_ID.Text) : T.CariKOD = Trim(TextBox1.Text) : T.CariAdi = Trim(TextBox2.Text)
                ' The debt passed on is the displayed balance from Label20, turned back into a
                ' number with V_SIL and Val.
                T.CariBorc = Val(V_SIL(Label20.Text))
                T.MdiParent = genel.F_ANA : T.Show()
            Case XL_COMBO4_ITEM08 : Fis_Ac(New CARI_ISLEM, 23)
            Case XL_COMBO4_ITEM09 : Fis_Ac(New CARI_ISLEM, 24)
            Case XL_COMBO4_ITEM12 : Fis_Ac(New KASA_ISLEM, 29)
            Case XL_COMBO4_ITEM13 : Fis_Ac(New KASA_ISLEM, 30)
            Case XL_COMBO4_ITEM10, XL_COMBO4_ITEM11
                Dim B As New BANKA_ISLEM
                B.MdiParent = genel.F_ANA : B.Show()
                ' The bank form's type is set according to the chosen item, then its Button3 and
                ' Button10 are clicked before the code and name are filled in.
                B.ComboBox4.SelectedValue = If(ComboBox4.Text = XL_COMBO4_ITEM10, 27, 28)
                B.Button3.PerformClick()
                B.Button10.PerformClick()
                B.TextBox6.Text = Trim(TextBox1.Text) : B.Label13.Text = Trim(TextBox2.Text)
            Case Else
                ' Items without a branch show a notice unless the text is empty.
                If ComboBox4.Text <> "" Then SORU("Bilgi", ComboBox4.Text & " : " & Sozlukde_Bul("bu iş buradan açılamıyor; ana menüden açınız.", L_LISAN), "T")
        End Select
    End Sub

    ''' <summary>Fatura, irsaliye ya da sipariş formu: türü seçilir, yeni belge açılır ve cari kodu yazılıp okunur (kullanıcının yaptığı gibi).</summary>
    Private Sub Belge_Ac(ByVal F As Form, ByVal TUR As Integer)
        F.MdiParent = genel.F_ANA
        F.Show()
        ' ComboBox2, Button3 ve TextBox19 bu formlarda Friend: geç bağlamayla değil adlarıyla bulunur.
        CType(F.Controls.Find("ComboBox2", True)(0), ComboBox).SelectedValue = TUR
        CType(F.Controls.Find("Button3", True)(0), Button).PerformClick()
        Dim K As Control = F.Controls.Find("TextBox19", True)(0)
        K.Text = Trim(TextBox1.Text)
        ' The late-bound call runs the form's own code lookup as if the user had left the box.
        CObj(F).TextBox19_LostFocus(K, EventArgs.Empty)
    End Sub

    ''' <summary>Kasa ya da cari fişi: türü seçilir, sıradaki numarası alınır ve cari kodu yazılır.</summary>
    Private Sub Fis_Ac(ByVal F As DEKONT_ISLEM, ByVal TUR As Long)
        ' Accepting DEKONT_ISLEM lets both the CARI_ISLEM and KASA_ISLEM forms passed from
        ' Button12_Click use the same steps: type, Button10, then code.
        F.MdiParent = genel.F_ANA
        F.Show()
        F.ComboBox4.SelectedValue = TUR
        F.Button10.PerformClick()
        F.TextBox6.Text = Trim(TextBox1.Text)
    End Sub

    ''' <summary>Arama panelinde Türü ve Grubu kutularının yanındaki ...: hesap türü ve grubu tanımlarından seçilir (kartın Button1 / Button2'si gibi).</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' As the card's Button1 and Button2, but filling the search panel's type and group boxes
        ' with the chosen name.
        Tanim_Sec("CARIHT_Y", Tmetin5.Metin)
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Tanim_Sec("CARIHG_Y", Tmetin6.Metin)
    End Sub

    ''' <summary>T.C. Kimlik Sorgula: kimlik no doğrulama sayfası (TC_KIMLIK).</summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim F As New TC_KIMLIK
        F.MdiParent = genel.F_ANA
        F.Show()
    End Sub

    ''' <summary>Dökümanı veri tabanında sakla / oku: Dokuman_Takip'in aynı düğmeleri, kartın açık dökümanı için.</summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click, Button49.Click
        Dim D As New Dokuman_Takip
        ' The document window gets record type "C", the card id and the current file state, then
        ' runs its own store or read button, chosen by which button was pressed here.
        D.DOK_TUR.Text = "C" : D.K_ID.Text = K_ID.Text
        D.Button40.Text = Button40.Text : D.Button40.Tag = Button40.Tag
        D.D_ORJINAL.Text = D_ORJINAL.Text : D.D_ARSIV.Text = D_ARSIV.Text
        D.Show() : D.GroupBox3.Visible = True
        If sender Is Button48 Then D.Button48.PerformClick() Else D.Button49.PerformClick()
        D.Dispose()
    End Sub
End Class
