' Runs a purchase invoice form. On load it builds the invoice list columns and the filter and
' header combos, then opens a blank invoice. The buttons start a new invoice (with process and
' document numbers), open one for editing, or pick the supplier and warehouse, whose ids are kept
' in the code boxes' Tag. Each grid line is written to stkgdet as soon as it holds a stock, and a
' new invoice is first saved through EVRAK_EKLE. Approval and its withdrawal call belge_kaydet,
' belge_yansit and stok_yansit with 1 or 0, and Button7.Enabled tells which direction the next
' click takes.
Imports eyaz
Imports eyaz.eyazdll4

' Event handlers of the purchase invoice, as on the sales invoice
' (FATURA_SAT: its load, new, edit and process-number buttons, customer and warehouse boxes, line
' grid) on the purchase tables stkgmas/stkgdet and this form's own controls.
Partial Public Class FATURA_AL

    '---------------------------------------------------------------- the form

    Private Sub FATURA_AL_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Parameter 059 sets BASAMAK, with 14 when the parameter is empty; Val reads only the
        ' leading digits, so a non-numeric value gives 0.
        BASAMAK = If(Parametre(-1, "059") = "", 14, CInt(Val(Parametre(-1, "059"))))
        Ozellik_Yukle("T-SET", Me)
        Me.Location = New Point(0, 0)
        Grid1_Yukle()
        Dim fnt As New Font("Arial", 8, FontStyle.Bold)
        ' The columns of the invoice list that Button2 fills (as on the sales invoice).
        Dim k As Integer = 0
        ' Each entry is caption, field name and width, and k is the column index in this order;
        ' the id columns (a_tur, a_id, c_id) get width 0.
        For Each c As String() In New String()() {
                New String() {"Evrak Türü", "a_tur", "0"}, New String() {"Evrak Id", "a_id", "0"}, New String() {"İşlem No", "a_kod", "100"},
                New String() {"Belge No", "a_bno", "100"}, New String() {"Tarih", "a_tarih", "100"}, New String() {"Cari İd", "c_id", "0"},
                New String() {"Ch.Kodu", "c_kod", "100"}, New String() {"Ch.Adı", "c_adi", "150"}, New String() {"Tutar", "a_tuttop", "100"},
                New String() {"Tahsilat Tutarı", "a_tahtut", "100"}, New String() {"Kdv Tutar", "a_kdvtop", "100"}, New String() {"Belge Türü", "Belge_Tur", "100"},
                New String() {"Evrak Açıklaması", "a_ack", "150"}, New String() {"Fatura Cari Adı", "a_fcari", "150"}, New String() {"Şube Adı", "a_subeadi", "150"},
                New String() {"Ekleyen Kullanıcı", "Kul_Adi", "150"}, New String() {"Fatura Grubu", "a_fattur", "100"}, New String() {"Döviz Türü", "a_dovadi", "100"}}
            ' Only the three amount fields are numeric: they get the default "0", the "##,##0.#0"
            ' format and the value 4, a_tarih gets "dd.MM.yyyy", and every other column stays
            ' plain text; for "a_tuttop" sayi is True, for "c_kod" it is False.
            Dim sayi As Boolean = c(1) = "a_tuttop" Or c(1) = "a_tahtut" Or c(1) = "a_kdvtop"
            DGV1.X_Kolon_Ekle("T", k, c(0), c(1), CInt(c(2)), 200, If(sayi, "0", ""), If(sayi, "##,##0.#0", If(c(1) = "a_tarih", "dd.MM.yyyy", "")), If(sayi, 4, 0), True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, fnt)
            k += 1
        Next
        DGV1.X_Tasarim_Yukle()

        ' The list's date range comes from the filter saved under this form's Name (slots 1 and
        ' 2), while the two other date boxes start at TTAR.TARIH.
        TbTarih1.TextBox1.Text = TARIH_FILTE_OKU(1, Name)
        TbTarih2.TextBox1.Text = TARIH_FILTE_OKU(2, Name)
        TbTarih3.TextBox1.Text = TTAR.TARIH
        TbTarih4.TextBox1.Text = TTAR.TARIH
        ComboBox13.Items.Clear()
        For Each s As String In New String() {"Yazıcı", "Ekran", "Grafik", "Grafik Özel", "Kullanıcı Tanımlı"}
            ComboBox13.Items.Add(Sozlukde_Bul(s, L_LISAN))
        Next
        ComboBox13.SelectedIndex = 0
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu) : ComboBox3.Items.Add(XL_ONAYLI) : ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0
        CB_Tarih.Items.Clear()
        For Each s As String In New String() {"Kayıt Tarihi", "Ekleme Tarihi", "Güncellenme Tarihi"}
            CB_Tarih.Items.Add(Sozlukde_Bul(s, L_LISAN))
        Next
        CB_Tarih.SelectedIndex = 0

        Grid2_Olustur()
        tur_doldur(ComboBox2)
        ' CbMs1 lists the maxid rows whose a_tur is SGFAT, keyed by a_id and shown by a_adi.
        CbMs1.Ekle_Data(SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = N'SGFAT' ORDER BY a_adi", "T", False, False, False), "a_id", "a_adi", True)
        faturatur_doldur()
        ' The invoice's currency (a_did), as the sales invoice fills its own.
        dov_doldur(ComboBox17)
        H_Combo_Doldur()
        ' Warehouses and users of the list filters, each with an "all" entry of id 0.
        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi", "T", True, True, True)
        ' The added first row has id 0 and the text XL_Tumu, so the "all" choice of the warehouse
        ' filter carries the value 0.
        DT.Rows.InsertAt(DT.NewRow(), 0) : DT.Rows(0)("a_id") = 0 : DT.Rows(0)("a_adi") = XL_Tumu
        ' DisplayMember and ValueMember are set before DataSource, so the combo binds to the right
        ' fields from the start.
        D_Combo.DisplayMember = "a_adi" : D_Combo.ValueMember = "a_id" : D_Combo.DataSource = DT
        K_Combo.Items.Clear() : K_Combo.Items.Add(XL_Tumu)
        Dim KT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM tbl_user ORDER BY a_adi", "T", False, False, False)
        For i As Integer = 0 To KT.Rows.Count - 1
            ' The user id sits from character 200 on, where Button2 reads it.
            K_Combo.Items.Add(Yasla(NULA(KT, i, "a_adi"), 199, "SOL") & NULN(KT, i, "a_id"))
        Next
        K_Combo.SelectedIndex = 0
        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        ' The staff of the invoice: an empty first item, then each active name padded to 200
        ' characters with its id after it (as the sales invoice's Personel_doldur).
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("")
        Dim PT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "personel WHERE a_statu = @S ORDER BY a_adi", "@S", XL_Aktif)
        For i As Integer = 0 To PT.Rows.Count - 1
            ' Names here are padded to 200 characters and not 199 as in K_Combo, so the id in
            ' ComboBox4 begins one character later.
            ComboBox4.Items.Add(Yasla(NULA(PT, i, "a_adi"), 200, "SOL") & NULN(PT, i, "a_id"))
        Next
        ComboBox4.SelectedIndex = 0
        ' The order panel's directions (those of Siparis_Yetki, given orders first) and the order and offer panels'
        ' filters, as the sales invoice fills its own.
        ComboBox15.Items.Clear()
        ' Items go in the order of the checks, so with both rights index 0 is "Verilen"; with
        ' neither right the combo stays empty, and the guard below leaves it with no selection.
        If genel.Siparis_Yetki.Contains("34") Then ComboBox15.Items.Add(Sozlukde_Bul("Verilen", L_LISAN))
        If genel.Siparis_Yetki.Contains("33") Then ComboBox15.Items.Add(Sozlukde_Bul("Alınan", L_LISAN))
        If ComboBox15.Items.Count <> 0 Then ComboBox15.SelectedIndex = 0
        For Each C As ComboBox In {ComboBox5, ComboBox24}
            C.Items.Clear()
            For Each s As String In New String() {"Stok bazında", "Cari bazında", "Stok + Cari bazında"}
                C.Items.Add(Sozlukde_Bul(s, L_LISAN))
            Next
            C.SelectedIndex = 0
        Next
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Alınan", L_LISAN)) : ComboBox1.Items.Add(Sozlukde_Bul("Verilen", L_LISAN))
        ComboBox1.SelectedIndex = 0

        ' Rights and language are applied only after every combo is filled, and yeni_belge("Load")
        ' comes last, so the blank invoice opens on fully loaded lists.
        KULLANICI_DE_YETKI()
        Lisan_Yukle("T-SET", Me)
        HOK6_Yukle()
        yeni_belge("Load")
    End Sub

    '---------------------------------------------------------------- list and header buttons

    ''' <summary>"Ekle": a new invoice of the type chosen in ComboBox2.</summary>
    Public Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        ' ComboBox2 is filled by tur_doldur on load; without any type, SelectedValue below would
        ' be Nothing.
        If ComboBox2.Items.Count <= 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            Exit Sub
        End If
        ' KKON.Text equal to X_YENI_KAYIT is the new-record marker that Button10, the grid
        ' handlers and the approval compare against.
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        yeni_belge("Button3")
        ' FTUR is set again after yeni_belge("Button3"), so whatever that call leaves in it is
        ' overwritten with the ComboBox2 choice.
        FTUR.Text = ComboBox2.Text
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        Button7.Enabled = True
        BFis_Kaydet.Enabled = True
        ' The tabs switch only while TAB_IZIN allows it (TabControl1_Selecting), as belge_duzelt does.
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        ' A new invoice starts on the user's own branch.
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        stok_fisi(-1, -1)
        KULLANICI_DE_YETKI()
        ' The first click fetches a new process number, the second fills the document number.
        Button10.PerformClick()
        Button10.PerformClick()
        TextBox8.Focus()
    End Sub

    ''' <summary>"F5": the next process number, and on a new invoice the next document number.</summary>
    Public Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        ' A process number is fetched only when the box is empty; otherwise the click just moves
        ' focus to the document number.
        If Trim(TextBox7.Text) = "" Then
            IslemNoGetir(0)
        Else
            TextBox8.Focus()
        End If
        ' On a new record every click refills the document number from X_Belge_No for the chosen
        ' type, e.g. FTUR.Tag "12" gives X_Belge_No(12), and the process number becomes editable.
        If KKON.Text = X_YENI_KAYIT Then
            TextBox8.Text = X_Belge_No(CLng(Val(FTUR.Tag)))
            TextBox7.ReadOnly = False
        End If
    End Sub

    ''' <summary>"Düzelt": the invoice chosen in the list is opened for editing.</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Approval is enabled after belge_duzelt, whatever that call leaves on the button.
        belge_duzelt()
        BFis_Kaydet.Enabled = True
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        BFis_Kaydet.Enabled = True
        ' Approval is enabled before yeni_belge runs, and the caller passes its own name as the
        ' tag.
        yeni_belge("Button11")
    End Sub

    ''' <summary>The "..." beside the supplier code: the customer list (F3 on the code box).</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim D_TB As New CARI_Y
        D_TB.ShowDialog()
        ' An empty KOD means no customer was chosen, and the box keeps its code; LostFocus is
        ' called directly, so the id, the name and the supplier checks update even though focus
        ' never left the box.
        If D_TB.KOD <> "" Then
            TextBox19.Text = D_TB.KOD
            TextBox19_LostFocus(sender, e)
        End If
        ' The dialog is disposed only after its KOD has been read.
        D_TB.Dispose()
        TextBox19.Focus()
    End Sub

    ''' <summary>The "..." beside the warehouse code: the warehouse list.</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim YR As New A_YARDIM
        ' The shared help list is loaded with the warehouse list "AMBAR_Y" before it is shown.
        YR.YUKLE("AMBAR_Y")
        YR.ShowDialog()
        If YR.KOD <> "" Then
            TextBox12.Text = YR.KOD
            TextBox12_LostFocus(sender, e)
        End If
        YR.Dispose()
        TextBox12.Focus()
    End Sub

    ''' <summary>The supplier's id and name follow the typed code.</summary>
    Public Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        ' Onceki keeps the previous id, so Cari_Ack_Kontrol and UYARI_KONTROL run only when the
        ' code resolves to a different non-zero id: retyping the code of id 15 over id 15 runs
        ' nothing, while changing to id 22 runs both checks with 22.
        Dim Onceki As Long = Val(TextBox19.Tag)
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox19.Text)
        If Val(TextBox19.Tag) <> Onceki AndAlso Val(TextBox19.Tag) <> 0 Then Cari_Ack_Kontrol(Val(TextBox19.Tag)) : UYARI_KONTROL(Val(TextBox19.Tag))
    End Sub

    ''' <summary>The warehouse id and name follow the typed code.</summary>
    Public Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        ' Unlike the supplier box, the warehouse box runs no checks; it only refreshes the id in
        ' Tag and the name in Label21.
        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then Button14.PerformClick()
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12.PerformClick()
    End Sub

    '---------------------------------------------------------------- the lines grid

    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        ' A disabled Button7 marks an approved invoice, so its lines cannot be picked or changed.
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        ' Only the stock code column opens the stock picker.
        If XGrid1.GridView1.FocusedColumn.Name <> "skod" Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            ' A new invoice is saved first, so the chosen line has an invoice id to belong to; if
            ' saving fails, nothing is picked.
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        F_STOK.ShowDialog()
        ' Writing skod raises CellValueChanged, and that handler fills the rest of the row through
        ' Kalem_Doldur.
        If F_STOK.Tag = "SEC" Then XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", F_STOK.KOD)
    End Sub

    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SW stops this handler from re-entering: every SetRowCellValue below raises it again.
        If SW Then Exit Sub
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        ' A negative row handle is treated as row 0.
        Dim SATIR As Integer = e.RowHandle
        If SATIR < 0 Then SATIR = 0
        SW = True
        If e.Column.Name = "skod" Then
            ' SW is cleared before leaving, otherwise every later edit would be ignored.
            If Not Kalem_Doldur(SATIR, XGrid1.X_NULA(SATIR, "skod")) Then SW = False : Exit Sub
        End If
        ' A changed currency code sets the row's currency id from tbl_doviz and its rate for that
        ' id on the invoice date in TextBox5.
        If e.Column.Name = "sdovadi" Then
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", XGrid1.X_NULA(SATIR, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", doviz_kuru(XGrid1.X_NULN(SATIR, "sdovtur"), TextBox5.Text))
        End If
        ' Only rows that hold a stock id are recalculated and saved. The line is calculated before
        ' the totals and before Kalem_Yaz, because Kalem_Yaz stores the computed columns such as
        ' tut_kdv and tut_top.
        If XGrid1.X_NULN(SATIR, "sid") <> 0 Then
            T_KALEM_HESAPLA(SATIR, "H", e.Column.Name)
            T_TOPLAM_HESAPLA()
            Kalem_Yaz(SATIR)
        End If
        SW = False
    End Sub

    ''' <summary>
    ''' Fills grid row SATIR from the stock card of code KOD (its purchase price and VAT) when the
    ''' row holds another stock or none; a new invoice is saved first. False when nothing is found.
    ''' </summary>
    Private Function Kalem_Doldur(ByVal SATIR As Integer, ByVal KOD As String) As Boolean
        ' An empty or unknown code puts back the code of the stock the row already holds (its
        ' sid); SW is set by the caller, so this write does not re-enter.
        If Trim(KOD) = "" OrElse Not ST_KART.BUL(KOD) Then
            SORU("Dikkat", "Stok kaydı bulunamadı.", "T")
            XGrid1.GridView1.SetRowCellValue(SATIR, "skod", VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", XGrid1.X_NULN(SATIR, "sid")))
            Return False
        End If
        ' Retyping the code of the stock already in the row returns True without refilling, so
        ' prices and discounts entered by hand stay; e.g. a row with sid 40 and the code of stock
        ' 40 is left as is.
        If XGrid1.X_NULN(SATIR, "sid") = Val(ST_KART.SKART.S00_id) Then Return True
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Return False
        End If
        ' The price lookup is run on the purchase side for this type, supplier, date and stock
        ' card; its RET_Fiyat and RET_Isk1 become the unit price and first discount below.
        Dim PrF As New X_Fiyat_Bilgi
        PrF.Fil_AL_SAT = "AL"
        PrF.Fil_Tur = Val(FTUR.Tag)
        PrF.Fil_Cari_Id = Val(TextBox19.Tag)
        PrF.Fil_Cari_Kod = TextBox19.Text
        PrF.Fil_Isl_Tarih = TextBox5.Text
        PrF.Fil_STB = ST_KART
        PrF.X_Fiyat_Getir()
        With XGrid1.GridView1
            .SetRowCellValue(SATIR, "sid", ST_KART.SKART.S00_id)
            .SetRowCellValue(SATIR, "skod", ST_KART.SKART.S01_kod)
            .SetRowCellValue(SATIR, "sadi", ST_KART.SKART.S02_adi)
            .SetRowCellValue(SATIR, "sack", ST_KART.SKART.S02_adi)
            .SetRowCellValue(SATIR, "sbrm", ST_KART.SKART.S03_birim)
            .SetRowCellValue(SATIR, "sabirim", ST_KART.SKART.S03_birim)
            ' A newly filled row starts at unit multiplier 1, unit quantity 1, currency id 0 and
            ' rate 1.
            .SetRowCellValue(SATIR, "sbrmcarp", 1)
            .SetRowCellValue(SATIR, "sbrmmik", 1)
            .SetRowCellValue(SATIR, "sbrmfiy", PrF.RET_Fiyat)
            .SetRowCellValue(SATIR, "skdvo", Val(ST_KART.SKART.S08_sakdvor))
            .SetRowCellValue(SATIR, "sisko", PrF.RET_Isk1)
            .SetRowCellValue(SATIR, "sdovtur", 0)
            .SetRowCellValue(SATIR, "sdovkur", 1)
            .SetRowCellValue(SATIR, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            ' The row takes the header warehouse, and itur and ino tie it to this invoice's type
            ' and id.
            .SetRowCellValue(SATIR, "a_ambar_id", Val(TextBox12.Tag))
            .SetRowCellValue(SATIR, "a_ambar_adi", Label21.Text)
            .SetRowCellValue(SATIR, "itur", Val(FTUR.Tag))
            .SetRowCellValue(SATIR, "ino", Val(K_ID.Text))
        End With
        Return True
    End Function

    ''' <summary>
    ''' Writes grid row SATIR to its stkgdet line: a row without a line number gets the next one and
    ''' is added, the others are rewritten.
    ''' </summary>
    Private Sub Kalem_Yaz(ByVal SATIR As Integer)
        Dim S As String
        If XGrid1.X_NULN(SATIR, "sira") = 0 Then
            Dim SIRA As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EBID FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "EBID") + 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkgdet (a_tur, a_id, a_sira, a_fattur, a_fatid) VALUES (@TUR, @ID, @SIRA, @TUR, @ID)",
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", SIRA)
            ' The new number goes into both sira and sirano, and later writes find the line by
            ' sira.
            XGrid1.GridView1.SetRowCellValue(SATIR, "sira", SIRA)
            XGrid1.GridView1.SetRowCellValue(SATIR, "sirano", SIRA)
        End If
        ' Every write leaves the line with a_bloke and a_kesin at 0.
        S = "UPDATE " & KUL.tper & "stkgdet SET"
        S &= " a_sirano = @SIRANO, a_tarih = @TARIH, a_cari_id = @CARI, a_stok_id = @STOK, a_ambar_id = @AMBAR,"
        S &= " a_mik = @MIK, a_brmfiy = @BRMFIY, a_kdv = @KDV, a_kdvtut = @KDVTUT,"
        S &= " a_isk = @ISK, a_isk1 = @ISK1, a_isk2 = @ISK2, a_isk3 = @ISK3, a_isk4 = @ISK4, a_isk5 = @ISK5, a_isktut = @ISKTUT,"
        S &= " a_tutar = @TUTAR, a_ack = @ACK, a_indirim = @INDIRIM, a_gsisko = @GSISKO, a_gsiskt = @GSISKT, a_did = @DID, a_dtut = @DTUT, a_dkur = @DKUR,"
        S &= " a_sbrm = @SBRM, a_sbrmcrp = @SBRMCRP, a_sbrmmik = @SBRMMIK, a_sbrmfiy = @SBRMFIY,"
        S &= " a_otv = @OTV, a_otvtut = @OTVTUT, a_oivy = @OIVY, a_oivt = @OIVT, a_bloke = 0, a_kesin = 0"
        S &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA"
        With XGrid1
            ' Some stored fields come from differently named columns: a_brmfiy from sfiyat,
            ' a_tutar from tut_top, a_sbrm from sabirim and a_did from sdovtur.
            Global.SqlServer.Veritabani.Calistir(B_SQL, S,
                "@SIRANO", .X_NULN(SATIR, "sirano"), "@TARIH", Tarih_Prm(TextBox5.Text), "@CARI", Val(TextBox19.Tag),
                "@STOK", .X_NULN(SATIR, "sid"), "@AMBAR", .X_NULN(SATIR, "a_ambar_id"),
                "@MIK", .X_NULD(SATIR, "smik"), "@BRMFIY", .X_NULD(SATIR, "sfiyat"), "@KDV", .X_NULD(SATIR, "skdvo"), "@KDVTUT", .X_NULD(SATIR, "tut_kdv"),
                "@ISK", .X_NULD(SATIR, "sisko"), "@ISK1", .X_NULD(SATIR, "sisko1"), "@ISK2", .X_NULD(SATIR, "sisko2"),
                "@ISK3", .X_NULD(SATIR, "sisko3"), "@ISK4", .X_NULD(SATIR, "sisko4"), "@ISK5", .X_NULD(SATIR, "sisko5"), "@ISKTUT", .X_NULD(SATIR, "tut_isk"),
                "@TUTAR", .X_NULD(SATIR, "tut_top"), "@ACK", .X_NULA(SATIR, "sack"), "@INDIRIM", .X_NULD(SATIR, "a_indirim"),
                "@GSISKO", .X_NULD(SATIR, "a_gsisko"), "@GSISKT", .X_NULD(SATIR, "a_gsiskt"),
                "@DID", .X_NULN(SATIR, "sdovtur"), "@DTUT", .X_NULD(SATIR, "sdovtut"), "@DKUR", .X_NULD(SATIR, "sdovkur"),
                "@SBRM", .X_NULA(SATIR, "sabirim"), "@SBRMCRP", .X_NULD(SATIR, "sbrmcarp"), "@SBRMMIK", .X_NULD(SATIR, "sbrmmik"), "@SBRMFIY", .X_NULD(SATIR, "sbrmfiy"),
                "@OTV", .X_NULD(SATIR, "otvy"), "@OTVTUT", .X_NULD(SATIR, "otvt"), "@OIVY", .X_NULD(SATIR, "oivy"), "@OIVT", .X_NULD(SATIR, "oivt"),
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", .X_NULN(SATIR, "sira"))
        End With
    End Sub

    Private Sub XGrid1_Resize(sender As Object, e As EventArgs) Handles XGrid1.Resize
        ' The unit combo sits over a cell, so it is hidden when the grid changes.
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_LeftCoordChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_LeftCoordChanged
        ' The unit combo is hidden for the same reason when the grid scrolls sideways.
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_TopRowChanged(sender As Object, e As EventArgs) Handles XGrid1.XGrid_TopRowChanged
        ' The unit combo is also hidden when the grid scrolls vertically.
        BIRIMLER.Visible = False
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        ' A single click opens the cell editor, so typing needs no second click.
        XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>Ins adds a line at the end of the grid, unless the last one is still empty.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        ' Ins does nothing on an approved invoice, and any other key is left to the grid.
        If e.KeyCode <> Keys.Insert Or Button7.Enabled = False Then Exit Sub
        e.Handled = True
        ' When the last row still has no stock id, Ins adds no second blank row.
        If XGrid1.Rows.Count > 0 AndAlso XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") = 0 Then Exit Sub
        XGrid1.GridView1.AddNewRow()
        ' The new row gets focus in the stock code column, so typing goes straight into the code.
        XGrid1.GridView1.FocusedRowHandle = XGrid1.Rows.Count - 1
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

    '---------------------------------------------------------------- approval

    ''' <summary>
    ''' Approves the saved purchase invoice (as the sales invoice's BFis_Kaydet): the document becomes
    ''' final, the supplier account is posted and the stock comes in. Button7 disabled marks an approved
    ''' invoice: then the approval is withdrawn and the same postings are reversed.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        Dim x As String
        Dim dt As New DataTable
        Dim i64 As Int64
        Dim sbr64 As Int64 = 0
        Dim mik64 As Int64 = 0
        Dim sat As Int32 = 0
        Dim dip_msaj As String = ""
        Dim E_Msg As String = ""

        ' The process number check and the line checks below apply both to approving and to
        ' withdrawing an approval.
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' When parameter 098 is 1, CariIslemKontrol on the supplier and type can stop the
        ' approval.
        If Val(Parametre(-1, "098")) = 1 Then
            If CariIslemKontrol(Val(TextBox19.Tag), Val(FTUR.Tag)) = False Then Exit Sub
        End If

        ' A coded line with quantity 0 stops at once. Negative quantities and prices on coded
        ' lines are only counted: lines with smik 5, -2 and 3 give mik64 = 1, which blocks only
        ' when parameter 106 is 1 (and sbr64 only under 105).
        For i64 = 0 To XGrid1.Rows.Count - 1
            If NULD(XGrid1, i64, "smik") = 0 And NULA(XGrid1, i64, "skod") <> "" Then
                SORU("Uyarı", Sozlukde_Bul("Evrakta miktarı olmayan ürünler var.", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
            If NULD(XGrid1, i64, "sfiyat") < 0 And NULA(XGrid1, i64, "skod") <> "" Then sbr64 += 1
            If NULD(XGrid1, i64, "smik") < 0 And NULA(XGrid1, i64, "skod") <> "" Then mik64 += 1
        Next
        If Val(Parametre(-1, "106")) = 1 And mik64 <> 0 Then
            SORU("Uyarı", Sozlukde_Bul("Evrakta Negatif miktarı olan ", L_LISAN) & mik64 & Sozlukde_Bul(" adet ürün vardır. ", L_LISAN), "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Val(Parametre(-1, "105")) = 1 And sbr64 <> 0 Then
            SORU("Uyarı", Sozlukde_Bul("Evrakta Negatif fiyatı olan ", L_LISAN) & sbr64 & Sozlukde_Bul(" adet ürün var. ", L_LISAN), "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' A disabled Button7 means the invoice is already approved, so this click withdraws the
        ' approval.
        If Button7.Enabled = False Then
            '>>>>>> ONAY IPTAL
            If Onay_Silebilirmi(Me) = False Then TextBox7.Focus() : Exit Sub

            ' When parameter 108 is non-zero, the accounting document of stkhmas for this invoice
            ' is removed first, and a failed removal stops the withdrawal with its message.
            If Val(Parametre(-1, "108")) <> 0 Then
                If genel.MuhasebeEvrakSil("stkhmas", Val(FTUR.Tag), Val(K_ID.Text), E_Msg, Sozlukde_Bul("Evrak Onayı İptal Edilemez", L_LISAN)) = False Then
                    MKUTU(E_Msg, "T", "Uyarı")
                    Exit Sub
                End If
            End If
            ' If MuhasebeKontrol still reports an accounting record, the withdrawal stops with its
            ' message.
            If genel.MuhasebeKontrol("stkhmas", Val(FTUR.Tag), Val(K_ID.Text), E_Msg, Sozlukde_Bul("Evrak Onayı İptal Edilemez", L_LISAN)) = True Then
                MKUTU(E_Msg, "T", "Uyarı")
                Exit Sub
            End If

            ' The withdrawal is logged with the header fields and totals as they stand before
            ' anything is reversed.
            Dim alat As String = ""
            alat &= "Tür Id        : " & Val(FTUR.Tag) & vbCrLf
            alat &= "Tür Adı       : " & FTUR.Text & vbCrLf
            alat &= "Kayıt Id      : " & K_ID.Text & vbCrLf
            alat &= "İşlem No      : " & TextBox7.Text & vbCrLf
            alat &= "Belge Nosu    : " & TextBox8.Text & vbCrLf
            alat &= "İşlem Tarihi  : " & TextBox5.Text & vbCrLf
            alat &= "İrsaliye No   : " & TextBox3.Text & vbCrLf
            alat &= "İrsaliye Tar. : " & TextBox6.Text & vbCrLf
            alat &= "Vade Tar.     : " & TextBox16.Text & vbCrLf
            alat &= "Cari Kodu     : " & TextBox19.Text & vbCrLf
            alat &= "Cari Adı      : " & Label27.Text & vbCrLf
            alat &= "Depo Kodu     : " & TextBox12.Text & vbCrLf
            alat &= "Depo Adı      : " & Label21.Text & vbCrLf
            alat &= "Fatura Grubu  : " & ComboBox6.Text & vbCrLf
            alat &= "Fatura Satır S: " & L_SATSAY.Text & vbCrLf
            alat &= "Fatura Açıklam: " & TextBox9.Text & vbCrLf
            alat &= " * Gen İskont : " & TextBox20.Text & vbCrLf
            alat &= " * Ötv Toplam : " & Label51.Text & vbCrLf
            alat &= " * Öiv Toplam : " & Label26.Text & vbCrLf
            alat &= " * Kdv Toplam : " & Label12.Text & vbCrLf
            alat &= " * İsk Toplam : " & Label17.Text & vbCrLf
            alat &= " * Gen Toplam : " & Label5.Text & vbCrLf
            Sil_Log("Alış Faturası", XL_ONAYIPTAL, CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)), TextBox7.Text, TextBox8.Text, FTUR.Text, alat)

            ' Reversed in the order they are posted below, passing 0 instead of 1.
            Call belge_kaydet(0)
            Call belge_yansit(0)
            Call stok_yansit(0)

            ' Linked payment records are checked only after the postings are reversed, so their
            ' presence gives a warning and does not stop the withdrawal.
            x = "SELECT a_ftur, a_fid FROM " & KUL.tper & "faturakapat WHERE a_ftur = @TUR AND a_fid = @ID"
            dt = Global.SqlServer.Veritabani.Tablo(B_SQL, x, "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))
            If dt.Rows.Count <> 0 Then MKUTU("Belgeyi Bağlı Ödeme Hareketleri Vardır!!!" & vbCrLf & "Evraklar Silinemeyecektir.", "T", "Uyarı")
            BFis_Kaydet.Text = XL_ONAYLA

            ' Editing is unlocked again, but TextBox7 stays read-only.
            TextBox12.Enabled = True
            TextBox19.Enabled = True
            TextBox8.Enabled = True
            TextBox20.Enabled = True
            Button7.Enabled = True
            Button10.Enabled = True
            Button12.Enabled = True
            Button14.Enabled = True
            CB_IS_SUBE.Enabled = True
            TextBox7.ReadOnly = True
            TextBox7.Focus()
            XGrid1.GridView1.OptionsBehavior.Editable = True
        Else
            '>>>>>> ONAY
            If KUL.PRM_BelgeOnay = XL_Hayir Then
                SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                Exit Sub
            End If

            ' The user right is checked first, then the document number, and then the supplier and
            ' warehouse codes.
            If Trim(TextBox8.Text) = "" Then
                SORU("Uyarı", "Belge numarası boş olamaz.", "T")
                TextBox8.Focus()
                Exit Sub
            End If

            ' The ids are looked up again from the typed codes rather than taken from Tag, so a
            ' code typed without leaving the box still resolves; an id of 0 means the code was not
            ' found.
            TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
            If Val(TextBox19.Tag) = 0 Then
                SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T")
                TextBox19.Focus() : Exit Sub
            End If
            TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
            If Val(TextBox12.Tag) = 0 Then
                SORU("Bilgi", "Depo Kodu Hatalı", "T")
                TextBox12.Focus() : Exit Sub
            End If

            ' When MaliDonemKontrolPrm is 1, the invoice date must pass MaliDonemKontrol.
            If MaliDonemKontrolPrm = 1 Then
                If MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
            End If

            ' Label5 holds the formatted grand total, which V_SIL clears before Val; a total of 0
            ' needs the user's confirmation.
            If Val(V_SIL(Label5.Text)) = 0 Then
                If SORU("Uyarı", "Tutarı Sıfır (0) olan belgeyi onaylamak istiyormusunuz ? ", "HE") = XL_Hayir Then
                    TextBox9.Focus()
                    Exit Sub
                End If
            End If

            ' Depo_Guncelle runs before the level and lot checks.
            Call Depo_Guncelle()

            ' Stock comes in, so the lines are checked against the maximum level (as the purchase
            ' waybill does) and the lots entered must add up to each line's quantity.
            For i64 = 0 To XGrid1.Rows.Count - 1
                ' MMSEV marks each row over the maximum with 1 and resets the others to 0; sat
                ' counts the marked rows.
                If Stok_Min_Max(NULN(XGrid1, i64, "a_ambar_id"), NULN(XGrid1, i64, "sid"), NULD(XGrid1, i64, "smik"), "Max") = True Then
                    sat += 1
                    XGrid1.GridView1.SetRowCellValue(i64, "MMSEV", 1)
                Else
                    XGrid1.GridView1.SetRowCellValue(i64, "MMSEV", 0)
                End If
                ' For a row whose a_selo is non-zero, the a_giren lots of this line must add up to
                ' its quantity: smik 10 with lots of 6 and 3 gives GTOP 9, so the code is listed
                ' and the row selected.
                If NULN(XGrid1, i64, "a_selo") <> 0 Then
                    x = "SELECT SUM(a_giren) AS GTOP, SUM(a_cikan) AS CTOP FROM " & KUL.tfrm & "stokparti"
                    x &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA AND a_stok_id = @STOK"
                    dt = Global.SqlServer.Veritabani.Tablo(B_SQL, x, "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", NULN(XGrid1, i64, "sira"), "@STOK", NULN(XGrid1, i64, "sid"))
                    If NULD(dt, 0, "GTOP") <> NULD(XGrid1, i64, "smik") Then
                        dip_msaj &= "Kod : " & NULA(XGrid1, i64, "skod") & " Lot Adet :" & NULD(dt, 0, "GTOP") & vbCrLf
                        XGrid1.GridView1.SelectRow(i64)
                    End If
                End If
            Next
            ' A lot mismatch always stops the approval, and only then is the maximum level asked
            ' about, which the user may accept.
            If dip_msaj <> "" Then
                MKUTU("Lot Uyumsuzluğu" & vbCrLf & dip_msaj, "T", "Uyarı")
                Exit Sub
            End If
            If sat <> 0 Then
                If SORU("Uyarı", "Maksimum Seviye Üzerine Çıkan Stoklar Var.  Devam Etmek İstiyor musunzuz?", "HE") = XL_Hayir Then
                    TextBox8.Focus()
                    Exit Sub
                End If
            End If

            ' Posting order: document, supplier account, stock.
            Call belge_kaydet(1)
            Call belge_yansit(1)
            Call stok_yansit(1)

            ' The button now offers withdrawal, and the disabled Button7 is the marker the next
            ' click reads.
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False
            TextBox19.Enabled = False
            TextBox8.Enabled = False
            Button14.Enabled = False
            TextBox12.Enabled = False
            Button12.Enabled = False
            TextBox7.ReadOnly = True
            Button10.Enabled = False
            TextBox20.Enabled = False
            CB_IS_SUBE.Enabled = False

            ' If the user's a_otoyedek is XL_Evet, MenuItem17 is clicked after each approval.
            dt = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_otoyedek FROM tbl_user WHERE a_id = @ID", "@ID", Val(KUL.KOD))
            If NULA(dt, 0, "a_otoyedek") = XL_Evet Then MenuItem17.PerformClick()

            XGrid1.GridView1.OptionsBehavior.Editable = False
            ' With sg1 checked, a blank invoice opens right after approval, and the grid is made
            ' editable again for it.
            If sg1.Checked = True Then
                Call yeni_belge("BFis_Kaydet")
                XGrid1.GridView1.OptionsBehavior.Editable = True
            End If
            TextBox7.Focus()
        End If
        ' Rights are reapplied after both directions, but not after the early exits above.
        Call KULLANICI_DE_YETKI()
    End Sub

    ''' <summary>
    ''' Posts the invoice's supplier-account entry when kesin is 1 and removes it when kesin is 0 (as
    ''' the sales invoice's belge_yansit, with the purchase signs): a purchase credits the supplier
    ''' (A), the purchase return (20) debits it (B), the proforma (19) posts nothing.
    ''' </summary>
    Public Sub belge_yansit(ByVal kesin As Int64)
        Dim kay As New TERS_ISLEM
        Dim yon As String = "A"
        ' The proforma type 19 leaves at once, so it neither adds nor removes any account entry.
        If Val(FTUR.Tag) = 19 Then Exit Sub
        If Val(FTUR.Tag) = 20 Then yon = "B"

        kay.T03_T_ID = Val(TextBox19.Tag)
        kay.T04_ISLEM_NO = TextBox7.Text
        kay.T05_BELGE_NO = TextBox8.Text
        kay.T06_REF_ID = Val(TextBox19.Tag)
        kay.T07_TARIH = TextBox5.Text
        kay.T08_ACK = TextBox9.Text
        ' The entry amount is the grand total from Label5, and the customer is both the account
        ' and the reference.
        kay.T09_MEBLA = Val(V_SIL(Label5.Text))
        kay.T10_YER = "FATURA"
        kay.T11_YER_ID = K_ID.Text
        kay.T12_YER_TUR = Val(FTUR.Tag)
        kay.T13_TIP = "FATURA"
        kay.T14_VTARIH = TextBox16.Text
        ' The currency comes from ComboBox17 and the foreign total from Label75. With no foreign
        ' total, the entry is local: id 0, amount equal to the total, rate 1. Otherwise the rate
        ' is total divided by the foreign total, e.g. 3400 and 100 give 34.
        kay.T15_D_ID = Val(ComboBox17.SelectedValue)
        kay.T16_D_TUT = Val(V_SIL(Label75.Text))
        If kay.T16_D_TUT = 0 Then
            kay.T15_D_ID = 0
            kay.T16_D_TUT = kay.T09_MEBLA
            kay.T17_D_KUR = 1
        Else
            kay.T17_D_KUR = kay.T09_MEBLA / kay.T16_D_TUT
        End If
        kay.T18_SUBE_ID = Val(CB_IS_SUBE.SelectedValue)

        ' Only 1 posts and only 0 removes; any other value of kesin builds the entry and does
        ' nothing with it.
        If kesin = 1 Then
            ' The balance is updated only when the entry was added, with direction A or B and "+".
            If kay.EKLE(Val(FTUR.Tag)) = True Then
                BG.cari_guncelle(Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), yon & "+")
            Else
                SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Eklenemedi.", "T")
            End If
        End If
        If kesin = 0 Then
            ' Removal goes by type and Val(K_ID.Tag), and only on success is the same total taken
            ' back with "-".
            If kay.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) = True Then
                BG.cari_guncelle(Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), yon & "-")
            Else
                SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Silinemedi.", "T")
            End If
        End If
    End Sub

End Class
