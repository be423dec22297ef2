' Runs the bank card form: on open it fills the reference combos and lays out the grids, then
' clears the card; from there it saves or deletes the bank row and lists that bank's cash
' movements, cheques, papers given for collection or collateral, and blocked card collections. The
' eight ledger-account boxes are addressed by a position from 1 to 8 through Hesap_Kutusu and
' Hesap_Etiketi. HesapPlaniBul, Yenile, the save and the F3 and LostFocus handlers all share that
' one ordering, and each box's Tag holds the account id that the save writes. K_ID.Text holds the
' loaded bank id and KKON.Text tells whether the card is new, and the lists, save and delete read
' both. After a save or a move to another card, the card is reloaded through B_BUL_Click.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class BANKA
    Inherits System.Windows.Forms.Form

    ' Muhasebe hesap kutuları: HesapPlaniBul'un Yer numarası 1..8 sırasıyla a_hpid, a_hpidmas,
    ' a_hpidhd, a_hpidtahcek, a_hpidtahsen, a_hpidtemcek, a_hpidtemsen, a_hpidverilencek.
    Private Function Hesap_Kutusu(ByVal Yer As Integer) As TextBox
        ' Yer is 1-based, so 0 or anything above 8 throws IndexOutOfRangeException. The order must
        ' match Hesap_Etiketi and the Hesaplar list in B_KAYIT_Click; for example, Yer 4 is
        ' TextBox20 and is saved as a_hpidtahcek.
        Return New TextBox() {TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24}(Yer - 1)
    End Function

    Private Function Hesap_Etiketi(ByVal Yer As Integer) As Label
        ' Uses the same positions as Hesap_Kutusu, so Yer 6 pairs TextBox22 with Label46.
        Return New Label() {H17, H18, H19, H20, H21, Label46, Label58, Label69}(Yer - 1)
    End Function

    ''' <summary>Yer'deki hesap kutusuna id'si verilen muhasebe hesabının kodunu ve adını yazar.</summary>
    Private Sub HesapPlaniBul(ByVal Yer As Integer, ByVal Id As Double)
        Dim T As TextBox = Hesap_Kutusu(Yer)
        ' The id is kept in Tag as a Long, and B_KAYIT_Click reads it back with Val. CLng rounds a
        ' fractional Double to the nearest integer, with halves going to the even one.
        T.Tag = CLng(Id)
        ' The code and the name come from two separate lookups on muhpln by the same id.
        T.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_kod", CLng(Id))
        Hesap_Etiketi(Yer).Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_adi", CLng(Id))
    End Sub

    Private Sub BANKA_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' TABLO must be set before anything builds SQL on it, because Yenile at the end of this
        ' method and every later find, save, delete and navigation uses it.
        TABLO = KUL.tfrm & "banka"
        ComboBox1.Items.Clear() : ComboBox1.Items.Add(LX_BANKATICARI) : ComboBox1.Items.Add(LX_BANKAKREDI)
        ' The save stores ComboBox21.SelectedIndex as a_akpas, and the lookup restores it by
        ' index, so the order of these two Adds is what the stored 0 and 1 mean.
        ComboBox21.Items.Clear() : ComboBox21.Items.Add(XL_Aktif) : ComboBox21.Items.Add(XL_Pasif)
        ' One currency query feeds four combos; the last three each get their own copy of the
        ' table rather than the same instance.
        Dim DOV As DataTable = SQL_TABLO("SELECT a_id, a_kod FROM tbl_doviz ORDER BY a_id")
        LCD_doldur(DOV, "a_id", "a_kod", ComboBox2)
        LCD_doldur(DOV.Copy, "a_id", "a_kod", ComboBox6)
        LCD_doldur(DOV.Copy, "a_id", "a_kod", ComboBox7)
        LCD_doldur(DOV.Copy, "a_id", "a_kod", ComboBox10)
        LCD_doldur(SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "bankakart ORDER BY a_adi"), "a_id", "a_adi", CB_a_bid)
        LCD_doldur(SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "bankasube ORDER BY a_adi"), "a_id", "a_adi", CB_a_sid)
        LCD_doldur(SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tper & "csdurum ORDER BY a_id"), "a_id", "a_adi", ComboBox8)
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        Dim F As New Font("Arial", 8, FontStyle.Regular)
        ' The entries come in pairs, a field name followed by its header. Step 2 with i \ 2 gives
        ' columns 0 to 4; for example, i = 4 is "Tarih", which becomes column 2 with the
        ' dd.MM.yyyy format.
        Dim Kolonlar() As String = {"Islem_Yeri", "İşlem Yeri", "Islem_Turu", "İşlem Türü", "Tarih", "Tarih", "Belge_No", "Belge No", "Aciklama", "Açıklama"}
        For i As Integer = 0 To Kolonlar.Length - 1 Step 2
            XGrid1.X_Kolon_Ekle("T", i \ 2, Kolonlar(i + 1), Kolonlar(i), 90, 100, "", If(Kolonlar(i) = "Tarih", "dd.MM.yyyy", ""), 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        Next
        ' Columns 5 to 8 follow the five from the loop. Their field names match the Borc, Alacak,
        ' Bakiye and Tur aliases produced by HAREKET_BUL.
        XGrid1.X_Kolon_Ekle("T", 5, "Borç", "Borc", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 6, "Alacak", "Alacak", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 7, "Bakiye", "Bakiye", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Kolon_Ekle("T", 8, "Tür", "Tur", 30, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid1.X_Tasarim_Yukle()
        ' Both paper grids get the same six columns, whose field names match the aliases selected
        ' in Kart_Sorgusu.
        For Each G As XGrid In New XGrid() {XGrid3, XGrid4}
            G.X_Kolon_Ekle("T", 0, "Vade Tarihi", "a_vadetar", 80, 80, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
            G.X_Kolon_Ekle("T", 1, "Pörtföy No", "a_portno", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
            G.X_Kolon_Ekle("T", 2, "Seri No", "a_serino", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
            G.X_Kolon_Ekle("T", 3, "Borçlu", "a_borclu", 150, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
            G.X_Kolon_Ekle("T", 4, "Tutar", "a_tutar", 80, 80, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
            G.X_Kolon_Ekle("T", 5, "Durum", "a_durum", 100, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
            G.X_Tasarim_Yukle()
        Next
        XGrid5.X_Kolon_Ekle("T", 0, "Tarih", "Tarih", 80, 80, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 1, "Belge No", "Belge_No", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 2, "Açıklama", "Aciklama", 180, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Kolon_Ekle("T", 3, "Tutar", "Tutar", 80, 80, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid5.X_Tasarim_Yukle()
        ' By default the range covers the whole current year, but it only filters movements while
        ' CheckBox11 is checked.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year
        TbTarih1.Enabled = CheckBox11.Checked : TbTarih2.Enabled = CheckBox11.Checked
        Lisan_Yukle("T-SET", Me)
        ' Yenile runs last, so the combos it sets by index are already filled.
        Yenile()
    End Sub

    Private Sub BANKA_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Banka Kartları")
    End Sub

    ''' <summary>Kartı yeni kayıt için boşaltır (kod kutusu da).</summary>
    Private Sub Yenile()
        K_ID.Text = "" : K_ID.Tag = ""
        ' TextBox1, the code field, is cleared here as well, which is why B_BUL_Click saves and
        ' restores the typed code around its call to Yenile.
        For Each T As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox10, TextBox11, TextBox12, TextBox13, TextBox14, TextBox15}
            T.Text = ""
        Next
        For Each T As TextBox In New TextBox() {TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox16}
            ' Numeric fields reset to "0" rather than empty text, so Val on save reads zero.
            T.Text = "0"
        Next
        For Yer As Integer = 1 To 8
            ' A Tag of "0" means no account is chosen, and the save writes it as 0 through
            ' CLng(Val("0")).
            Hesap_Kutusu(Yer).Text = "" : Hesap_Kutusu(Yer).Tag = "0" : Hesap_Etiketi(Yer).Text = ""
        Next
        Label20.Text = "0" : Label25.Text = "" : Label48.Text = "0" : Label51.Text = "0"
        Tsayi1.TextBox1.Text = "0" : Tsayi2.TextBox1.Text = "0"
        ' The exchange rates default to 1, and both opening dates default to KUL.btar on the next
        ' line.
        TNsayi1.TextBox1.Text = "1" : TNsayi2.TextBox1.Text = "1"
        Ttextbox3.TextBox1.Text = KUL.btar : Ttextbox4.TextBox1.Text = KUL.btar
        RadioButton1.Checked = True
        ' The Try guards against combos with no items, where SelectedIndex = 0 throws. Because one
        ' Catch covers both assignments, a throw on the first also skips the second.
        Try : ComboBox1.SelectedIndex = 0 : ComboBox21.SelectedIndex = 0 : Catch : End Try
        Try : ComboBox2.SelectedIndex = 0 : ComboBox6.SelectedIndex = 0 : ComboBox7.SelectedIndex = 0 : Catch : End Try
        Try : CB_IS_SUBE.SelectedValue = 0 : Catch : End Try
        ' Only the rate, repayment and movement lists are reloaded here. The cheque, collection
        ' and blockage grids keep their last result until they are called again.
        taksitoranı_getir(-1453) : geriodeme_getir(-1453)
        HAREKET_BUL(-1453, "Tahsil Edilmiş")
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
    End Sub

    ''' <summary>
    ''' Bankanın nakit hareketlerini (a_gc 'G' borç, 'C' alacak) tarih aralığına göre yürüyen
    ''' bakiyeyle listeler. Durum, B_BUL'un çağrısında verilen tahsil durumudur; listede
    ''' tahsil edilmiş (bankaya geçmiş) hareketler yer aldığından süzgeç olarak kullanılmaz.
    ''' </summary>
    Sub HAREKET_BUL(ByVal Banka_Id As Long, ByVal Durum As String)
        Dim P As String = KUL.tper & "nakitgc"
        ' Parameters go in as a flat list of alternating names and values, which is the same form
        ' the other Tablo calls use inline.
        Dim PRM As New List(Of Object) From {"@ID", Banka_Id}
        ' Borc and Alacak split a_mebla by a_gc. Bakiye and Tur are placeholders that the loop
        ' below fills: 0.00 gives a numeric column for the balance and N'' a text column. a_tur
        ' and a_id are selected so Button15_Click can open the chosen movement.
        Dim SQL As String = "SELECT " & P & ".a_yer AS Islem_Yeri, " & KUL.tper & "maxid.a_adi AS Islem_Turu, " & P & ".a_tarih AS Tarih, " & P & ".a_belgeno AS Belge_No, " & P & ".a_ack AS Aciklama," &
            " CASE WHEN " & P & ".a_gc = 'G' THEN " & P & ".a_mebla ELSE 0 END AS Borc, CASE WHEN " & P & ".a_gc = 'C' THEN " & P & ".a_mebla ELSE 0 END AS Alacak, 0.00 AS Bakiye, N'' AS Tur, " & P & ".a_tur, " & P & ".a_id" &
            " FROM " & P & " LEFT OUTER JOIN " & KUL.tper & "maxid ON " & P & ".a_yertur = " & KUL.tper & "maxid.a_id WHERE " & P & ".a_banka_id = @ID"
        ' Without CheckBox11 checked, movements from all dates are listed.
        If CheckBox11.Checked Then
            SQL &= " AND " & P & ".a_tarih BETWEEN @T1 AND @T2"
            PRM.AddRange(New Object() {"@T1", TbTarih1.TarihUk, "@T2", TbTarih2.TarihUk})
        End If
        ' Sorting a_gc DESC puts 'G' rows before 'C' rows on the same date, so each day's debits
        ' enter the running balance first.
        SQL &= " ORDER BY " & P & ".a_tarih, " & P & ".a_gc DESC"
        V_SQL.Text = SQL
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray)
        Dim B As Double = 0, TB As Double = 0, TA As Double = 0
        For t As Integer = 0 To DT.Rows.Count - 1
            TB += NULD(DT, t, "Borc") : TA += NULD(DT, t, "Alacak")
            ' B is debit minus credit so far. With rows G 100, C 150 and G 20, it goes 100 shown
            ' as "100 (B)", then -50 shown as "50 (A)", then -30 shown as "30 (A)".
            B += NULD(DT, t, "Borc") - NULD(DT, t, "Alacak")
            DT.Rows(t)("Bakiye") = Math.Abs(B)
            DT.Rows(t)("Tur") = If(B < 0, "(A)", "(B)")
        Next
        XGrid1.DataSource = DT
        ' DB_EXT_TL keeps this same table so Button17_Click can print what is listed.
        DB_EXT_TL = DT
        H_BORC.Text = Format(TB, "###,##0.00")
        H_ALACAK.Text = Format(TA, "###,##0.00")
        ' The total's sign picks the letter: with TB 120 and TA 150 the balance is 30 and H_BTUR
        ' is "A". When the totals are equal, H_BTUR is left empty.
        H_BAKIYE.Text = Format(Math.Abs(TB - TA), "###,##0.00")
        H_BTUR.Text = If(TB - TA > 0, "B", If(TB - TA < 0, "A", ""))
    End Sub

    Private Function Kart_Sorgusu(ByVal Kosul As String) As String
        Dim P As String = KUL.tper
        ' Kosul is pasted into the WHERE clause, and callers pass only fixed text with @
        ' parameters. The left join keeps cards that have no matching status, with an empty
        ' a_durum.
        Return "SELECT K.a_vadetar, K.a_portno, K.a_serino, K.a_borclu, K.a_tutar, D.a_adi AS a_durum FROM " & P & "cskart K LEFT OUTER JOIN " & P & "csdurum D ON K.a_durum = D.a_id WHERE " & Kosul & " ORDER BY K.a_vadetar"
    End Function

    ''' <summary>Bu bankanın çeklerini (cskart.a_bankaid), ComboBox8'de seçilen durumdakileri listeler.</summary>
    Sub Cekleri_Bul()
        ' When no status is selected, cards of every status are listed.
        If ComboBox8.SelectedIndex < 0 Then
            ' Val(K_ID.Text) is 0 while the card is empty.
            XGrid3.DataSource = SqlServer.Veritabani.Tablo(B_SQL, Kart_Sorgusu("K.a_bankaid = @ID"), "@ID", Val(K_ID.Text))
        Else
            XGrid3.DataSource = SqlServer.Veritabani.Tablo(B_SQL, Kart_Sorgusu("K.a_bankaid = @ID AND K.a_durum = @DURUM"), "@ID", Val(K_ID.Text), "@DURUM", Val(ComboBox8.SelectedValue))
        End If
    End Sub

    ''' <summary>Bankaya tahsile ya da teminata verilmiş çek ve senetleri (cskart.a_tahtembanka) listeler.</summary>
    Sub CekSenet_TahsilTeminat()
        ' Matches on a_tahtembanka, not a_bankaid, so this grid holds the papers handed to the
        ' bank rather than the bank's own cheques.
        XGrid4.DataSource = SqlServer.Veritabani.Tablo(B_SQL, Kart_Sorgusu("K.a_tahtembanka = @ID"), "@ID", Val(K_ID.Text))
    End Sub

    ''' <summary>Bankadaki blokeli (a_bloke = 1) kredi kartı tahsilatlarını listeler.</summary>
    Sub KK_Blokaj()
        XGrid5.DataSource = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tarih AS Tarih, a_belgeno AS Belge_No, a_ack AS Aciklama, a_mebla AS Tutar FROM " & KUL.tper & "nakitgc WHERE a_banka_id = @ID AND a_bloke = 1 ORDER BY a_tarih", "@ID", Val(K_ID.Text))
    End Sub

    Private Sub SimpleButton12_Click(sender As Object, e As EventArgs) Handles SimpleButton12.Click
        Cekleri_Bul()
    End Sub

    Private Sub SimpleButton14_Click(sender As Object, e As EventArgs) Handles SimpleButton14.Click
        CekSenet_TahsilTeminat()
    End Sub

    Private Sub SimpleButton16_Click(sender As Object, e As EventArgs) Handles SimpleButton16.Click
        KK_Blokaj()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        HAREKET_BUL(Val(K_ID.Text), "Tahsil Edilmiş")
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' With the code emptied, B_BUL_Click takes its empty-code branch, which marks the card new
        ' and proposes the next code.
        TextBox1.Text = ""
        B_BUL_Click(sender, e)
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>Banka kartını ekler ya da günceller; devirleri, taksit ve geri ödeme oranlarını yazar.</summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        ' KKON is set by B_BUL_Click and Yenile, so its text decides between INSERT and UPDATE.
        Dim YENI As Boolean = (KKON.Text = X_YENI_KAYIT)
        Dim ID As Long = If(YENI, 0, Val(K_ID.Text))
        ' For an existing card its own row is excluded, so saving with an unchanged code is not
        ' reported as a repeat.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & TABLO & " WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", Trim(TextBox1.Text), "@ID", ID).Rows.Count <> 0 Then
            SORU("Uyarı", "Kod tekrarı ", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' A new id is taken only after every check has passed.
        If YENI Then ID = TSAY.MAX_Banka(1)
        ' Maps the radio buttons to a_secenek 0 to 3, the reverse of the mapping used when a card
        ' is loaded.
        Dim Secenek As Integer = If(RadioButton2.Checked, 1, If(RadioButton3.Checked, 2, If(RadioButton4.Checked, 3, 0)))
        Dim PRM As New List(Of Object) From {"@ID", ID, "@KOD", Trim(TextBox1.Text), "@ADI", TextBox2.Text, "@SKOD", TextBox3.Text, "@SADI", TextBox4.Text, "@TUR", ComboBox1.Text,
            "@TEKOR", Val(V_SIL(TextBox5.Text)), "@TAKOR", Val(V_SIL(TextBox6.Text)), "@SERKDV", Val(V_SIL(TextBox7.Text)), "@HESGUN", Val(TextBox9.Text), "@MAXTAKSAY", Val(TextBox8.Text),
            "@DBNKKOR", Val(V_SIL(TextBox16.Text)), "@DBORC", Tsayi1.D_Deger, "@DALACAK", Tsayi2.D_Deger, "@SECENEK", Secenek, "@ILGILI", TextBox10.Text, "@GSM", TextBox11.Text,
            "@TEL", TextBox12.Text, "@FAX", TextBox13.Text, "@ADRES", TextBox14.Text, "@IBAN", TextBox15.Text, "@ISLDOV", CStr(Val(ComboBox2.SelectedValue)),
            "@BNKID", Val(CB_a_bid.SelectedValue), "@SUBID", Val(CB_a_sid.SelectedValue), "@SUBE", Val(CB_IS_SUBE.SelectedValue), "@AKPAS", ComboBox21.SelectedIndex,
            "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString}
        ' This order must match the Hesap_Kutusu positions, so @H1 to @H8 land in the right
        ' columns.
        Dim Hesaplar() As String = {"a_hpid", "a_hpidmas", "a_hpidhd", "a_hpidtahcek", "a_hpidtahsen", "a_hpidtemcek", "a_hpidtemsen", "a_hpidverilencek"}
        For Yer As Integer = 1 To 8
            PRM.Add("@H" & Yer) : PRM.Add(CLng(Val(Hesap_Kutusu(Yer).Tag)))
        Next
        ' Alanlar and Degerler each hold 33 entries in matching order. The UPDATE pairs them by
        ' position, so a column added to one list and not the other shifts every assignment after
        ' it.
        Dim Alanlar As String = "a_kod, a_adi, a_skod, a_sadi, a_tur, a_tekor, a_takor, a_serkdv, a_hesgun, a_maxtaksay, a_dbnkkor, a_dborc, a_dalacak, a_secenek, a_ilgili, a_gsm, a_tel, a_fax, a_adres, a_iban, a_isldov, a_bnkid, a_subid, a_sube_id, a_akpas, " & String.Join(", ", Hesaplar)
        Dim Degerler As String = "@KOD, @ADI, @SKOD, @SADI, @TUR, @TEKOR, @TAKOR, @SERKDV, @HESGUN, @MAXTAKSAY, @DBNKKOR, @DBORC, @DALACAK, @SECENEK, @ILGILI, @GSM, @TEL, @FAX, @ADRES, @IBAN, @ISLDOV, @BNKID, @SUBID, @SUBE, @AKPAS, @H1, @H2, @H3, @H4, @H5, @H6, @H7, @H8"
        If YENI Then
            ' A new row starts with zero balances and gets both the create and the modify stamps.
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & TABLO & " (a_id, " & Alanlar & ", a_bakiye, a_bakiyetur, a_bbakiye, a_abakiye, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
                " VALUES (@ID, " & Degerler & ", 0, N'', 0, 0, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT)", PRM.ToArray)
        Else
            ' Splitting on commas and trimming pairs the entries by position; for example, A(0)
            ' "a_kod" and D(0) "@KOD" give "a_kod = @KOD".
            Dim A() As String = Alanlar.Split(","c), D() As String = Degerler.Split(","c)
            Dim Atama As New List(Of String)
            For i As Integer = 0 To A.Length - 1 : Atama.Add(Trim(A(i)) & " = " & Trim(D(i))) : Next
            ' The update leaves the balances and the create stamps as they are, and changes only
            ' the modify stamps.
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & TABLO & " SET " & String.Join(", ", Atama) & ", a_muser = @KUL, a_mdate = @BUGUN, a_mtime = @SAAT WHERE a_id = @ID", PRM.ToArray)
        End If
        ' K_ID now holds the id of a new card too, before the opening balances and the rate tables
        ' are written.
        K_ID.Text = ID
        BANKA_ISLEM(ID, Tsayi1.D_Deger, Tsayi2.D_Deger, Val(ComboBox6.SelectedValue), TNsayi1.D_Deger, Val(ComboBox7.SelectedValue), TNsayi2.D_Deger)
        taksitoranı_guncelle()
        geriodeme_guncelle()
        SORU("Bilgi", If(YENI, "Kayıt Eklendi", "Kayıt Güncellendi"), "T")
        ' Reloading by code refreshes every field, balance and list from the database.
        B_BUL_Click(sender, e)
    End Sub

    ''' <summary>Devir dışında hareketi olmayan kayıtlı bankayı onayla siler.</summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim ID As Long = Val(K_ID.Text)
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then
            SORU("Uyarı", "Kaydedilmemiş kayıt silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Counts this bank's movements while leaving out its own opening rows. For bank 15, rows
        ' with a_tur 27 or 28 and a_id -15 are ignored, and any other row with a_banka_id 15
        ' blocks the delete.
        If NULN(SqlServer.Veritabani.Tablo(B_SQL, "SELECT COUNT(*) AS SAY FROM " & KUL.tper & "nakitgc WHERE a_banka_id = @ID AND NOT (a_tur IN (27, 28) AND a_id = @YER)", "@ID", ID, "@YER", -ID), 0, "SAY") <> 0 Then
            SORU("Uyarı", "Hareket görmüş banka silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Anything but a yes answer leaves the card untouched.
        If SORU("Uyarı", "Kayıt silinsin mi ?", "EH") <> XL_Evet Then TextBox1.Focus() : Exit Sub
        ' The opening rows, rate rows, repayment rows and finally the bank row are removed in
        ' separate calls, so a failure partway leaves the earlier deletes done.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_tur IN (27, 28) AND a_id = @YER AND a_banka_id = @ID", "@YER", -ID, "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "bankatakor WHERE a_bankaid = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "bankageriodeme WHERE a_bankaid = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_id = @ID", "@ID", ID)
        SORU("Bilgi", "Kayıt Silindi", "T")
        Yenile()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then B_ARA_Click(sender, e)
    End Sub

    ''' <summary>Muhasebe hesap kutusunda F3 hesap planı yardımını açar.</summary>
    Private Sub Hesap_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox17.KeyDown, TextBox18.KeyDown, TextBox19.KeyDown, TextBox20.KeyDown, _
            TextBox21.KeyDown, TextBox22.KeyDown, TextBox23.KeyDown, TextBox24.KeyDown
        ' IndexOf is 0-based, so adding 1 gives the Yer position, with TextBox17 as 1.
        If e.KeyCode = Keys.F3 Then Hesap_Sec(Array.IndexOf(New TextBox() {TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24}, sender) + 1)
    End Sub

    ''' <summary>Yazılan hesap kodunun id'si Tag'e, adı etikete gelir.</summary>
    Private Sub Hesap_LostFocus(sender As Object, e As EventArgs) Handles TextBox17.LostFocus, TextBox18.LostFocus, TextBox19.LostFocus, TextBox20.LostFocus, _
            TextBox21.LostFocus, TextBox22.LostFocus, TextBox23.LostFocus, TextBox24.LostFocus
        Dim Yer As Integer = Array.IndexOf(New TextBox() {TextBox17, TextBox18, TextBox19, TextBox20, TextBox21, TextBox22, TextBox23, TextBox24}, sender) + 1
        Dim T As TextBox = Hesap_Kutusu(Yer)
        Dim s As New sinifmuh
        ' Commas become dots and apostrophes become acute accents before the code is looked up.
        T.Text = T.Text.Replace(",", ".").Replace("'", "´")
        If s.F_HP_BUL(T.Text) = True Then
            T.Tag = s.BILGI.a_01_id : Hesap_Etiketi(Yer).Text = s.BILGI.a_03_adi
        Else
            ' For an unknown code the typed text stays, but Tag becomes "0", so saving writes no
            ' account for that box.
            T.Tag = "0" : Hesap_Etiketi(Yer).Text = ""
        End If
    End Sub

    Private Sub Hesap_Sec(ByVal Yer As Integer)
        Dim YAR As New A_YARDIM
        YAR.YUKLE("HPLAN_Y")
        YAR.ShowDialog()
        ' An empty KOD means the help was closed without a pick. Otherwise the LostFocus logic
        ' runs directly, so Tag and the label update without a focus change.
        If YAR.KOD <> "" Then
            Hesap_Kutusu(Yer).Text = YAR.KOD
            Hesap_LostFocus(Hesap_Kutusu(Yer), EventArgs.Empty)
        End If
        YAR.Dispose()
        Hesap_Kutusu(Yer).Focus()
    End Sub

    Private Sub SimpleButton_Hesap_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click, SimpleButton5.Click, SimpleButton6.Click, SimpleButton7.Click, _
            SimpleButton8.Click, SimpleButton9.Click, SimpleButton10.Click, SimpleButton11.Click
        ' The buttons are listed in the same order as the boxes, so SimpleButton4 opens the help
        ' for position 1.
        Hesap_Sec(Array.IndexOf(New Object() {SimpleButton4, SimpleButton5, SimpleButton6, SimpleButton7, SimpleButton8, SimpleButton9, SimpleButton10, SimpleButton11}, sender) + 1)
    End Sub

    ''' <summary>Oran ve tutar kutuları: yalnız rakam, virgül, nokta ve silme; Enter sonraki kutuya geçer.</summary>
    Private Sub Sayi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress, TextBox6.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, _
            TextBox9.KeyPress, TextBox16.KeyPress
        ' Enter is swallowed and moves focus. Otherwise only digits, comma, dot and backspace
        ' (Chr(8)) get through, and a second separator is not blocked.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        ElseIf Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = "," Or e.KeyChar = "." Or e.KeyChar = Chr(8)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Metin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox11.KeyPress, TextBox12.KeyPress, TextBox13.KeyPress, TextBox14.KeyPress, TextBox15.KeyPress
        ' Text fields are not filtered; only Enter is swallowed and moves focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        TbTarih1.Enabled = CheckBox11.Checked
        TbTarih2.Enabled = CheckBox11.Checked
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        If ComboBox6.SelectedIndex < 0 Then Exit Sub
        ' Fetches the rate for the chosen currency at the date in Ttextbox3, and changing that
        ' date does not fetch it again. B_BUL_Click sets the stored rate after selecting the
        ' currency, so a loaded card shows its saved rate rather than this one.
        TNsayi1.TextBox1.Text = doviz_kuru(Val(ComboBox6.SelectedValue), Ttextbox3.TextBox1.Text)
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        If ComboBox7.SelectedIndex < 0 Then Exit Sub
        TNsayi2.TextBox1.Text = doviz_kuru(Val(ComboBox7.SelectedValue), Ttextbox4.TextBox1.Text)
    End Sub

    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        GroupBox1.Visible = True
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        INFO_GORSER(KUL.tfrm & "banka", "B", 0, Val(K_ID.Text))
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        YARDIM_CAGIR("BANKA.html")
    End Sub

    ''' <summary>Bankanın seçilen dövizdeki (ComboBox10) hareketlerini döviz tutarlarıyla listeler.</summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_yer AS Islem_Yeri, a_tarih AS Tarih, a_belgeno AS Belge_No, a_ack AS Aciklama, a_dkur AS Kur," &
            " CASE WHEN a_gc = 'G' THEN a_dtut ELSE 0 END AS Borc, CASE WHEN a_gc = 'C' THEN a_dtut ELSE 0 END AS Alacak" &
            " FROM " & KUL.tper & "nakitgc WHERE a_banka_id = @ID AND a_did = @DID ORDER BY a_tarih, a_gc DESC", "@ID", Val(K_ID.Text), "@DID", Val(ComboBox10.SelectedValue))
        Dim TB As Double = 0, TA As Double = 0
        For t As Integer = 0 To DT.Rows.Count - 1
            TB += NULD(DT, t, "Borc") : TA += NULD(DT, t, "Alacak")
        Next
        XGrid2.DataSource = DT
        H_DBORC.Text = Format(TB, "###,##0.00")
        H_DALACAK.Text = Format(TA, "###,##0.00")
        H_DBAKIYE.Text = Format(Math.Abs(TB - TA), "###,##0.00")
        H_DBTUR.Text = If(TB - TA > 0, "B", If(TB - TA < 0, "A", ""))
    End Sub

    ''' <summary>"&lt;" ve "&gt;": koda göre önceki ya da sonraki kartı yükler.</summary>
    Private Sub Button64_Click(sender As Object, e As EventArgs) Handles Button64.Click, Button65.Click
        ' One handler serves both buttons: Button65 moves forward and Button64 moves back.
        Dim Ileri As Boolean = (sender Is Button65)
        ' Takes the nearest code above the current one in ascending order, or below it in
        ' descending order, compared as text by the database. From "002" forward among "001",
        ' "002" and "010", it picks "010".
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT TOP 1 a_kod FROM " & TABLO & " WHERE a_kod " & If(Ileri, ">", "<") & " @KOD ORDER BY a_kod" & If(Ileri, "", " DESC"), "@KOD", Trim(TextBox1.Text))
        ' When there is no neighbouring code, the current card stays.
        If DT.Rows.Count = 0 Then Exit Sub
        TextBox1.Text = NULA(DT, 0, "a_kod")
        B_BUL_Click(sender, e)
    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        For Each C As CheckBox In New CheckBox() {CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10}
            ' Checking CheckBox2 disables the other eight boxes, and clearing it enables them
            ' again.
            C.Enabled = Not CheckBox2.Checked
        Next
    End Sub

    ''' <summary>Hareketler sekmesinde tarih aralığının yanındaki düğme: hareketler listelenir (Button14 gibi).</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        HAREKET_BUL(Val(K_ID.Text), "Tahsil Edilmiş")
    End Sub

    ''' <summary>İşlem Detayı Göster / çift tık: seçili hareketin banka fişi (BANKA_ISLEM) açılır.</summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click, XGrid1.XGrid_DoubleClick
        If XGrid1.Rows.Count = 0 Then Exit Sub
        ' a_tur and a_id come from the selected row of the table HAREKET_BUL bound to the grid.
        Dim TUR As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_tur"), ID As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        If ID = 0 Then Exit Sub
        Dim F As New BANKA_ISLEM
        F.MdiParent = genel.F_ANA
        ' The form is shown before HIZLI_BUL and the Button4 click run on it.
        F.Show()
        F.HIZLI_BUL(TUR, ID) : F.Button4.PerformClick()
    End Sub

    ''' <summary>Hareketleri Yazdır: listelenen hareketler bakiyeleriyle rapora.</summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' There is nothing to print until HAREKET_BUL has filled DB_EXT_TL with rows.
        If DB_EXT_TL Is Nothing OrElse DB_EXT_TL.Rows.Count = 0 Then Exit Sub
        Dim f As New FR_Goster
        f.R_TUR = "DATA"
        f.R_DOSYA = "r_bankaek.frx"
        ' A copy is renamed to VERI, so the table bound to XGrid1 keeps its own name.
        f.R_VERI = DB_EXT_TL.Copy()
        f.R_VERI.TableName = "VERI"
        f.R_SQL = ""
        f.MdiParent = genel.F_ANA
        f.Show()
    End Sub

    ''' <summary>Dövizli Ekstre: seçili dövizin ekstresi (CARI'nin Button47'si gibi).</summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        ' Needs both a code and a loaded id, so an unsaved new card opens nothing.
        If TextBox1.Text = "" Or K_ID.Text = "" Then Exit Sub
        Dim FR As New rapor_ekstre
        FR.K_ID = K_ID.Text
        FR.TUR = "banka_nakli_dov"
        FR.DOVIZ_ID = Val(ComboBox10.SelectedValue)
        FR.ShowDialog()
        TextBox1.Focus()
    End Sub

    ''' <summary>Döviz, kur ve tarih kutularında Enter sıradaki kutuya geçer (Sayi_KeyPress gibi).</summary>
    Private Sub Enter_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBox2.KeyDown, ComboBox6.KeyDown, ComboBox7.KeyDown, _
            TNsayi1.xEYAZ_KeyDown, Ttextbox3.xEYAZ_KeyDown, Ttextbox4.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' A sender that is not a Control falls back to ComboBox6. An event from a composite
            ' box's inner TextBox1 is mapped to the outer control, so SelectNextControl starts
            ' from the container.
            Dim C As Control = If(TypeOf sender Is Control, DirectCast(sender, Control), ComboBox6)
            If sender Is TNsayi1 OrElse sender Is TNsayi1.TextBox1 Then C = TNsayi1
            If sender Is Ttextbox3 OrElse sender Is Ttextbox3.TextBox1 Then C = Ttextbox3
            If sender Is Ttextbox4 OrElse sender Is Ttextbox4.TextBox1 Then C = Ttextbox4
            Me.SelectNextControl(C, True, True, True, True)
        End If
    End Sub

    ''' <summary>Geri ödeme (DG2) ve taksit oranı (DG3) ızgaraları: taksit sayısı, oran, kesinti, puan, gün.</summary>
    Private Sub DG3_Load(sender As Object, e As EventArgs) Handles DG3.Load
        Dim F As New Font("Arial", 8, FontStyle.Regular)
        For Each G As XGrid In New XGrid() {DG2, DG3}
            ' Both grids get the same five unsortable columns, keyed a_taksay, a_oran, a_kes,
            ' a_puan and a_gun.
            G.X_Kolon_Ekle("T", 0, "Taksit Sayısı", "a_taksay", 80, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, F)
            G.X_Kolon_Ekle("T", 1, "Oran", "a_oran", 80, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, F)
            G.X_Kolon_Ekle("T", 2, "Kesinti", "a_kes", 80, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, F)
            G.X_Kolon_Ekle("T", 3, "Puan", "a_puan", 80, 10, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, F)
            G.X_Kolon_Ekle("T", 4, "Gün", "a_gun", 80, 10, "0", "", 4, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.NotSortable, F)
            G.X_Tasarim_Yukle()
        Next
    End Sub

    ''' <summary>Izgarada Insert (ya da son satırda Enter) yeni satır, Delete seçili satırı siler.</summary>
    Private Sub DG_KeyDown(sender As Object, e As KeyEventArgs) Handles DG2.XGrid_KeyDown, DG3.XGrid_KeyDown, DG2.XGrid_Text_KeyDown, DG3.XGrid_Text_KeyDown
        ' Events come from either grid, its GridView1 or its text editor. For an editor, the grid
        ' is picked by ContainsFocus, with DG3 as the default.
        Dim G As XGrid = If(sender Is DG2 OrElse sender Is DG2.GridView1, DG2, DG3)
        If Not (sender Is DG2 OrElse sender Is DG3 OrElse sender Is DG2.GridView1 OrElse sender Is DG3.GridView1) Then G = If(DG2.ContainsFocus, DG2, DG3)
        ' Insert always adds a row. Enter adds one only on the last row while the a_gun column has
        ' focus, so Enter in a_gun on row 3 of 4 adds nothing.
        If e.KeyCode = Keys.Insert OrElse (e.KeyCode = Keys.Enter AndAlso G.X_Secili_Satir = G.Rows.Count - 1 AndAlso G.GridView1.FocusedColumn IsNot Nothing AndAlso G.GridView1.FocusedColumn.FieldName = "a_gun") Then
            G.GridView1.AddNewRow()
            e.Handled = True
        ElseIf e.KeyCode = Keys.Delete AndAlso G.Rows.Count > 0 Then
            G.GridView1.DeleteRow(G.X_Secili_Satir)
            e.Handled = True
        End If
    End Sub
End Class
