' Handles the events of the stock-out form, which has a list tab and a voucher tab. Button2 lists
' headers of one type and date range into DGV1. Button4 opens one of them on the voucher tab, and
' Button3 starts a new one. KKON's text tells new from saved, and the handlers that write or
' remove check it first. Removal, either of single lines (Button13) or of a whole voucher
' (Button5), first checks the accounting transfer and any serial/lot quantity, then reverses the
' stored quantities with "C-" before deleting rows. TextBox6_LostFocus fills BIRIMLER in the
' fixed-width form that Satir_Hesapla and T_Kalem_Ekle parse.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class STOK_ISLEM_C

    Friend WithEvents DGV1 As eyaz.XGrid

    ''' <summary>Stok çıkış fişi türleri (maxid a_tur = SCFIS).</summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        ' a_id is the value member, so SelectedValue is the number used as a_tur in every header
        ' and line query.
        LCD_doldur(SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = @TUR ORDER BY a_adi", "@TUR", "S" & GC & "FIS"), "a_id", "a_adi", cb)
    End Sub

    ''' <summary>Fiş alanlarını yeni fiş için boşaltır; depo kullanıcının deposudur.</summary>
    Public Sub Yenile(ByVal Yer As String)
        ' The date defaults to today and the depot to the user's own depot. Clearing K_ID keeps
        ' Toplam_Hesapla from writing until a header exists.
        TextBox5.Text = TTAR.KTAR(Date.Now.ToShortDateString)
        TextBox7.Text = "" : TextBox8.Text = "" : TextBox9.Text = "" : K_ID.Text = "" : Label22.Text = ""
        TextBox12.Tag = KUL.ID_DEPO
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO)
        Kalem_Temizle()
    End Sub

    ''' <summary>Açılış: tarih süzgeci, satır kolonları (stok_fisi'nin alanları), fiş türleri.</summary>
    Private Sub STOK_ISLEM_C_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)
        ' Both filter dates are read by form name; the F3 dialog in TextBox1_KeyDown is given the
        ' same name.
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)
        Dim ft As New Font("Arial", 8, FontStyle.Bold)
        ' Each field name here must match an alias in stok_fisi's SELECT, or the column stays
        ' empty.
        DG2.X_Kolon_Ekle("T", 0, " ", "bos", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 1, "Seç", "sec", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 2, "Sıra", "sira", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 3, "Stok Id", "sid", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 4, "Stk.Kodu", "skod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 5, "Stk.Adi", "sadi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 6, "İ.Miktar", "sbrmmik", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 7, "İ.Birim", "sabirim", 60, 12, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 8, "Çarpan", "sbrmcarp", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 9, "İ.Fiyat", "sbrmfiy", 80, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 10, "Miktar", "smik", 60, 12, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 11, "Açıklama", "sack", 100, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 12, "Fiyat", "sfiy", 80, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Kolon_Ekle("T", 14, "Tutar", "stut", 100, 12, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DG2.X_Tasarim_Yukle()
        ' Fiş listesi (Button2), STOK_ISLEM_G'ninki gibi: Button4 ve Button5 a_tur ile a_id'yi buradan okur.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 2, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 3, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 4, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 5, "Evrak Açıklaması", "a_ack", 20, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Kolon_Ekle("T", 6, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ft)
        DGV1.X_Tasarim_Yukle()
        ' Both combos get the same types: ComboBox1 filters the list, and ComboBox2 sets the type
        ' of the voucher being edited.
        tur_doldur(ComboBox1)
        tur_doldur(ComboBox2)
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>Tarih süzgeci: F3 tarih aralığı penceresi, tarih tuşları, Enter sonraki kutuya.</summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown
        ' After the dialog closes, the key still goes on to KeyDown_DATE.
        If e.KeyCode = Keys.F3 Then
            Dim FRM As New A_FTARIH
            FRM.Form_Adi = Me.Name
            FRM.ShowDialog()
        End If
        KeyDown_DATE(DirectCast(sender, TextBox), e)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Enter moves from TextBox1 to TextBox2 and then to TextBox4, where a further Enter
            ' runs Button2.
            If sender Is TextBox1 Then TextBox2.Focus() Else TextBox4.Focus()
            e.Handled = True
        End If
        KeyPress_DATE(DirectCast(sender, TextBox), e)
    End Sub

    ''' <summary>
    ''' TextBox5 is included, so the voucher date is normalised by tarih_mi before EVRAK_EKLE
    ''' converts it with CDate.
    ''' </summary>
    Private Sub Tarih_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus, TextBox2.LostFocus, TextBox5.LostFocus
        Dim T As TextBox = DirectCast(sender, TextBox)
        T.Text = tarih_mi(T)
    End Sub

    ''' <summary>Yeni fiş: fiş sekmesine geçer, alanlar boşalır, satır listesi boş açılır.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The new-record marker makes the first save or the first line insert the header; the
        ' green colour tells it apart from red for a saved voucher.
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        Yenile("Button3")
        ' This re-enables the fields that EVRAK_EKLE and Button4 lock.
        ComboBox2.Enabled = True : TextBox5.Enabled = True : TextBox7.Enabled = True : Button10.Enabled = True
        TextBox12.Enabled = True : Button12.Enabled = True
        ComboBox2.Focus()
        ' Loading type 0 replaces the previous voucher's rows. EVRAK_EKLE refuses type 0, so this
        ' form never writes a header with it.
        stok_fisi(0, 0)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Button3_Click(sender, e)
    End Sub

    ''' <summary>Fişten listeye dönüş; kaydedilmemiş yeni fişte sorar.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Only an unsaved new voucher asks, since a saved voucher's header and lines are already
        ' written one by one.
        If KKON.Text = X_YENI_KAYIT Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz ? ", "HE") = XL_Hayir Then Exit Sub
        End If
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        stok_fisi(-1, -1453)
        TextBox1.Focus()
    End Sub

    ''' <summary>Kapat.</summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Tag "1" tells FormClosing that CIKART has already been called, so it is not called a
        ' second time.
        Button6.Tag = "1"
        genel.U_YONET.CIKART("Stok Çıkış İşlemleri")
        Me.Dispose()
    End Sub

    Private Sub STOK_ISLEM_C_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Button6.Tag <> "1" Then genel.U_YONET.CIKART("Stok Çıkış İşlemleri")
    End Sub

    ''' <summary>Stok listesi (TextBox6, F3 de açar).</summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim FRM As New STOK_Y
        FRM.ShowDialog()
        ' Only the code and name are set here. Tag is resolved from the code in
        ' TextBox6_LostFocus, which the F3 path calls at once.
        If FRM.KOD <> "" Then TextBox6.Text = FRM.KOD : Label13.Text = FRM.ADI
        FRM.Dispose()
        TextBox6.Focus()
    End Sub

    ''' <summary>Sıradaki fiş numarası (türün sayacı, 10 haneye sıfırla doldurulur); TextBox7'de F3 de verir.</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' The counter is called with 0 here and with 1 in EVRAK_EKLE. Short numbers are
        ' left-padded to 10 digits, so "457" becomes "0000000457", and longer ones are kept as
        ' they are.
        TextBox7.Text = TSAY.MAX_FIS_SC(Val(ComboBox2.SelectedValue & ""), 0)
        If TextBox7.Text.Length < 10 Then TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) & TextBox7.Text
        TextBox8.Focus()
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F3 Then Button10_Click(sender, e)
    End Sub

    ''' <summary>Depo listesi (TextBox12, F3 de açar).</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim Y As New A_YARDIM
        Y.YUKLE("AMBAR_Y")
        Y.ShowDialog()
        ' Tag is taken straight from the dialog. When focus later leaves the box,
        ' TextBox12_LostFocus looks it up again from the code.
        If Y.KOD <> "" Then TextBox12.Text = Y.KOD : TextBox12.Tag = Y.ID : Label21.Text = Y.ADI
        Y.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        ' A typed code that does not resolve to a numeric id leaves Tag at 0, which EVRAK_EKLE
        ' rejects as no depot.
        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12_Click(sender, e)
    End Sub

    ''' <summary>Başlık kutularında Enter sıradaki kutuya geçer (tür, tarih, fiş no, belge no, açıklama, depo, stok).</summary>
    Private Sub Baslik_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox2.KeyPress, TextBox7.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox12.KeyPress
        ' Other keys pass through unchanged. The final Else is reached only by TextBox12, because
        ' every other sender is tested above.
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If sender Is ComboBox1 Then
            TextBox1.Focus()
        ElseIf sender Is ComboBox2 Then
            TextBox5.Focus()
        ElseIf sender Is TextBox7 Then
            TextBox8.Focus()
        ElseIf sender Is TextBox8 Then
            TextBox9.Focus()
        ElseIf sender Is TextBox9 Then
            TextBox12.Focus()
        Else
            TextBox6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fişi kaydet: yeni fişin başlığı eklenir; kayıtlı fişte işlem no, belge no ve açıklama güncellenir
    ''' (muhasebeye aktarılmış fiş değişmez).
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        ' A new voucher only gets its header inserted. The message appears only on success, since
        ' EVRAK_EKLE shows its own warnings.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() Then SORU("Bilgi", "Fiş kaydedildi.", "T")
            Exit Sub
        End If
        Dim TUR As Long = Val(ComboBox2.SelectedValue & ""), ID As Long = Val(K_ID.Text)
        ' With no saved key there is no header to update.
        If ID = 0 Then Exit Sub
        Dim ee As String = ""
        ' When MuhasebeKontrol returns True, the text it put into ee is shown and nothing is
        ' changed.
        If MuhasebeKontrol("stkhmas", TUR, ID, ee, Sozlukde_Bul("Evrak Değiştirilemez", L_LISAN)) Then MKUTU(ee, "T", "Uyarı") : Exit Sub
        ' Only the number, document number, description and modification stamp change; type, date
        ' and depot stay as inserted.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkhmas SET a_kod = @KOD, a_bno = @BNO, a_ack = @ACK, a_muser = @KUL, a_mdate = @BUGUN, a_mtime = @SAAT" &
            " WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID",
            "@KOD", TextBox7.Text, "@BNO", TextBox8.Text, "@ACK", TextBox9.Text, "@KUL", Val(KUL.KOD), "@BUGUN", Now.Date, "@SAAT", Now.ToShortTimeString,
            "@GC", GC, "@TUR", TUR, "@ID", ID)
        ' The total is recomputed so that a_tuttop matches the lines shown.
        Toplam_Hesapla()
        SORU("Bilgi", "Fiş kaydedildi.", "T")
    End Sub

    ''' <summary>
    ''' Seçili satırları fişten çıkarır: satırın miktarı stok ve depo çıkışından geri alınır, satır silinir
    ''' (seri / lot seçilmiş satır silinmez).
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ' A new voucher has no header key yet, so there is nothing to remove.
        If KKON.Text = X_YENI_KAYIT Or DG2.RowCount = 0 Then Exit Sub
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        Dim TUR As Long = Val(ComboBox2.SelectedValue & ""), ID As Long = Val(K_ID.Text)
        Dim ee As String = ""
        If MuhasebeKontrol("stkhmas", TUR, ID, ee, Sozlukde_Bul("Evrak Silinemez", L_LISAN)) Then MKUTU(ee, "T", "Uyarı") : Exit Sub
        Dim SIRALAR As New List(Of Long)
        ' All selected rows are collected. If none is selected, the current row from
        ' X_Secili_Satir is used instead.
        For I As Integer = 0 To DG2.RowCount - 1
            If DG2.Rows(I).Selected Then SIRALAR.Add(DG2.X_NULN(I, "sira"))
        Next
        If SIRALAR.Count = 0 Then SIRALAR.Add(DG2.X_NULN(DG2.X_Secili_Satir, "sira"))
        If MKUTU("Seçilen " & SIRALAR.Count & " adet satır fişden çıkarılacaktır.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Each line is handled on its own: a line with a serial/lot quantity is skipped with a
        ' message, and the loop goes on with the others.
        For Each SIRA As Long In SIRALAR
            Dim PRM As Object() = {"@GC", GC, "@TUR", TUR, "@ID", ID, "@SIRA", SIRA}
            ' stokparti is matched on type, id and line only, without a_gc.
            If NULD(SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(a_cikan) AS M FROM " & KUL.tfrm & "stokparti WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", PRM), 0, "M") <> 0 Then
                MKUTU("Seri Lot Seçimi Yapılmış Stok Silinemez", "T", "Uyarı") : Continue For
            End If
            ' Reversal uses a_stok_id, a_ambar_id and a_mik as stored, not the grid values, so it
            ' undoes exactly what T_Kalem_Ekle posted. It must run before the DELETE, which
            ' removes these rows.
            Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", PRM)
            For S As Integer = 0 To D.Rows.Count - 1
                BG.stok_miktar(NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
                BG.depo_stok_miktar(NULN(D, S, "a_ambar_id"), NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
            Next
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", PRM)
        Next
        ' The grid is reloaded, and Toplam_Hesapla then writes the reduced total to a_tuttop.
        stok_fisi(TUR, ID)
        Toplam_Hesapla()
    End Sub

    ''' <summary>Stok kodu: bulunan stoğun kimliği, adı ve birimleri (BIRIMLER: ad 1-30, çarpan 31-40), fiyat satış fiyatı; F3 stok listesi, Enter miktara geçer.</summary>
    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        ' A code with no match leaves BIRIMLER empty (see below), so Mid returns nothing and the
        ' multiplier falls back to 1 in Satir_Hesapla and T_Kalem_Ekle.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(TextBox6.Text))
        TextBox6.Tag = NULN(T, 0, "a_id")
        Label13.Text = NULA(T, 0, "a_adi")
        BIRIMLER.Items.Clear()
        If T.Rows.Count = 0 Then Exit Sub
        ' The main unit always comes first, with multiplier 1. Yasla pads the name to 30
        ' characters so the multiplier starts at character 31.
        BIRIMLER.Items.Add(Yasla(NULA(T, 0, "a_birim"), 30, "SOL") & "1")
        For Each B As String In {"1", "2"}
            ' A secondary unit is listed only when it has both a name and a nonzero multiplier;
            ' for example, "KOLI" with 12 becomes a second entry.
            If NULA(T, 0, "a_" & B & "birim") <> "" And NULD(T, 0, "a_" & B & "brmcar") <> 0 Then BIRIMLER.Items.Add(Yasla(NULA(T, 0, "a_" & B & "birim"), 30, "SOL") & NULD(T, 0, "a_" & B & "brmcar"))
        Next
        BIRIMLER.SelectedIndex = 0
        ' The price box starts at the stock's sales price, given per unit selected in BIRIMLER.
        TextBox15.Text = Format(NULD(T, 0, "a_sfiyat"), "0.00##")
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        ' LostFocus is called at once so that Tag, name and units follow the pick without waiting
        ' for focus to leave.
        If e.KeyCode = Keys.F3 Then Button7_Click(sender, e) : TextBox6_LostFocus(sender, e)
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox10.Focus() : e.Handled = True
    End Sub

    ''' <summary>Miktar: yalnız sayı; Enter satır ayrıntısını (birim, fiyat, tutar) açar, yeni satır olarak eklenecek.</summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Enter needs a resolved stock. It computes the line, marks it as new with RB_Yeni,
        ' disables the other panels and shows GroupBox5 with focus on the price.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            If Val(TextBox6.Tag & "") = 0 Then SORU("Uyarı", "Stok seçilmemiş.", "T") : TextBox6.Focus() : Exit Sub
            Satir_Hesapla()
            RB_Yeni.Checked = True
            Panel5.Enabled = False : Panel3.Enabled = False : Panel6.Enabled = False
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            TextBox15.Focus()
            Exit Sub
        End If
        ' Other keys go through filtre_s, which decides whether the key is rejected.
        If filtre_s(TextBox10, e.KeyChar) = False Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Price edits in TextBox15 also recompute the line, so the amount follows both quantity and
    ''' price.
    ''' </summary>
    Private Sub TextBox10_Degisti(sender As Object, e As EventArgs) Handles TextBox10.LostFocus, TextBox10.TextChanged, TextBox15.TextChanged
        Satir_Hesapla()
    End Sub

    ''' <summary>Ana birim miktarı = işlem miktarı × birim çarpanı; tutar = işlem miktarı × birim fiyatı.</summary>
    Private Sub Satir_Hesapla()
        Dim IK As Double = Val(Trim(Mid(BIRIMLER.Text, 31, 10)))
        If IK = 0 Then IK = 1
        ' Quantity 3 with multiplier 12 gives 36 base units. The amount uses the price per entered
        ' unit, so 3 × 120 = 360.00, which T_Kalem_Ekle stores as a_tutar.
        TextBox18.Text = Val(V_SIL(TextBox10.Text)) * IK
        TextBox16.Text = Format(Val(V_SIL(TextBox10.Text)) * Val(V_SIL(TextBox15.Text)), "0.00")
    End Sub

    ''' <summary>Fiş tarihi: tarih tuşları, Enter fiş numarasına.</summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        ' KeyPress_DATE sees Enter first, and only then does focus move to the number box.
        If e.KeyChar = ChrW(13) Then TextBox7.Focus() : e.Handled = True
    End Sub

    ''' <summary>Listele: ComboBox1'deki türün TextBox1 - TextBox2 arasındaki çıkış fişleri (işlem no TextBox4 süzer) DGV1'e.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Both dates are checked before CDate converts them below.
        If Not IsDate(TextBox1.Text) Or Not IsDate(TextBox2.Text) Then SORU("Uyarı", "Tarih hatalı.", "T") : TextBox1.Focus() : Exit Sub
        Dim PRM As New List(Of Object) From {"@GC", GC, "@TUR", Val(ComboBox1.SelectedValue & ""), "@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)}
        Dim SQL As String = "SELECT a_tur, a_id, a_tarih, a_kod, a_bno, a_ack, a_tuttop FROM " & KUL.tper & "stkhmas WHERE a_gc = @GC AND a_tur = @TUR AND a_tarih BETWEEN @T1 AND @T2"
        ' The number filter is an exact match on the trimmed a_kod.
        If Trim(TextBox4.Text) <> "" Then SQL &= " AND a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox4.Text)})
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, SQL & " ORDER BY a_tarih, a_id", PRM.ToArray())
        DGV1.Focus()
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress, TextBox11.KeyPress
        ' Enter in TextBox11 also runs the listing.
        If e.KeyChar = ChrW(13) Then e.Handled = True : Button2_Click(sender, e)
    End Sub

    ''' <summary>Düzelt: listede seçili fiş, başlığı ve satırlarıyla fiş sekmesinde açılır (tür, tarih ve depo değişmez).</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If DGV1.CurrentCell Is Nothing Then SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T") : TextBox1.Focus() : Exit Sub
        Dim R As Integer = DGV1.CurrentCell.RowIndex
        ' The header is read again from the database rather than from the list row, so a voucher
        ' deleted since listing is detected below.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_ambar_id FROM " & KUL.tper & "stkhmas WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID",
                                                        "@GC", GC, "@TUR", DGV1.X_NULN(R, "a_tur"), "@ID", DGV1.X_NULN(R, "a_id"))
        If T.Rows.Count = 0 Then SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. (Başka bir kullanıcı silmiş olabilir.)", "T") : TextBox1.Focus() : Exit Sub
        ' The saved type is selected back in ComboBox2 so that the later line and update queries
        ' use it.
        ComboBox2.SelectedValue = T.Rows(0)("a_tur")
        TextBox5.Text = TTAR.KTAR(NULA(T, 0, "a_tarih"))
        TextBox7.Text = NULA(T, 0, "a_kod") : TextBox8.Text = NULA(T, 0, "a_bno") : TextBox9.Text = NULA(T, 0, "a_ack")
        TextBox12.Tag = NULN(T, 0, "a_ambar_id")
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", NULN(T, 0, "a_ambar_id"))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", NULN(T, 0, "a_ambar_id"))
        K_ID.Text = NULN(T, 0, "a_id")
        ' With the saved-record marker set, new lines append to this voucher and saving updates
        ' its header.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        ' The same fields are locked as in EVRAK_EKLE, because existing lines depend on them.
        ComboBox2.Enabled = False : TextBox5.Enabled = False : TextBox12.Enabled = False : Button12.Enabled = False
        Kalem_Temizle()
        stok_fisi(NULN(T, 0, "a_tur"), NULN(T, 0, "a_id"))
        Toplam_Hesapla()
        TextBox8.Focus()
    End Sub

    ''' <summary>Sil: listede seçili fiş silinir; satırlarının miktarı stoktan ve depodan geri alınır (seri / lot girilmiş fiş silinmez).</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If DGV1.CurrentCell Is Nothing Then SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        Dim TUR As Long = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_tur"), ID As Long = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")
        Dim ee As String = ""
        If genel.MuhasebeKontrol("stkhmas", TUR, ID, ee, Sozlukde_Bul("Evrak Silinemez", L_LISAN)) Then MKUTU(ee, "T", "Uyarı") : Exit Sub
        Dim PRM As Object() = {"@GC", GC, "@TUR", TUR, "@ID", ID}
        ' Here the serial/lot check covers all lines of the voucher, so any single such line
        ' blocks the whole delete.
        If NULD(SqlServer.Veritabani.Tablo(B_SQL, "SELECT SUM(a_cikan) AS M FROM " & KUL.tfrm & "stokparti WHERE a_tur = @TUR AND a_id = @ID", PRM), 0, "M") <> 0 Then
            MKUTU("Seri Lot Girilmiş Stok Silinemez", "T", "Uyarı") : Exit Sub
        End If
        If MKUTU("Seçilen fiş silinecektir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Every line's stored quantity is reversed before deleting. Lines are deleted before the
        ' header.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
        For S As Integer = 0 To D.Rows.Count - 1
            BG.stok_miktar(NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
            BG.depo_stok_miktar(NULN(D, S, "a_ambar_id"), NULN(D, S, "a_stok_id"), NULD(D, S, "a_mik"), GC & "-")
        Next
        For Each TB As String In {"stkhdet", "stkhmas"}
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & TB & " WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", PRM)
        Next
        ' The list is rebuilt so the deleted voucher disappears from DGV1.
        Button2_Click(sender, e)
    End Sub

    ''' <summary>Ek notlar: kayıtlı fişin notları (EK_NOTLAR, işlem no ve kayıt no ile), irsaliyelerdeki gibi.</summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' A new voucher has no K_ID, and EK_NOTLAR needs one to attach the notes to.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim EKN As New EK_NOTLAR()
        EKN.TextBox7.Text = TextBox7.Text
        ' The number goes in Text and the key in Tag, and likewise the type name and its id, so
        ' EK_NOTLAR can read the notes before it is shown.
        EKN.TextBox7.Tag = K_ID.Text
        EKN.FTUR.Text = ComboBox2.Text
        EKN.FTUR.Tag = ComboBox2.SelectedValue & ""
        EKN.not_oku()
        EKN.ShowDialog()
        TextBox7.Focus()
    End Sub

    ''' <summary>Stok kodunun etiketine tıklanınca, kutunun yanındaki düğme gibi stok listesi açılır.</summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        ' The label opens the same stock list as Button7.
        Button7_Click(sender, e)
    End Sub

End Class
