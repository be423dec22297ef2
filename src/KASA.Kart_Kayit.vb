' Maintains cash-box cards: it loads one by code, saves it as a new or changed row of the kasa
' table, deletes it, and lists its movements. Each card's opening-balance (devir) movements live
' in the nakitgc table under a_yer 'KASA-DEVİR', keyed by a_id equal to the negative card id.
' B_BUL_Click fills the form from the card and those rows. B_KAYIT_Click saves the card and then
' calls KASA_ISLEM to rewrite the devir rows and adjust the balance. KKON.Text (new or existing)
' and K_ID.Text (the loaded id) are the shared state that saving, deleting and the reports read.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class KASA
    Inherits System.Windows.Forms.Form

    Private Sub KASA_Load(sender As Object, e As EventArgs) Handles Me.Load
        TABLO = KUL.tfrm & "kasa"
        ' The grid and the lookup tables are set up before Yenile runs at the end, because Yenile
        ' selects combo items and resets XGrid2.
        DGV1_ILKLE()
        Dim F As New Font("Arial", 8, FontStyle.Regular)
        XGrid2.X_Kolon_Ekle("T", 0, "İşlem Yeri", "Islem_Yeri", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 1, "Tarih", "Tarih", 80, 100, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 2, "Belge No", "Belge_No", 60, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 3, "Açiklama", "Aciklama", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 4, "Kur", "Kur", 60, 100, "0", "##,###.###0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 5, "Döv.Borç", "Borc", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 6, "Döv.Alacak", "Alacak", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 7, "Döv.Bakiye", "Bakiye", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Kolon_Ekle("T", 8, "Tür", "Tur", 30, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, F)
        XGrid2.X_Tasarim_Yukle()
        Dim DOV As DataTable = SQL_TABLO("SELECT a_id, a_kod FROM tbl_doviz ORDER BY a_id")
        LCD_doldur(DOV, "a_id", "a_kod", ComboBox2)
        ' Each combo gets its own copy of the currency table, so the four combos do not share one
        ' data source.
        LCD_doldur(DOV.Copy, "a_id", "a_kod", ComboBox6)
        LCD_doldur(DOV.Copy, "a_id", "a_kod", ComboBox7)
        LCD_doldur(DOV.Copy, "a_id", "a_kod", ComboBox10)
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        ' The default range is the current calendar year, for example 01.01 to 31.12 of the
        ' running year, and it can only be edited while CheckBox11 is ticked.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year
        TbTarih1.Enabled = CheckBox11.Checked : TbTarih2.Enabled = CheckBox11.Checked
        Lisan_Yukle("T-SET", Me)
        Yenile()
    End Sub

    Private Sub KASA_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Kasa Kartları")
    End Sub

    ''' <summary>Kartı yeni kayıt için boşaltır.</summary>
    Private Sub Yenile()
        ' Clears every field back to the new-record state, which the lookup, delete and initial
        ' load all rely on.
        K_ID.Text = "" : K_ID.Tag = ""
        TextBox1.Text = "" : TextBox2.Text = ""
        MUH_TEXT.Text = "" : MUH_TEXT.Tag = "0" : MUH_L2.Text = ""
        Label20.Text = "0" : Label25.Text = "" : Label48.Text = "0" : Label51.Text = "0"
        Tsayi1.TextBox1.Text = "0" : Tsayi2.TextBox1.Text = "0"
        TNsayi1.TextBox1.Text = "1" : TNsayi2.TextBox1.Text = "1"
        Ttextbox3.TextBox1.Text = KUL.btar : Ttextbox4.TextBox1.Text = KUL.btar
        ' Setting SelectedIndex 0 throws on an empty combo, so the errors are swallowed here.
        Try : ComboBox2.SelectedIndex = 0 : ComboBox6.SelectedIndex = 0 : ComboBox7.SelectedIndex = 0 : Catch : End Try
        Try : CB_IS_SUBE.SelectedValue = 0 : Catch : End Try
        HAREKET_BUL(-1453)
        XGrid2.DataSource = Nothing
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
    End Sub

    ''' <summary>
    ''' TextBox1'deki koda göre kasa kartını yükler; boş kodda sıradaki kod verilir, bulunamayan
    ''' kod yeni kayıt olarak kalır.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        ' An empty code proposes the next code. A code that is not found stays on the form as a
        ' new record. A found code loads the card and its devir rows.
        Dim KOD As String = Trim(TextBox1.Text)
        If KOD = "" Then
            Yenile()
            ' The proposed code is the highest a_id plus one, for example 13 when the highest id
            ' is 12.
            TextBox1.Text = NULN(SQL_TABLO("SELECT MAX(a_id) AS MX FROM " & TABLO), 0, "MX") + 1
            TextBox2.Focus() : Exit Sub
        End If
        Dim TBL As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT " & ALANLAR & " FROM " & TABLO & " WHERE a_kod = @KOD", "@KOD", KOD)
        ' Yenile runs after the query and clears TextBox1, so the searched code is written back on
        ' the next line.
        Yenile()
        TextBox1.Text = KOD
        If TBL.Rows.Count = 0 Then TextBox2.Focus() : Exit Sub
        ' A card outside the user's branch permission is not shown, and the code is cleared,
        ' leaving the already reset form empty.
        If Sube_Yetki_Kontrol(Val(KUL.KOD), NULN(TBL, 0, "a_sube_id")) = False Then
            MKUTU("Bu Kayıdın Şubesi Yetkiniz Dışındadır.", "T", "Uyarı")
            TextBox1.Text = "" : Exit Sub
        End If
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        K_ID.Text = NULN(TBL, 0, "a_id") : K_ID.Tag = K_ID.Text
        TextBox2.Text = NULA(TBL, 0, "a_adi")
        Label48.Text = Format(NULD(TBL, 0, "a_bbakiye"), "###,##0.00")
        Label51.Text = Format(NULD(TBL, 0, "a_abakiye"), "###,##0.00")
        Label20.Text = Format(NULD(TBL, 0, "a_bakiye"), "###,##0.00")
        Label25.Text = NULA(TBL, 0, "a_bakiyetur")
        MUH_TEXT.Tag = NULN(TBL, 0, "a_hpid")
        MUH_TEXT.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_kod", NULN(TBL, 0, "a_hpid"))
        MUH_L2.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_adi", NULN(TBL, 0, "a_hpid"))
        Tsayi1.TextBox1.Text = NULD(TBL, 0, "a_dborc")
        Tsayi2.TextBox1.Text = NULD(TBL, 0, "a_dalacak")
        Try : ComboBox2.SelectedValue = NULN(TBL, 0, "a_isldov") : Catch : End Try
        Try : CB_IS_SUBE.SelectedValue = NULN(TBL, 0, "a_sube_id") : Catch : End Try
        ' Devir hareketleri: borç a_tur 29 'G', alacak a_tur 30 'C', a_id = -kasa id.
        Dim DV As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_gc, a_tarih, a_did, a_dkur FROM " & KUL.tper & "nakitgc WHERE a_yer = N'KASA-DEVİR' AND a_id = @YER AND a_kasa_id = @ID", "@YER", -Val(K_ID.Text), "@ID", Val(K_ID.Text))
        For i As Integer = 0 To DV.Rows.Count - 1
            If NULA(DV, i, "a_gc") = "G" Then
                Try : ComboBox6.SelectedValue = NULN(DV, i, "a_did") : Catch : End Try
                TNsayi1.TextBox1.Text = NULD(DV, i, "a_dkur")
                Ttextbox3.Deger_Ata(TTAR.KTAR(NULA(DV, i, "a_tarih")))
            Else
                Try : ComboBox7.SelectedValue = NULN(DV, i, "a_did") : Catch : End Try
                TNsayi2.TextBox1.Text = NULD(DV, i, "a_dkur")
                Ttextbox4.Deger_Ata(TTAR.KTAR(NULA(DV, i, "a_tarih")))
            End If
        Next
        HAREKET_BUL(Val(K_ID.Text))
        TextBox2.Focus()
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        TextBox1.Text = ""
        B_BUL_Click(sender, e)
    End Sub

    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("KASA_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            TextBox1.Text = YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        YARDIM.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Kasa kartını ekler ya da günceller, devir hareketlerini yeniden yazar.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        ' Code and name are both required before any database work.
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        Dim ID As Long = Val(K_ID.Text)
        ' The duplicate check skips the card's own id. For a new card K_ID is empty, so ID is 0
        ' and any existing row with this code counts as a clash.
        Dim AYNI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & TABLO & " WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", Trim(TextBox1.Text), "@ID", ID)
        If AYNI.Rows.Count <> 0 Then
            SORU("Uyarı", "Kod tekrarı ", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Parameters are a flat list of name, value pairs. @ID is appended later because its value
        ' differs between insert and update.
        Dim PRM As New List(Of Object) From {"@KOD", Trim(TextBox1.Text), "@ADI", Trim(TextBox2.Text), "@HPID", Val(MUH_TEXT.Tag), "@DBORC", Tsayi1.D_Deger, "@DALACAK", Tsayi2.D_Deger,
            "@ISLDOV", CStr(Val(ComboBox2.SelectedValue)), "@SUBE", Val(CB_IS_SUBE.SelectedValue), "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString}
        If KKON.Text = X_YENI_KAYIT Then
            ' A new card takes the highest id plus one. Its balance columns start at zero, and the
            ' devir amounts reach them only through KASA_ISLEM below.
            ID = NULN(SQL_TABLO("SELECT MAX(a_id) AS MX FROM " & TABLO), 0, "MX") + 1
            PRM.AddRange(New Object() {"@ID", ID})
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & TABLO & " (a_id, a_kod, a_adi, a_hpid, a_dborc, a_dalacak, a_isldov, a_sube_id, a_bakiye, a_bakiyetur, a_bbakiye, a_abakiye, a_bloke, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
                " VALUES (@ID, @KOD, @ADI, @HPID, @DBORC, @DALACAK, @ISLDOV, @SUBE, 0, N'', 0, 0, 0, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT)", PRM.ToArray)
        Else
            PRM.AddRange(New Object() {"@ID", ID})
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & TABLO & " SET a_kod = @KOD, a_adi = @ADI, a_hpid = @HPID, a_dborc = @DBORC, a_dalacak = @DALACAK, a_isldov = @ISLDOV, a_sube_id = @SUBE," &
                " a_muser = @KUL, a_mdate = @BUGUN, a_mtime = @SAAT WHERE a_id = @ID", PRM.ToArray)
        End If
        ' Devir rows are rewritten after the card row exists, since they carry its id in a_kasa_id
        ' and a_yerid.
        KASA_ISLEM(ID)
        ' KKON still holds the state from before saving here, because the reload on the next lines
        ' is what switches it to existing.
        SORU("Bilgi", If(KKON.Text = X_YENI_KAYIT, "Kayıt Eklendi", "Kayıt Güncellendi"), "T")
        TextBox1.Text = Trim(TextBox1.Text)
        ' Reloading the card shows the balances as changed by KASA_ISLEM.
        B_BUL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Kasanın devir hareketlerini (KASA-DEVİR; borç a_tur 29 'G', alacak a_tur 30 'C') siler,
    ''' bakiyeden düşer ve formdaki devir tutarlarıyla yeniden yazar.
    ''' </summary>
    Private Sub KASA_ISLEM(ByVal KASA_ID As Long)
        Dim P As String = KUL.tper & "nakitgc"
        ' Existing devir rows are read before deletion so their amounts can first be reversed. A
        ' 'G' row is passed to kasa_guncelle with "B-" and any other row with "A-".
        Dim ESKI As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_gc, a_mebla FROM " & P & " WHERE a_yer = N'KASA-DEVİR' AND a_id = @YER AND a_kasa_id = @ID", "@YER", -KASA_ID, "@ID", KASA_ID)
        For i As Integer = 0 To ESKI.Rows.Count - 1
            BG.kasa_guncelle(KASA_ID, NULD(ESKI, i, "a_mebla"), If(NULA(ESKI, i, "a_gc") = "G", "B-", "A-"))
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & P & " WHERE a_yer = N'KASA-DEVİR' AND a_id = @YER AND a_kasa_id = @ID", "@YER", -KASA_ID, "@ID", KASA_ID)
        ' Each entry is: a_tur, a_gc, amount, date text, currency id, rate, description. The
        ' indexes S(0) to S(6) below follow this order.
        Dim Satirlar As Object()() = {New Object() {29, "G", Tsayi1.D_Deger, Ttextbox3.TextBox1.Text, Val(ComboBox6.SelectedValue), TNsayi1.D_Deger, "Kasa Devir İşlemi (Borç) "},
                                      New Object() {30, "C", Tsayi2.D_Deger, Ttextbox4.TextBox1.Text, Val(ComboBox7.SelectedValue), TNsayi2.D_Deger, "Kasa Devir İşlemi (Alacak) "}}
        For Each S As Object() In Satirlar
            Dim Mebla As Double = S(2)
            ' A zero amount writes no row, so clearing an amount on the form removes that devir
            ' side.
            If Mebla = 0 Then Continue For
            ' A rate of 0 is treated as 1. For example, 1000 at rate 0 stores a_dtut 1000, while
            ' 1000 at rate 25 stores a_dtut 40.
            Dim Kur As Double = S(5) : If Kur = 0 Then Kur = 1
            ' A blank date, or the untouched mask "__.__.____", falls back to KUL.btar.
            Dim Tarih As String = S(3) : If Tarih = "" Or Tarih = "__.__.____" Then Tarih = KUL.btar
            ' For card 7 the row gets a_id -7, a_yerid -7 and a_kasa_id 7, matching the filter
            ' used by the reads and deletes above.
            If SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & P & " (a_tur, a_id, a_gc, a_kasa_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)" &
                    " VALUES (@TUR, @YER, @GC, @ID, N'K-DEVİR001', N'K-DEVİR001', 0, @TARIH, @ACK, @MEBLA, N'KASA-DEVİR', @TUR, @YER, @DID, @DTUT, @DKUR, @KUL, @BUGUN, @SAAT, @KUL, @BUGUN, @SAAT)",
                    "@TUR", S(0), "@YER", -KASA_ID, "@GC", S(1), "@ID", KASA_ID, "@TARIH", TTAR.TR2UK(Tarih), "@ACK", S(6), "@MEBLA", Mebla, "@DID", S(4), "@DTUT", Mebla / Kur, "@DKUR", Kur,
                    "@KUL", Val(KUL.KOD), "@BUGUN", TTAR.TR2UK(Now.ToShortDateString), "@SAAT", Now.ToShortTimeString) > 0 Then
                ' The balance is raised only when the insert reports affected rows, so a failed
                ' insert leaves the earlier reversal in place.
                BG.kasa_guncelle(KASA_ID, Mebla, If(S(1) = "G", "B+", "A+"))
            End If
        Next
    End Sub

    ''' <summary>Devir dışında hareketi olmayan kayıtlı kasayı onayla siler.</summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim ID As Long = Val(K_ID.Text)
        ' Deleting needs a saved card: KKON must not show a new record and the id must be
        ' non-zero.
        If KKON.Text = X_YENI_KAYIT Or ID = 0 Then
            SORU("Uyarı", "Kaydedilmemiş kayıt silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        ' Any nakitgc row for this kasa other than a devir row blocks deletion.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT COUNT(*) AS SAY FROM " & KUL.tper & "nakitgc WHERE a_kasa_id = @ID AND a_yer <> N'KASA-DEVİR'", "@ID", ID)
        If NULN(DT, 0, "SAY") <> 0 Then
            SORU("Uyarı", "Hareket görmüş kasa silinemez.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If SORU("Uyarı", "Kayıt silinsin mi ?", "EH") <> XL_Evet Then TextBox1.Focus() : Exit Sub
        ' Devir rows are removed before the card row, and the user is asked for confirmation
        ' first.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_yer = N'KASA-DEVİR' AND a_kasa_id = @ID", "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & TABLO & " WHERE a_id = @ID", "@ID", ID)
        SORU("Bilgi", "Kayıt Silindi", "T")
        Yenile()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter in the code box moves focus to the find button, so a second Enter (handled below)
        ' runs the lookup.
        If e.KeyChar = Chr(13) Then
            B_BUL.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub B_BUL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles B_BUL.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then B_ARA_Click(sender, e)
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            MUH_TEXT.Focus()
        End If
    End Sub

    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        TbTarih1.Enabled = CheckBox11.Checked
        TbTarih2.Enabled = CheckBox11.Checked
    End Sub

    ''' <summary>Devir dövizi seçilince devir tarihindeki kuru getirilir.</summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' SelectedIndex is -1 while the combo is cleared or refilled, and no rate is fetched then.
        If ComboBox6.SelectedIndex < 0 Then Exit Sub
        ' The rate is taken for the date typed at the moment of selection, so changing Ttextbox3
        ' afterwards does not refresh it.
        TNsayi1.TextBox1.Text = doviz_kuru(Val(ComboBox6.SelectedValue), Ttextbox3.TextBox1.Text)
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        If ComboBox7.SelectedIndex < 0 Then Exit Sub
        TNsayi2.TextBox1.Text = doviz_kuru(Val(ComboBox7.SelectedValue), Ttextbox4.TextBox1.Text)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        INFO_GORSER(KUL.tfrm & "kasa", "K", 0, Val(K_ID.Text))
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        YARDIM_CAGIR("KASA.html")
    End Sub

    ''' <summary>Kasanın seçilen dövizdeki (ComboBox10) hareketlerini döviz tutarlarıyla listeler.</summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        ' Sorting by a_gc descending puts 'G' rows before 'C' rows on the same date, so debits
        ' enter the running balance first.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_yer AS Islem_Yeri, a_tarih AS Tarih, a_belgeno AS Belge_No, a_ack AS Aciklama, a_dkur AS Kur," &
            " CASE WHEN a_gc = 'G' THEN a_dtut ELSE 0 END AS Borc, CASE WHEN a_gc = 'C' THEN a_dtut ELSE 0 END AS Alacak, 0.00 AS Bakiye, N'' AS Tur" &
            " FROM " & KUL.tper & "nakitgc WHERE a_kasa_id = @ID AND a_did = @DID ORDER BY a_tarih, a_gc DESC", "@ID", Val(K_ID.Text), "@DID", Val(ComboBox10.SelectedValue))
        Dim B As Double = 0, TB As Double = 0, TA As Double = 0
        For t As Integer = 0 To DT.Rows.Count - 1
            TB += NULD(DT, t, "Borc") : TA += NULD(DT, t, "Alacak")
            ' B is a signed running balance, debit minus credit. For example, a debit of 100 then
            ' a credit of 150 gives 100 (B), then -50, shown as 50 (A).
            B += NULD(DT, t, "Borc") - NULD(DT, t, "Alacak")
            ' Bakiye holds the magnitude, and Tur records the side: (A) below zero, (B) at zero or
            ' above.
            DT.Rows(t)("Bakiye") = Math.Abs(B)
            DT.Rows(t)("Tur") = If(B < 0, "(A)", "(B)")
        Next
        XGrid2.DataSource = DT
        H_DBORC.Text = Format(TB, "###,##0.00")
        H_DALACAK.Text = Format(TA, "###,##0.00")
        ' The totals use the same sign rule, except that a zero difference leaves H_DBTUR empty
        ' instead of showing B.
        H_DBAKIYE.Text = Format(Math.Abs(TB - TA), "###,##0.00")
        H_DBTUR.Text = If(TB - TA > 0, "B", If(TB - TA < 0, "A", ""))
    End Sub

    ''' <summary>Kart açılınca imleç kasa kodunda.</summary>
    Private Sub KASA_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If TabControl1.SelectedIndex = 0 Then TextBox1.Focus()
    End Sub

    ''' <summary>Tarih aralığının yanındaki düğme: hareketler o aralıkla listelenir (Button14 gibi).</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        HAREKET_BUL(Val(K_ID.Text))
    End Sub

    ''' <summary>İşlem Detayı Göster / çift tık: seçili hareketin kasa fişi (KASA_ISLEM) açılır.</summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click, XGrid1.XGrid_DoubleClick
        If XGrid1.Rows.Count = 0 Then Exit Sub
        ' Type and id are read from the selected grid row. Rows with id 0 open nothing.
        Dim TUR As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_tur"), ID As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        If ID = 0 Then Exit Sub
        Dim F As New KASA_ISLEM
        F.MdiParent = genel.F_ANA
        ' The transaction form is shown before HIZLI_BUL is called on it, with the type and id.
        F.Show()
        F.HIZLI_BUL(TUR, ID)
    End Sub

    ''' <summary>Hareketleri Yazdır: listelenen hareketler bakiyeleriyle rapora.</summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        ' Nothing is printed when DB_EXT_TL is empty. The report gets a copy of the table, named
        ' VERI.
        If DB_EXT_TL Is Nothing OrElse DB_EXT_TL.Rows.Count = 0 Then Exit Sub
        Dim f As New FR_Goster
        f.R_TUR = "DATA"
        f.R_DOSYA = "r_kasaek.frx"
        f.R_VERI = DB_EXT_TL.Copy()
        f.R_VERI.TableName = "VERI"
        f.R_SQL = ""
        f.MdiParent = genel.F_ANA
        f.Show()
    End Sub

    ''' <summary>Dövizli Ekstre: seçili dövizin ekstresi (CARI'nin Button47'si gibi).</summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        ' The currency statement needs both a code and a loaded card id.
        If TextBox1.Text = "" Or K_ID.Text = "" Then Exit Sub
        Dim FR As New rapor_ekstre
        FR.K_ID = K_ID.Text
        FR.TUR = "kasa_nakli_dov"
        FR.DOVIZ_ID = Val(ComboBox10.SelectedValue)
        FR.ShowDialog()
        TextBox1.Focus()
    End Sub
End Class
