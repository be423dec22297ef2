' Drives the offer form's two faces: the list of offers, and one opened offer with its lines. Load
' sets up the list grid's columns and the filter, print, type and state combos. Button2 builds a
' parameterized query on Teklifmas from those filters into DGV1. belge_duzelt copies the chosen
' row's header into the boxes, loads the lines through stok_fisi and switches to the second tab.
' Button7, Button3, Button8 and Button5 save, start, close and delete an offer, and the grid
' handlers send each edited line to T_kalem_ekle or T_kalem_duzelt. The shared SW flag keeps the
' code's own cell writes from firing those handlers again, and many editing handlers check
' Button7.Enabled before allowing a change.
Imports eyaz
Imports eyaz.eyazdll4

' Event handlers and members of the offer form, as on its twins, the
' offer revision screen (TEKLIFLER_R: tur_doldur, durum_doldur, the list and belge_duzelt, on
' Teklifmas instead of TeklifRmas) and the order form (SIPARIS: load, buttons, customer and lines).
Partial Public Class TEKLIFLER

    ''' <summary>The print kinds of the offer and its revisions (ComboBox8), as the print picks the layout by them.</summary>
    Friend Shared ReadOnly BASKI_TURLERI As String() = {"Standart", "Özel", "Özel İsk.", "Özel KDVsiz", "Özel KDVsiz İsk.", "Dövizli", "Dövizli İsk.", "Grafik", "Kullanıcı Tanımlı", "Kare Barkod"}

    ''' <summary>The form's constructor: its layout (InitializeComponent) is built here, as the other document forms' constructors do.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub TEKLIFLER_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form is pinned to the top-left corner. The list's date range comes from this form's
        ' two saved filter dates, and the delivery date box starts at today.
        Me.Location = New Point(0, 0)
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)
        TextBox3.Text = TTAR.TARIH()
        Grid1_Yukle()

        Dim Lb As New Font("Arial", 8, FontStyle.Bold)
        ' a_tur and a_id must stay among the list's columns: Teklif_Kopyala, belge_duzelt and
        ' Button5 read the chosen offer's type and id from them by name.
        DGV1.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, , , 0, True, True, Color.WhiteSmoke, Color.Blue, , Lb)
        DGV1.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, , , 0, True, True, Color.WhiteSmoke, Color.Blue, , Lb)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem No", "a_kod", 100, 20, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 3, "Belge No", "a_bno", 100, 20, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 4, "Tarih", "a_tarih", 100, 20, , "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 5, "Ch.Kodu", "c_kod", 100, 20, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 6, "Ch.Adı", "c_adi", 150, 200, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 7, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        ' The Onay column shows a_kesin, which Button2 can narrow to 1 or to null/0 through
        ' ComboBox3.
        DGV1.X_Kolon_Ekle("CH", 8, "Onay", "a_kesin", 60, 20, , , 32, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 9, "Durum", "DurumAdi", 120, 100, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 10, "Açıklama", "Aciklama", 150, 200, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Kolon_Ekle("T", 11, "Şube Adı", "a_subeadi", 150, 200, , , 0, True, True, Color.WhiteSmoke, Color.DimGray, , Lb)
        DGV1.X_Tasarim_Yukle()

        ComboBox3.Items.Clear()
        ' Button2 compares ComboBox3's text with XL_ONAYLI and XL_ONAYSIZ. Any other text, XL_Tumu
        ' included, adds no confirmation condition.
        ComboBox3.Items.Add(XL_Tumu) : ComboBox3.Items.Add(XL_ONAYLI) : ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0
        ComboBox5.Items.Clear()
        ComboBox5.Items.Add(Sozlukde_Bul("Stok bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Cari bazında", L_LISAN))
        ComboBox5.Items.Add(Sozlukde_Bul("Stok + Cari bazında", L_LISAN))
        ComboBox5.SelectedIndex = 0
        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Teklifteki cariden alınan", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Tüm carilerden alınan", L_LISAN))
        ComboBox4.SelectedIndex = 0
        ComboBox9.Items.Clear()
        ComboBox9.Items.Add(Sozlukde_Bul("Alış Faturaları", L_LISAN))
        ComboBox9.Items.Add(Sozlukde_Bul("Satış Faturaları", L_LISAN))
        ComboBox9.SelectedIndex = 0
        ComboBox10.Items.Clear()
        ComboBox10.Items.Add(Sozlukde_Bul("Alınan Siparişler", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Verilen Siparişler", L_LISAN))
        ComboBox10.SelectedIndex = 0
        ComboBox8.Items.Clear()
        ' ComboBox8 takes BASKI_TURLERI in order, each name passed through the dictionary, so an
        ' item's index equals its position in that array.
        For Each T As String In TEKLIFLER.BASKI_TURLERI
            ComboBox8.Items.Add(Sozlukde_Bul(T, L_LISAN))
        Next
        ComboBox8.SelectedIndex = 0
        ComboBox11.Items.Clear()
        ComboBox11.Items.Add(Sozlukde_Bul("Alış Fat.", L_LISAN))
        ComboBox11.Items.Add(Sozlukde_Bul("Alış Fiş.", L_LISAN))
        ComboBox11.Items.Add(Sozlukde_Bul("Satış Fat.", L_LISAN))
        ComboBox11.Items.Add(Sozlukde_Bul("Satış Fiş.", L_LISAN))
        ComboBox11.Items.Add(Sozlukde_Bul("Alınan Sip.", L_LISAN))
        ComboBox11.Items.Add(Sozlukde_Bul("Verilen Sip.", L_LISAN))
        ComboBox11.SelectedIndex = 0

        ' Both type combos get the two offer types: ComboBox1 drives the list query and ComboBox2
        ' the type of a new offer (Button3). ComboBox6 gets the extra "all" row with id 0, which
        ' Button2 treats as no state filter. ComboBox7 holds the state of the opened offer.
        tur_doldur(ComboBox1)
        tur_doldur(ComboBox2)
        durum_doldur(ComboBox6, True)
        durum_doldur(ComboBox7, False)
        DOVIZ_DOLDUR(ComboBox23)

        ' The warehouse filter gets a row with id "0" appended after the warehouses sorted by
        ' name, and that last row is selected. Button2 adds no warehouse condition while the value
        ' is 0.
        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi", "T", False, False)
        DT.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        D_Combo.ValueMember = "a_id"
        D_Combo.DisplayMember = "a_adi"
        D_Combo.DataSource = DT
        D_Combo.SelectedIndex = D_Combo.Items.Count - 1

        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        ' "Satış Personeli": the active staff after an empty choice (0), as the order form fills its own.
        LCD_doldur(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "personel WHERE a_statu = @STATU ORDER BY a_adi", "@STATU", XL_Aktif), "a_id", "a_adi", ComboBox14, 0, "")
        ' TAB_IZIN stays False except around the tab switches made on purpose: belge_duzelt,
        ' Button3 and Button8 set it True only for their own SelectedTab change.
        TAB_IZIN = False
        KULLANICI_DE_YETKI()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The offer types: 38 and 39 of maxid.</summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        ' Only rows 38 and 39 of maxid are listed. 38 is handled as the received/purchase offer
        ' and 39 as the given/sales offer, as in ComboBox23's rate side and TEKLIF_BUL's
        ' ComboBox16.
        LCD_doldur(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tper & "maxid WHERE a_id = 38 OR a_id = 39 ORDER BY a_adi"), "a_id", "a_adi", cb)
    End Sub

    ''' <summary>The offer states (Tekdur); Sabit adds "all offers" with id 0 first, for the list filter.</summary>
    Public Sub durum_doldur(ByRef cb As ComboBox, ByVal Sabit As Boolean)
        ' The states are copied into a new two-column string table so the optional "all" row with
        ' id "0" can come first. Ids and names are trimmed on the way.
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "Tekdur ORDER BY a_adi")
        Dim DTT As New DataTable
        DTT.Columns.Add("a_id", GetType(String))
        DTT.Columns.Add("a_adi", GetType(String))
        If Sabit Then DTT.Rows.Add("0", Sozlukde_Bul("Tüm Teklifler", L_LISAN))
        For i As Integer = 0 To DT.Rows.Count - 1
            DTT.Rows.Add(Trim(NULA(DT, i, "a_id")), Trim(NULA(DT, i, "a_adi")))
        Next
        ' DisplayMember and ValueMember are set before DataSource, so the combo binds to the right
        ' columns at once.
        cb.DisplayMember = "a_adi"
        cb.ValueMember = "a_id"
        cb.DataSource = DTT
    End Sub

    Public Sub DOVIZ_DOLDUR(ByRef CB As ComboBox)
        ' Currencies come from tbl_doviz without the company prefix, in id order. ComboBox23's
        ' SelectedIndexChanged turns the chosen id into a rate.
        LCD_doldur(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod FROM tbl_doviz ORDER BY a_id"), "a_id", "a_kod", CB)
    End Sub

    Public Sub toplam_bul_liste()
        ' Sums a_tuttop over every listed row into Label32. The "#" digits drop leading zeros, so
        ' 1234.5 shows with two decimals and an empty list shows only ".00" with the culture's
        ' separator.
        Dim T As Double = 0
        For i As Integer = 0 To DGV1.Rows.Count - 1
            T += NULD(DGV1, i, "a_tuttop")
        Next
        Label32.Text = Format(T, "###,###.00")
    End Sub

    ''' <summary>Bul: the offers of ComboBox1's type between the dates (or by date of delivery), with the list filters.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' With no offer type loaded there is nothing to query, so focus goes back to the start
        ' date.
        If ComboBox1.Items.Count <= 0 Then TextBox1.Focus() : Exit Sub
        Dim M As String = KUL.tfrm & "Teklifmas"
        ' Parameters are collected as name, value pairs in one flat list, in the order they are
        ' added, and passed to Tablo as one array.
        Dim PRM As New List(Of Object) From {"@TUR", CLng(Val(ComboBox1.SelectedValue & ""))}
        ' RadioButton1 switches from the offer date to the delivery date (a_teslim) for three
        ' things at once: the filter, the a_tarih column shown and the ordering.
        Dim TARIH As String = If(RadioButton1.Checked, "M.a_teslim", "M.a_tarih")
        ' Left joins keep offers whose customer, branch or state row is missing; those name
        ' columns then come back null.
        Dim SQL As String = "SELECT M.a_tur, M.a_id, M.a_kod, M.a_bno, " & TARIH & " AS a_tarih, C.a_kod AS c_kod, C.a_adi AS c_adi, M.a_tuttop, M.a_kesin, M.a_durum," &
            " D.a_adi AS DurumAdi, M.a_ack AS Aciklama, S.a_adi AS a_subeadi FROM " & M & " AS M" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON M.a_cari_id = C.a_id LEFT OUTER JOIN " & KUL.tfrm & "sube AS S ON M.a_sube_id = S.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "Tekdur AS D ON M.a_durum = D.a_id WHERE M.a_tur = @TUR"
        ' A non-zero number in TextBox38 selects one offer by its id and skips every other filter,
        ' dates included. For example, 125 lists only offer 125 of the chosen type. Val reads the
        ' box's leading digits, which is why SimpleButton8 empties it after using it as the
        ' revision reason.
        If Val(Trim(TextBox38.Text)) <> 0 Then
            SQL &= " AND M.a_id = @ID" : PRM.AddRange({"@ID", CLng(Val(TextBox38.Text))})
        Else
            ' Otherwise both date boxes must parse with CDate; tarih_mi normalizes them when they
            ' lose focus. BETWEEN includes both ends of the range.
            SQL &= " AND " & TARIH & " BETWEEN @T1 AND @T2" : PRM.AddRange({"@T1", CDate(TextBox1.Text), "@T2", CDate(TextBox2.Text)})
            ' ComboBox6's value 0 is the "Tüm Teklifler" row and means no state filter.
            If Val(ComboBox6.SelectedValue & "") <> 0 Then SQL &= " AND M.a_durum = @DURUM" : PRM.AddRange({"@DURUM", CLng(Val(ComboBox6.SelectedValue & ""))})
            If ComboBox3.Text = XL_ONAYLI Then SQL &= " AND M.a_kesin = 1"
            ' ISNULL counts offers whose a_kesin is null as unconfirmed.
            If ComboBox3.Text = XL_ONAYSIZ Then SQL &= " AND ISNULL(M.a_kesin, 0) = 0"
            ' Offer number, document number and customer code are exact matches after trimming,
            ' not partial ones.
            If Trim(TextBox4.Text) <> "" Then SQL &= " AND M.a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox4.Text)})
            If Trim(TextBox11.Text) <> "" Then SQL &= " AND M.a_bno = @BNO" : PRM.AddRange({"@BNO", Trim(TextBox11.Text)})
            If Trim(TextBox14.Text) <> "" Then SQL &= " AND C.a_kod = @CKOD" : PRM.AddRange({"@CKOD", Trim(TextBox14.Text)})
            If Val(D_Combo.SelectedValue & "") <> 0 Then SQL &= " AND M.a_ambar_id = @AMBAR" : PRM.AddRange({"@AMBAR", CLng(Val(D_Combo.SelectedValue & ""))})
            Dim L As New List(Of String)
            ' Each selected branch id gets its own parameter @S0, @S1 and so on. A selection of
            ' "3,7" gives IN (@S0, @S1) with values 3 and 7. Empty pieces from the split are
            ' skipped.
            For Each P As String In CbM_Sube.X_Secilenler("ID").Split(","c)
                If Trim(P) = "" Then Continue For
                L.Add("@S" & L.Count) : PRM.AddRange({"@S" & (L.Count - 1), CLng(Val(P))})
            Next
            ' Offers without a branch are listed in both cases; when no branch is selected, only
            ' those are listed.
            If L.Count = 0 Then
                SQL &= " AND M.a_sube_id IS NULL"
            Else
                SQL &= " AND (M.a_sube_id IN (" & String.Join(", ", L) & ") OR M.a_sube_id IS NULL)"
            End If
        End If
        ' a_id breaks ties between offers of the same date, so their order does not change between
        ' searches.
        SQL &= " ORDER BY " & TARIH & ", M.a_id"
        FARE(Me, 1)
        ' The query's rows replace the list's data source, and the total is then summed from the
        ' new rows.
        DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray())
        FARE(Me, 0)
        toplam_bul_liste()
        DGV1.Focus()
    End Sub

    ''' <summary>Opens the offer chosen in the list (header from Teklifmas, lines through stok_fisi).</summary>
    Public Sub belge_duzelt()
        Dim F_TUR, FID, KESIN As Long
        ' Reading the focused row throws when no cell is focused, and that error becomes the "no
        ' record chosen" warning.
        Try
            F_TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            FID = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
            KESIN = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_kesin")
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        ' A zero type or id, as read from an empty cell, ends here without a message.
        If F_TUR = 0 Or FID = 0 Then Exit Sub
        ' The offer is locked for this form before it is read, and nothing opens when the lock is
        ' refused. Button8 calls Belge_Ac with the same form name, type and id when leaving the
        ' offer.
        If Belge_Kilitle("TEKLIFLER", F_TUR, FID, 0) = False Then Exit Sub
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", F_TUR, "@ID", FID)
        ' An offer deleted since the list was read leaves the form unchanged.
        If DT.Rows.Count = 0 Then Exit Sub

        ' The confirmation flag from the list row sets the button text and which boxes can be
        ' edited, by the same steps as Onay_Durumu.
        BFis_Kaydet.Text = If(KESIN <> 0, XL_ONAYIPTAL, XL_ONAYLA)
        Button7.Enabled = (KESIN = 0)
        For Each C As Control In {TextBox20, TextBox7, TextBox19, TextBox12, ComboBox7, Button10, Button14, Button12}
            C.Enabled = (KESIN = 0)
        Next
        ' FTUR.Tag holds the numeric type that every later query on this offer reads; FTUR.Text
        ' only shows its name.
        FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", F_TUR)
        FTUR.Tag = F_TUR
        CB_IS_SUBE.SelectedValue = NULN(DT, 0, "a_sube_id")
        L_FLISTE.Tag = NULN(DT, 0, "a_fl_id")
        L_FLISTE.Text = VT_BILGI(KUL.tfrm & "flistem", "a_id", "a_adi", NULN(DT, 0, "a_fl_id"))
        TextBox5.Text = TTAR.KTAR(NULA(DT, 0, "a_tarih"))
        TextBox3.Text = TTAR.KTAR(NULA(DT, 0, "a_teslim"))
        TextBox7.Text = NULA(DT, 0, "a_kod")
        TextBox8.Text = NULA(DT, 0, "a_bno")
        TextBox9.Text = NULA(DT, 0, "a_ack")
        TextBox15.Text = NULA(DT, 0, "a_ustyazi")
        ' The customer and warehouse ids go into the boxes' Tag, and the codes and names are
        ' looked up again from those ids, so a card renamed since shows its current code.
        TextBox19.Tag = NULA(DT, 0, "a_cari_id")
        TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
        TextBox12.Tag = NULA(DT, 0, "a_ambar_id")
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
        ' K_ID keeps the offer id. Together with FTUR.Tag it is the key used by the lines, the
        ' extra notes, the documents and the revisions.
        K_ID.Text = NULA(DT, 0, "a_id")
        K_ID.Tag = K_ID.Text
        TextBox16.Text = NULA(DT, 0, "a_is_odesek") : TextBox17.Text = NULA(DT, 0, "a_is_sevsek")
        TextBox18.Text = NULA(DT, 0, "a_is_ambsek") : TextBox21.Text = NULA(DT, 0, "a_is_naksek")
        ' The offer's own customer details and the intermediary and principal company details go
        ' into the boxes of the GroupBox6 and GroupBox8 panels.
        TextBox25.Text = NULA(DT, 0, "a_fcari") : TextBox24.Text = NULA(DT, 0, "a_fadres1") : TextBox23.Text = NULA(DT, 0, "a_fadres2")
        TextBox22.Text = NULA(DT, 0, "a_fvno") : TextBox13.Text = NULA(DT, 0, "a_fvda")
        TextBox26.Text = NULA(DT, 0, "a_asfcari") : TextBox27.Text = NULA(DT, 0, "a_asftelefon") : TextBox28.Text = NULA(DT, 0, "a_asfadres1")
        TextBox29.Text = NULA(DT, 0, "a_asfadres2") : TextBox30.Text = NULA(DT, 0, "a_asfvno") : TextBox31.Text = NULA(DT, 0, "a_asfvda")
        TextBox32.Text = NULA(DT, 0, "a_arfcari") : TextBox33.Text = NULA(DT, 0, "a_arftelefon") : TextBox34.Text = NULA(DT, 0, "a_arfadres1")
        TextBox35.Text = NULA(DT, 0, "a_arfadres2") : TextBox36.Text = NULA(DT, 0, "a_arfvno") : TextBox37.Text = NULA(DT, 0, "a_arfvda")
        KDVT_OR.Text = NULD(DT, 0, "a_kdvtevora")
        KDVT_TUT.Text = NULD(DT, 0, "a_kdvtevtut")
        ' The general discount rate is shown formatted. TextBox20's focus handlers pass it through
        ' V_SIL on entry and format it the same way on exit.
        TextBox20.Text = Format(NULD(DT, 0, "a_giskonto"), "##,##0.#0######")
        ' A stored state or currency that no longer exists in the combos must not stop the offer
        ' from opening, so the errors of these two assignments are swallowed.
        Try
            ComboBox7.SelectedValue = NULA(DT, 0, "a_durum")
            ComboBox23.SelectedValue = NULN(DT, 0, "a_did")
        Catch ex As Exception
        End Try
        ' A stored rate of 0 is shown as 1, the same floor ComboBox23 and Tsayi1 keep.
        Tsayi1.TextBox1.Text = If(NULD(DT, 0, "a_dkur") = 0, 1, NULD(DT, 0, "a_dkur"))
        Label70.Text = Format(NULD(DT, 0, "a_dtut"), "##,###.#0")

        ' stok_fisi fills the lines grid for this type and id.
        stok_fisi(F_TUR, FID)
        ' KKON now marks an existing record. Several handlers compare it with X_YENI_KAYIT to
        ' decide whether the offer has to be saved before a line, note or document can be
        ' attached.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' Totals are computed from the freshly loaded lines, and the user's rights are applied.
        ' The grid's and the branch combo's editability are then set from the confirmation flag.
        T_TOPLAM_HESAPLA()
        KULLANICI_DE_YETKI()
        XGrid1.GridView1.OptionsBehavior.Editable = (KESIN = 0)
        CB_IS_SUBE.Enabled = (KESIN = 0)
        TextBox7.Focus()
    End Sub

    '---------------------------------------------------------------- buttons

    ''' <summary>Ekle: a new offer of ComboBox2's type.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Without offer types no new offer can be started.
        If ComboBox2.Items.Count = 0 Then SORU("Uyarı", "Belge türleri bulunamıyor", "T") : TextBox1.Focus() : Exit Sub
        FTUR.Text = ComboBox2.Text
        ' The type id is stored as trimmed text; every query reads it back through Val.
        FTUR.Tag = Trim(ComboBox2.SelectedValue.ToString)
        yeni_belge()
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        TAB_IZIN = False
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' A new offer starts in the user's default warehouse, with the delivery date equal to the
        ' offer date.
        TextBox12.Tag = KUL.ID_DEPO
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO)
        TextBox3.Text = TextBox5.Text
        ' The first state is preselected when any states exist.
        If ComboBox7.Items.Count > 0 Then ComboBox7.SelectedIndex = 0
        ' Button10 numbers only an empty process number box, so a number is drawn here only when
        ' yeni_belge left the box empty.
        Button10_Click(sender, e)
        TextBox8.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        belge_duzelt()
    End Sub

    ''' <summary>İncele: the chosen offer opened read-only.</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' belge_duzelt sets Button7 from the offer's flag, so disabling has to come after it.
        ' Handlers that check Button7.Enabled then refuse changes, and confirming is turned off as
        ' well.
        belge_duzelt()
        Button7.Enabled = False
        BFis_Kaydet.Enabled = False
    End Sub

    ''' <summary>Kaydet: the customer, warehouse and process number are checked before anything is written.</summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The typed codes are resolved to ids right before saving, so a Tag left stale by a box
        ' that never lost focus is not used. An id of 0 means no card matches the code.
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        If Val(TextBox19.Tag) = 0 Then SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T") : TextBox19.Focus() : Exit Sub
        TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
        If Val(TextBox12.Tag) = 0 Then SORU("Bilgi", "Depo Kodu Hatalı", "T") : TextBox12.Focus() : Exit Sub
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "İşlem nosu boş olamaz.", "T") : TextBox7.Focus() : Exit Sub
        ' Passing 0 saves the offer as unconfirmed; BFis_Kaydet passes 1 to confirm it.
        belge_kaydet(0)
    End Sub

    ''' <summary>F5 beside the process number: the next free offer number.</summary>
    Public Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' A number already in the box is kept, and F5 on a filled box just moves on to the
        ' document number.
        If Trim(TextBox7.Text) <> "" Then TextBox8.Focus() : Exit Sub
        ' The next number is the highest id of this type plus 1, or 1 when there is none, padded
        ' to 10 digits: 57 becomes 0000000057. Teklif_Kopyala numbers copies by the same rule.
        Dim NO As Long = CLng(Val(NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT ISNULL(MAX(a_id), 0) + 1 AS YID FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR", "@TUR", Val(FTUR.Tag)), 0, "YID")))
        TextBox7.Text = NO.ToString.PadLeft(10, "0"c)
        ' Only a new offer gets a fresh document number; an opened one keeps its own.
        If KKON.Text = X_YENI_KAYIT Then TextBox8.Text = X_Belge_No(CLng(Val(FTUR.Tag)))
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Clearing the screen asks for confirmation only on an unsaved new offer.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        yeni_belge()
        Button10_Click(sender, e)
    End Sub

    ''' <summary>Kapat: back from the offer to the list, which is read again.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Leaving asks for confirmation only when the screen is still marked new but already
        ' carries an offer id.
        If KKON.Text = X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            If SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE") = XL_Hayir Then TextBox9.Focus() : Exit Sub
        End If
        Belge_Ac("TEKLIFLER", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TAB_IZIN = False
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        ' The list is read again so that changes made in the offer show up.
        Button2_Click(sender, e)
    End Sub

    ''' <summary>Sil: the offer chosen in the list, when it is not confirmed and not in use.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The user's right to delete is checked before anything is read.
        If Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        If DGV1.Rows.Count = 0 Then SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        Dim TUR As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_tur")
        Dim ID As Long = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        If TUR = 0 Or ID = 0 Then Exit Sub
        ' The confirmation flag is read from the table, not from the list, because the list may be
        ' older than the record.
        Dim MAS As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kesin FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        If MAS.Rows.Count = 0 Then SORU("Uyarı", "Silinmek istenilen belge bulunamıyor. Başka bir kullanıcı silmiş olabilir.", "T") : Exit Sub
        If NULN(MAS, 0, "a_kesin") = 1 Then SORU("Uyarı", "Onaylanmış bir kayıt silinemez. Önce onayı kaldırmalısınız.", "T") : Exit Sub
        ' An offer that another user has open is not deleted.
        If Belge_Kilitli_mi("TEKLIFLER", TUR, ID, 0) Then SORU("Uyarı", "Başkaları tarafından kullanılan bir belgeyi silemezsiniz.", "T") : Exit Sub
        If SORU("Dikkat", DGV1.X_NULA(DGV1.X_Secili_Satir, "a_kod") & " nolu teklif silinecek. Emin misiniz?", "HE") = XL_Hayir Then Exit Sub
        ' Rows are deleted child first: the lines' properties, then the lines, then the header
        ' they belong to.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "Teklifdetoz WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "Teklifdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        Button2_Click(sender, e)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        U_YONET.CIKART("Teklif Takibi")
        Me.Dispose()
    End Sub

    Private Sub TEKLIFLER_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing while an offer is open is cancelled and turned into Kapat, which returns to the
        ' list; closing again from the list then closes the form.
        If GroupBox1.Visible = True Then
            e.Cancel = True
            Button8.PerformClick()
        Else
            U_YONET.CIKART("Teklif Takibi")
        End If
    End Sub

    '---------------------------------------------------------------- header boxes

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim D_TB As New CARI_Y
        ' A code picked from the customer list goes into the box and through TextBox19_LostFocus.
        ' The id, the name and the customer checks then follow as if the code had been typed.
        D_TB.ShowDialog()
        If D_TB.KOD <> "" Then
            TextBox19.Text = D_TB.KOD
            TextBox19_LostFocus(sender, e)
        End If
        D_TB.Dispose()
        TextBox19.Focus()
    End Sub

    Public Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        ' The customer checks (Cari_Ack_Kontrol, UYARI_KONTROL) run only when the id changes to a
        ' known customer. Leaving the box twice with the same code runs them once.
        Dim Onceki As Long = Val(TextBox19.Tag)
        TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
        Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox19.Text)
        If Val(TextBox19.Tag) <> Onceki AndAlso Val(TextBox19.Tag) <> 0 Then Cari_Ack_Kontrol(Val(TextBox19.Tag)) : UYARI_KONTROL(Val(TextBox19.Tag))
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F3 Then Button14.PerformClick()
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress
        ' Enter is swallowed and moves on to the warehouse box.
        If e.KeyChar = Chr(13) Then e.Handled = True : TextBox12.Focus()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim AMY As New A_YARDIM
        ' The warehouse picker returns code, id and name together, so no lookup follows.
        AMY.YUKLE("AMBAR_Y")
        AMY.ShowDialog()
        If AMY.KOD <> "" Then
            TextBox12.Text = AMY.KOD
            TextBox12.Tag = AMY.ID
            Label21.Text = AMY.ADI
        End If
        AMY.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F3 Then Button12.PerformClick()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        ' On leaving the box, the typed code is looked up for the warehouse id and name.
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    ''' <summary>Customer code of the search panel: F3 lists the customers, leaving it shows the name.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim FORM As New CARI_Y
        FORM.ShowDialog()
        If FORM.KOD <> "" Then
            TextBox14.Tag = FORM.ID
            TextBox14.Text = FORM.KOD
            Label9.Text = FORM.ADI
        End If
        FORM.Dispose()
        TextBox14.Focus()
    End Sub

    Private Sub TextBox14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F3 Then Button1.PerformClick()
    End Sub

    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles TextBox14.LostFocus
        TextBox14.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox14.Text))
        Label9.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox14.Text)
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        ' F5 in the process number box asks for the next free number.
        If e.KeyCode = Keys.F5 Then Button10_Click(sender, e)
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        ' The date boxes share KeyDown_DATE and KeyPress_DATE, and tarih_mi normalizes their text
        ' when they lose focus.
        KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
        ' Enter after the offer date moves to the customer code.
        If e.KeyChar = Chr(13) Then TextBox19.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        KeyDown_DATE(TextBox1, e)
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        TextBox1.Text = tarih_mi(TextBox1)
    End Sub

    Private Sub TextBox2_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyDown
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus
        TextBox2.Text = tarih_mi(TextBox2)
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' On a confirmed or read-only offer no key reaches the discount box; otherwise filtre_s
        ' decides which characters pass.
        If Button7.Enabled = False Then e.Handled = True : Exit Sub
        If filtre_s(TextBox20, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        ' A double click opens the chosen offer, as Düzelt does.
        Button4_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        ' In the list, Enter opens the chosen offer and Insert starts a new one.
        Select Case e.KeyCode
            Case Keys.Enter
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)
        End Select
    End Sub

    '---------------------------------------------------------------- the lines grid

    ''' <summary>The stock list for the focused line (a new offer is saved first); several picks become lines.</summary>
    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        ' Confirmed or read-only offers refuse the stock list.
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        ' Only the stock code column's button opens the stock list.
        If XGrid1.GridView1.FocusedColumn.Name <> "skod" Then Exit Sub
        ' Lines with a_reftip "A" and package lines (DPK, SPK) keep their stock.
        If XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftip") = "A" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "DPK" Or XGrid1.X_NULA(XGrid1.Sec_Sat, "a_reftur") = "SPK" Then Exit Sub
        ' A line needs a saved offer to belong to, so EVRAK_EKLE writes a new offer first; if that
        ' fails, nothing is picked.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        genel.F_STOK.ShowDialog()
        ' Tag "SEC" marks a choice. With more than one row selected, each becomes its own line
        ' through Secilenleri_Ekle. A single pick is written into the code cell and reaches
        ' XGrid1_XGrid_CellValueChanged like a typed code.
        If genel.F_STOK.Tag = "SEC" Then
            If genel.F_STOK.DGV1.SelectedRowsCount > 1 Then
                Secilenleri_Ekle(genel.F_STOK.DGV1)
            Else
                XGrid1.GridView1.SetRowCellValue(XGrid1.CurrentCell.RowIndex, "skod", genel.F_STOK.KOD)
            End If
        End If
    End Sub

    ''' <summary>A code typed on an empty line adds the item (saving a new offer first); other edits recalculate and save the line.</summary>
    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' SW is raised around the code's own writes into cells, so those writes do not come back
        ' here as user edits.
        If SW = True Then Exit Sub
        ' A quantity of 0 or less is replaced by the value the cell had when it got focus
        ' (eskiMik): 5 overtyped with -2 goes back to 5. SW is not raised, so that write-back
        ' passes through this handler again.
        If e.Column.Name = "sbrmmik" And XGrid1.X_NULD(e.RowHandle, "sbrmmik") <= 0 Then
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, e.Column, eskiMik)
            Exit Sub
        End If
        Dim SATIR As Integer = Math.Max(e.RowHandle, 0)
        Dim KOD As String = XGrid1.X_NULA(SATIR, "skod")
        ' Nothing is recalculated on a confirmed or read-only offer; only the quantity check above
        ' still runs.
        If Button7.Enabled = False Then Exit Sub
        ' A currency name chosen on a line sets that line's currency id and the currency's rate on
        ' the offer date. The line is then recalculated below like any other edit.
        If e.Column.Name = "sdovadi" Then
            SW = True
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", XGrid1.X_NULA(SATIR, "sdovadi"))))
            XGrid1.GridView1.SetRowCellValue(SATIR, "sdovkur", doviz_kuru(XGrid1.X_NULN(SATIR, "sdovtur"), TextBox5.Text))
            SW = False
        End If
        ' A code typed on a line without a stock id is a new item. It is added through
        ' T_kalem_ekle, saving a new offer first, and is not recalculated here.
        If e.Column.Name = "skod" And XGrid1.X_NULN(SATIR, "sid") = 0 Then
            ' Clearing the code of a new line does nothing.
            If Trim(KOD) = "" Then Exit Sub
            If KKON.Text = X_YENI_KAYIT Then
                If EVRAK_EKLE() = False Then Exit Sub
            End If
            SW = True
            T_kalem_ekle(SATIR, KOD, 1)
            SW = False
            Exit Sub
        End If
        ' Any other edit recalculates the line. For lines with a_reftip "A", Tali_Satir_Guncelle
        ' also runs.
        SW = True
        T_kalem_duzelt(SATIR, KOD)
        If XGrid1.X_NULA(SATIR, "a_reftip") = "A" Then Tali_Satir_Guncelle(SATIR)
        SW = False
    End Sub

    Private Sub XGrid1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles XGrid1.XGrid_FocusedColumnChanged
        ' Entering the quantity column stores its value for the check in CellValueChanged.
        ' XGrid1_XGrid_FocusedRowChanged does the same when the row changes inside this column.
        If e.FocusedColumn IsNot Nothing AndAlso e.FocusedColumn.Name = "sbrmmik" Then eskiMik = XGrid1.X_NULD(XGrid1.Sec_Sat, "sbrmmik")
    End Sub

    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        ' A click opens the cell's editor at once.
        XGrid1.GridView1.ShowEditor()
    End Sub

    ''' <summary>Ins adds a line, Delete removes the selected lines.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        ' Delete and Insert are marked handled so the grid does not also act on them itself.
        If e.KeyCode = Keys.Delete Then e.Handled = True : HIZ_Secsil()
        If e.KeyCode = Keys.Insert Then e.Handled = True : Kalem_Satiri_Ekle()
    End Sub

    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        ' Insert also works while a cell editor has the focus.
        If e.KeyCode = Keys.Insert Then e.Handled = True : Kalem_Satiri_Ekle()
    End Sub

    Private Sub Kalem_Satiri_Ekle()
        If Button7.Enabled = False Then Exit Sub
        If XGrid1.Rows.Count > 0 AndAlso XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") = 0 Then Exit Sub
        XGrid1.GridView1.AddNewRow()
        XGrid1.Focus()
        ' The new row is focused on its stock code cell.
        XGrid1.GridView1.FocusedRowHandle = XGrid1.Rows.Count - 1
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

    '---------------------------------------------------------------- panels and menus (after the order form's twins)

    ''' <summary>"Faturaları Göster": the invoices panel, as Button19 opens it.</summary>
    Private Sub FaturaGoster_Click(sender As Object, e As EventArgs) Handles FaturaGoster.Click
        Button19_Click(sender, e)
    End Sub

    ''' <summary>"Sipariş Göster": the orders panel over the lines.</summary>
    Private Sub SiparisGoster_Click(sender As Object, e As EventArgs) Handles SiparisGoster.Click
        ' The orders panel covers the whole lines panel (Panel6) and is sized to it each time it
        ' opens; SIP_BUL then fills it.
        GroupBox3.Location = New Point(0, 0)
        GroupBox3.Size = New Size(Panel6.Width, Panel6.Height)
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
        SIP_BUL()
    End Sub

    ''' <summary>"Teklif Cari": the offer's own customer details (name, addresses, tax numbers).</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        GroupBox6.BringToFront()
        GroupBox6.Visible = True
        TextBox25.Focus()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        GroupBox6.Visible = False
    End Sub

    ''' <summary>"Aracı/Asıl Firma": the intermediary and principal company details.</summary>
    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        GroupBox8.BringToFront()
        GroupBox8.Visible = True
        TextBox26.Focus()
    End Sub

    Private Sub SimpleButton11_Click(sender As Object, e As EventArgs) Handles SimpleButton11.Click
        GroupBox8.Visible = False
    End Sub

    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        GroupBox9.Visible = False
    End Sub

    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        GroupBox7.Visible = False
    End Sub

    ''' <summary>"Tekliften Al": the offer customer details from the customer card of the offer.</summary>
    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click
        ' Uses the code currently in TextBox19; an unknown code leaves the fields as they are.
        Teklif_Cari_Doldur(TextBox19.Text)
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim CF As New CARI_Y
        CF.ShowDialog()
        If CF.KOD <> "" Then Teklif_Cari_Doldur(CF.KOD)
        CF.Dispose()
        TextBox25.Focus()
    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Empties only the offer customer fields, not the intermediary or principal company
        ' fields.
        TextBox25.Text = "" : TextBox24.Text = "" : TextBox23.Text = "" : TextBox22.Text = "" : TextBox13.Text = ""
    End Sub

    Private Sub Teklif_Cari_Doldur(ByVal KOD As String)
        ' The card is looked up by code, and no match leaves the fields untouched. Name and
        ' addresses are cut to 100 characters and tax number and office to 50, so a 120-character
        ' address keeps its first 100.
        Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi, a_fadres1, a_fadres2, a_vd, a_vn FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD)
        If T.Rows.Count = 0 Then Exit Sub
        TextBox25.Text = Mid(NULA(T, 0, "a_adi"), 1, 100)
        TextBox24.Text = Mid(NULA(T, 0, "a_fadres1"), 1, 100)
        TextBox23.Text = Mid(NULA(T, 0, "a_fadres2"), 1, 100)
        ' a_vn goes to TextBox22 and a_vd to TextBox13, the same boxes belge_duzelt fills from
        ' a_fvno and a_fvda.
        TextBox22.Text = Mid(NULA(T, 0, "a_vn"), 1, 50)
        TextBox13.Text = Mid(NULA(T, 0, "a_vd"), 1, 50)
    End Sub

    Private Sub B_FLST_Click(sender As Object, e As EventArgs) Handles B_FLST.Click
        ' A price list is chosen for a customer, so a customer must be set first.
        If Val(TextBox19.Tag) = 0 Then MKUTU("Cari Hesap Seçilmeden Fiyat Listesi Seçilemez.", "T", "Uyarı") : Exit Sub
        Dim FRM As New FListe_Y
        FRM.Cari_Id = Val(TextBox19.Tag)
        FRM.ShowDialog()
        ' FListe_Y's Tag gives the outcome. "1" takes the picked list's name and id, "-1" removes
        ' the list (id 0), and any other value keeps the current list.
        If FRM.Tag = "1" Then
            L_FLISTE.Text = FRM.DGV1.X_NULA(FRM.DGV1.X_Secili_Satir, "a_adi")
            L_FLISTE.Tag = FRM.DGV1.X_NULN(FRM.DGV1.X_Secili_Satir, "a_id")
        End If
        If FRM.Tag = "-1" Then L_FLISTE.Text = "" : L_FLISTE.Tag = 0
        FRM.Dispose()
    End Sub

    ''' <summary>The rate of the chosen currency on the offer date: selling for a sales offer (39), buying for a purchase offer (38).</summary>
    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged
        Dim DOVIZ_ID As Long = CLng(Val(ComboBox23.SelectedValue & ""))
        ' An empty selection or id 0 means no foreign currency, rate 1.
        If DOVIZ_ID = 0 Then
            Tsayi1.TextBox1.Text = "1"
        Else
            ' The rate is taken for the offer date in TextBox5: the "A" side for type 38 and "S"
            ' for any other type.
            Tsayi1.TextBox1.Text = Kur_Getir(DOVIZ_ID, TextBox5.Text, If(Val(FTUR.Tag) = 38, "A", "S"))
        End If
        ' A rate that reads as 0, for example when none is found, falls back to 1, so the rate box
        ' never holds 0.
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = "1"
    End Sub

    Private Sub Tsayi1_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles Tsayi1.xEYAZ_LostFocus
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = 1
    End Sub

    '---------------------------------------------------------------- VAT withholding panel

    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        GBKDVT.BringToFront()
        GBKDVT.Visible = True
        ' The withholding rate can be typed only while the offer can be edited.
        KDVT_OR.ReadOnly = Not Button7.Enabled
        KDVT_OR.Focus()
    End Sub

    Private Sub B_KDVT1_Click(sender As Object, e As EventArgs) Handles B_KDVT1.Click
        GBKDVT.Visible = False
    End Sub

    Private Sub KDVT_OR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles KDVT_OR.KeyPress
        ' Enter moves on to the panel's close button; other characters must pass filtre_s.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True : B_KDVT1.Focus()
        If Not filtre_s(KDVT_OR, e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub KDVT_OR_LostFocus(sender As Object, e As EventArgs) Handles KDVT_OR.LostFocus
        ' Leaving the rate box recomputes the totals with the new rate.
        T_TOPLAM_HESAPLA()
    End Sub

    '---------------------------------------------------------------- spreading a line's value down the lines

    Private Sub Miktar_Yay_Click(sender As Object, e As EventArgs) Handles Miktar_Yay.Click
        ' Each of these menu items spreads one column of the focused line. Numbers are read
        ' through X_NULD, the personnel id through X_NULN and the note through X_NULA.
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmmik"), "sbrmmik")
    End Sub

    Private Sub BrmFiyat_Yay_Click(sender As Object, e As EventArgs) Handles BrmFiyat_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sbrmfiy"), "sbrmfiy")
    End Sub

    Private Sub Kdv_Yay_Click(sender As Object, e As EventArgs) Handles Kdv_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "skdvo"), "skdvo")
    End Sub

    Private Sub Isk_Yay_Click(sender As Object, e As EventArgs) Handles Isk_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULD(XGrid1.X_Secili_Satir, "sisko"), "sisko")
    End Sub

    Private Sub Ack_Yay_Click(sender As Object, e As EventArgs) Handles Ack_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULA(XGrid1.X_Secili_Satir, "sack"), "sack")
    End Sub

    Private Sub Personel_Yay_Click(sender As Object, e As EventArgs) Handles Personel_Yay.Click
        Degeri_Yay(XGrid1.X_Secili_Satir, XGrid1.X_NULN(XGrid1.X_Secili_Satir, "perid"), "perid")
    End Sub

    ''' <summary>
    ''' Copies the value of column SUTUN from line Satir to every line below it (package lines are
    ''' skipped), each change going through the grid's change handler as a typed value would.
    ''' </summary>
    Private Sub Degeri_Yay(ByVal Satir As Integer, ByVal Deger As Object, ByVal SUTUN As String)
        ' A confirmed offer, recognized by BFis_Kaydet's text, is left unchanged.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then MKUTU("Onaylanmış Belge Değiştirilemez. ", "T", "Uyarı") : Exit Sub
        Dim Paket_Uyari As Boolean = False
        For satr As Integer = Satir To XGrid1.Rows.Count - 1
            Dim R As String = XGrid1.X_NULA(satr, "a_reftur")
            If R = "SPK" Or R = "DPK" Or R = "RBK" Then
                Paket_Uyari = True
            ElseIf XGrid1.X_NULN(satr, "sid") <> 0 Then
                XGrid1.GridView1.SetRowCellValue(satr, SUTUN, Deger)
            End If
        Next
        ' Focus then returns to the source cell.
        XGrid1.GridView1.FocusedRowHandle = Satir
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns(SUTUN)
        ' One warning covers all the package lines that were skipped.
        If Paket_Uyari Then MKUTU("Paket satırlarına değer aktarılmadı.", "T", "Uyarı")
    End Sub

    '---------------------------------------------------------------- dates and the quantities of a line's stock

    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        KeyDown_DATE(TextBox3, e)
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        KeyPress_DATE(TextBox3, e)
        ' Enter after the delivery date also moves to the customer code.
        If e.KeyChar = Chr(13) Then TextBox19.Focus() : e.Handled = True
    End Sub

    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click
        ' Shows the stock quantities of the focused line's stock; an empty grid or a line without
        ' a code does nothing.
        If XGrid1.Rows.Count = 0 Then Exit Sub
        Dim KOD As String = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "skod")
        If KOD = "" Then Exit Sub
        Dim F_MIK As New STOK_MIKTAR
        F_MIK.BUL_KOD(KOD)
        F_MIK.ShowDialog()
    End Sub

End Class
