Imports eyaz.eyazdll4

' Members of the stock card that its other pieces call: the card is read
' (B_BUL_Click) and emptied (temizle) along the columns that B_KAYIT_Click writes; the warehouse
' rows of a new card follow STOK_BOYGIR.stok_ambar; the lists follow DEPO_TRANS and rapor_stok.
Partial Public Class STOK

    ''' <summary>
    ''' Loads the card whose code is in TextBox1. An empty code offers the next free stock code; an
    ''' unknown code empties the card for a new record and keeps the code.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim TBL As DataTable
        Dim KOD As String = Trim(TextBox1.Text)
        If KOD = "" Then
            temizle()
            TextBox1.Text = TSAY.MAX_Stok(0)
            TextBox2.Focus()
            Exit Sub
        End If
        TBL = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", KOD)
        If TBL.Rows.Count = 0 Then
            temizle()
            TextBox1.Text = KOD
            TextBox2.Focus()
            Exit Sub
        End If
        okundu = True
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        EKKON.Text = X_ESKI_KAYIT : EKKON.ForeColor = Color.Red
        K_ID.Text = NULN(TBL, 0, "a_id")
        TextBox1.Text = NULA(TBL, 0, "a_kod")
        Kart_Doldur(TBL)
        L_Top_Gir.Text = Format(NULD(TBL, 0, "a_giren"), "##,##0.#####")
        L_Top_Cik.Text = Format(NULD(TBL, 0, "a_cikan"), "##,##0.#####")
        L_Top_Kalan.Text = Format(NULD(TBL, 0, "a_kalan"), "##,##0.#####")

        Ek_Barkod_Yukle()
        DGV5_Yukle()
        DG2_BOSALT()
        Dosya_Getir()
        TextBox2.Focus()
    End Sub

    ''' <summary>Puts the columns of stock row TBL(0) into the card's fields, all but the id, the code and the totals.</summary>
    Private Sub Kart_Doldur(ByVal TBL As DataTable)
        TextBox2.Text = NULA(TBL, 0, "a_adi")
        TextBox3.Text = NULA(TBL, 0, "a_birim")
        ComboBox1.Text = NULA(TBL, 0, "a_tur")
        TextBox4.Text = NULA(TBL, 0, "a_ekod")
        TextBox12.Text = NULA(TBL, 0, "a_eadi")
        TextBox5.Text = NULA(TBL, 0, "a_okod")
        TextBox6.Text = NULA(TBL, 0, "a_1birim")
        TextBox9.Text = NULD(TBL, 0, "a_1brmcar")
        TextBox7.Text = NULA(TBL, 0, "a_2birim")
        TextBox8.Text = NULD(TBL, 0, "a_2brmcar")
        TextBox10.Text = NULD(TBL, 0, "a_alkdvor")
        TextBox11.Text = NULD(TBL, 0, "a_sakdvor")
        TextBox13.Text = NULA(TBL, 0, "a_acik")
        TextBox17.Text = NULD(TBL, 0, "a_afiyat")
        TextBox16.Text = NULD(TBL, 0, "a_sfiyat")
        ' B_KAYIT compares the saved sale price with this one to refresh the barcode prices.
        L_SAT_FIYAT.Tag = NULD(TBL, 0, "a_sfiyat")
        TextBox39.Text = NULD(TBL, 0, "a_aisk")
        TextBox38.Text = NULD(TBL, 0, "a_sisk")
        TextBox40.Text = NULA(TBL, 0, "a_aadi")
        TextBox41.Text = NULA(TBL, 0, "a_barkod")
        ComboBox3.Text = NULA(TBL, 0, "a_grup1")
        ComboBox16.Text = NULA(TBL, 0, "a_grup2")
        ComboBox17.Text = NULA(TBL, 0, "a_grup3")
        ComboBox20.Text = NULA(TBL, 0, "a_grup4")
        Secim_Yap(ComboBox5, NULN(TBL, 0, "a_aon"))
        Secim_Yap(ComboBox4, NULN(TBL, 0, "a_son"))
        ComboBox7.SelectedValue = CInt(NULN(TBL, 0, "a_afkurid"))
        ComboBox6.SelectedValue = CInt(NULN(TBL, 0, "a_sfkurid"))
        TextBox46.Text = NULD(TBL, 0, "a_fcarp")
        TextBox47.Tag = NULN(TBL, 0, "a_yazar")
        TextBox47.Text = VT_BILGI(KUL.tfrm & "yazar", "a_id", "a_adi", NULN(TBL, 0, "a_yazar"))
        TextBox48.Tag = NULN(TBL, 0, "a_yayinevi")
        TextBox48.Text = VT_BILGI(KUL.tfrm & "yayinevi", "a_id", "a_adi", NULN(TBL, 0, "a_yayinevi"))
        TextBox49.Text = NULA(TBL, 0, "a_malim")
        TextBox50.Text = NULA(TBL, 0, "a_muretim_giris")
        TextBox51.Text = NULA(TBL, 0, "a_malim_iade")
        TextBox52.Text = NULA(TBL, 0, "a_mdiger_giris")
        TextBox91.Text = NULA(TBL, 0, "a_malim_indirim")
        TextBox54.Text = NULA(TBL, 0, "a_msatis")
        TextBox93.Text = NULA(TBL, 0, "a_mydsatis")
        TextBox55.Text = NULA(TBL, 0, "a_msarf")
        TextBox56.Text = NULA(TBL, 0, "a_mfire")
        TextBox57.Text = NULA(TBL, 0, "a_msatis_iade")
        TextBox90.Text = NULA(TBL, 0, "a_msatis_indirim")
        TextBox80.Text = NULA(TBL, 0, "a_mafiyatfarki")
        TextBox78.Text = NULA(TBL, 0, "a_msfiyatfarki")
        For I As Integer = 1 To 13
            HesapPlaniBul(I)
        Next
        TextBox60.Tag = NULN(TBL, 0, "a_otvid")
        TextBox60.Text = VT_BILGI(KUL.tfrm & "otv", "a_id", "a_kod", NULN(TBL, 0, "a_otvid"))
        TextBox65.Text = NULA(TBL, 0, "a_kresim")
        TextBox66.Text = NULA(TBL, 0, "a_bresim")
        TextBox67.Text = NULD(TBL, 0, "a_ofiyat1")
        TextBox68.Text = NULD(TBL, 0, "a_ofiyat2")
        TextBox69.Text = NULD(TBL, 0, "a_ofiyat3")
        TextBox70.Text = NULD(TBL, 0, "a_ofiyat4")
        TextBox71.Text = NULD(TBL, 0, "a_ofiyat5")
        TextBox72.Text = NULD(TBL, 0, "a_ofiyat6")
        ComboBox8.SelectedValue = CInt(NULN(TBL, 0, "a_ofkurid1"))
        ComboBox9.SelectedValue = CInt(NULN(TBL, 0, "a_ofkurid2"))
        ComboBox10.SelectedValue = CInt(NULN(TBL, 0, "a_ofkurid3"))
        ComboBox11.SelectedValue = CInt(NULN(TBL, 0, "a_ofkurid4"))
        ComboBox12.SelectedValue = CInt(NULN(TBL, 0, "a_ofkurid5"))
        ComboBox13.SelectedValue = CInt(NULN(TBL, 0, "a_ofkurid6"))
        ComboBox22.SelectedValue = CInt(NULN(TBL, 0, "a_pesfkurid"))
        ComboBox23.SelectedValue = CInt(NULN(TBL, 0, "a_vadfkurid"))
        ComboBox24.SelectedValue = CInt(NULN(TBL, 0, "a_1brmkurid"))
        ComboBox25.SelectedValue = CInt(NULN(TBL, 0, "a_2brmkurid"))
        CB_DipDov.SelectedValue = CInt(NULN(TBL, 0, "a_dipdov"))
        TextBox73.Text = NULN(TBL, 0, "a_puan")
        TextBox75.Text = NULA(TBL, 0, "a_tplu")
        TextBox76.Text = NULA(TBL, 0, "a_ykasa")
        C_BARKOD.Text = NULA(TBL, 0, "a_bartip")
        C_BARKOD1BRM.Text = NULA(TBL, 0, "a_1brmbartip")
        C_BARKOD2BRM.Text = NULA(TBL, 0, "a_2brmbartip")
        ComboBox18.Text = NULA(TBL, 0, "a_marka")
        ComboBox19.Text = NULA(TBL, 0, "a_model")
        TextBox81.Text = NULA(TBL, 0, "a_grup5")
        TextBox82.Text = NULA(TBL, 0, "a_grup6")
        Txt_Grup7.Text = NULA(TBL, 0, "a_grup7")
        TextBox43.Text = NULD(TBL, 0, "a_intpfiyat")
        TextBox44.Text = NULD(TBL, 0, "a_intvfiyat")
        ComboBox21.Text = If(NULA(TBL, 0, "a_akpas") = XL_Pasif, XL_Pasif, XL_Aktif)
        Tmetin1.Metin.Text = NULA(TBL, 0, "a_1brmbar")
        Tmetin2.Metin.Text = NULA(TBL, 0, "a_2brmbar")
        Tsayi1.TextBox1.Text = NULD(TBL, 0, "a_1brmfiy")
        Tsayi2.TextBox1.Text = NULD(TBL, 0, "a_2brmfiy")
        TextBox59.Text = NULD(TBL, 0, "a_oivy")
        Tsayi3.TextBox1.Text = NULD(TBL, 0, "a_xen")
        Tsayi4.TextBox1.Text = NULD(TBL, 0, "a_xboy")
        Tsayi5.TextBox1.Text = NULD(TBL, 0, "a_xyuk")
        Tsayi6.TextBox1.Text = NULD(TBL, 0, "a_xagir")
        Tsayi7.TextBox1.Text = NULN(TBL, 0, "a_xrenk")
        Tsayi8.TextBox1.Text = NULN(TBL, 0, "a_xursur")
        Tsayi11.TextBox1.Text = NULD(TBL, 0, "a_uretim_ekmaliyet")
        CheckBox12.Checked = NULN(TBL, 0, "a_selo") = 1
        ComboBox27.Text = NULA(TBL, 0, "a_kdvdh")
        ComboBox29.Text = NULA(TBL, 0, "a_ykfiydeg")
        TNsayi1.TextBox1.Text = NULN(TBL, 0, "a_opsgun")
        B_BOYGRUP.SelectedValue = CInt(NULN(TBL, 0, "a_boyid"))
        CheckBox13.Checked = NULN(TBL, 0, "a_kulrenk") = 1
        CheckBox14.Checked = NULN(TBL, 0, "a_kulbeden") = 1
        CheckBox15.Checked = NULN(TBL, 0, "a_kulkavala") = 1
        Label60.Tag = NULN(TBL, 0, "a_renkid")
        Label60.Text = NULA(TBL, 0, "a_renkadi")
        Label60.BackColor = If(NULN(TBL, 0, "a_renk") = 0, SystemColors.Control, Color.FromArgb(CInt(NULN(TBL, 0, "a_renk"))))
        Label74.Tag = NULN(TBL, 0, "a_bedenid")
        Label61.Text = NULA(TBL, 0, "a_beden")
        Label75.Tag = NULN(TBL, 0, "a_kavalaid")
        Label62.Text = NULA(TBL, 0, "a_kavala")
        Label80.Tag = NULN(TBL, 0, "a_refstokid")
        Label80.Text = VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", NULN(TBL, 0, "a_refstokid"))
        Label84.Text = NULA(TBL, 0, "a_reftip")
        Tmetin3.Metin.Text = NULA(TBL, 0, "a_bilgi1")
        Tmetin4.Metin.Text = NULA(TBL, 0, "a_bilgi2")
        Tmetin5.Metin.Text = NULA(TBL, 0, "a_bilgi3")
        Tmetin6.Metin.Text = NULA(TBL, 0, "a_bilgi4")
        Tmetin7.Metin.Text = NULA(TBL, 0, "a_bilgi5")
        Tmetin8.Metin.Text = NULA(TBL, 0, "a_bilgi6")
        Tmetin9.Metin.Text = NULA(TBL, 0, "a_bilgi7")
        Tmetin10.Metin.Text = NULA(TBL, 0, "a_bilgi8")
        Tmetin11.Metin.Text = NULA(TBL, 0, "a_bilgi9")
        Tmetin12.Metin.Text = NULA(TBL, 0, "a_bilgi10")
        Tmetin22.Metin.Text = NULA(TBL, 0, "a_bilgi11")
        Tmetin21.Metin.Text = NULA(TBL, 0, "a_bilgi12")
        Tmetin20.Metin.Text = NULA(TBL, 0, "a_bilgi13")
        Tmetin19.Metin.Text = NULA(TBL, 0, "a_bilgi14")
        Tmetin18.Metin.Text = NULA(TBL, 0, "a_bilgi15")
        Tmetin17.Metin.Text = NULA(TBL, 0, "a_bilgi16")
        Tmetin16.Metin.Text = NULA(TBL, 0, "a_bilgi17")
        Tmetin15.Metin.Text = NULA(TBL, 0, "a_bilgi18")
        Tmetin14.Metin.Text = NULA(TBL, 0, "a_bilgi19")
        Tmetin13.Metin.Text = NULA(TBL, 0, "a_bilgi20")
        TNsayi2.TextBox1.Text = NULD(TBL, 0, "a_ofiyisk1")
        TNsayi3.TextBox1.Text = NULD(TBL, 0, "a_ofiyisk2")
        TNsayi4.TextBox1.Text = NULD(TBL, 0, "a_ofiyisk3")
        TNsayi5.TextBox1.Text = NULD(TBL, 0, "a_ofiyisk4")
        TNsayi6.TextBox1.Text = NULD(TBL, 0, "a_ofiyisk5")
        TNsayi7.TextBox1.Text = NULD(TBL, 0, "a_ofiyisk6")
        TNsayi8.TextBox1.Text = NULD(TBL, 0, "a_intpfisk")
        TNsayi9.TextBox1.Text = NULD(TBL, 0, "a_intvfisk")
        hf_7.TextBox1.Text = NULD(TBL, 0, "a_int_sfiyat")
        hf_8.TextBox1.Text = NULD(TBL, 0, "a_int_pfiyat")
        Txt_DipFiyat.Text = NULD(TBL, 0, "a_dipfiyat")
        CB_Uretim.SelectedValue = CInt(NULN(TBL, 0, "a_uretim"))
        CheckBox_Int_Aktif.Checked = NULN(TBL, 0, "a_intyay") = 1
        CheckBox_WebAktif.Checked = NULN(TBL, 0, "a_webyay") = 1
        TbTarih1.TextBox1.Text = If(NULA(TBL, 0, "a_baskiyili") = "", TbTarih1.TextBox1.Text, Strings.Left(NULA(TBL, 0, "a_baskiyili"), 10))
        TextBox94.Text = NULA(TBL, 0, "a_sayfa_sayisi")
        TextBox95.Text = NULA(TBL, 0, "a_kagit_kalite")
    End Sub

    ''' <summary>Selects entry N of a fixed list; an index the list lacks leaves the first entry.</summary>
    Private Sub Secim_Yap(ByVal CB As ComboBox, ByVal N As Double)
        If N >= 0 AndAlso N < CB.Items.Count Then CB.SelectedIndex = CInt(N) Else If CB.Items.Count > 0 Then CB.SelectedIndex = 0
    End Sub

    ''' <summary>The additional barcodes of the card (stoklot) in DG3.</summary>
    Private Sub Ek_Barkod_Yukle()
        DG3.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_lotadi AS Barkod_Nosu, a_birim, a_bcarp, a_fiyat, a_bartip FROM " & KUL.tfrm & "stoklot WHERE a_sid = @SID ORDER BY a_id", "@SID", CLng(Val(K_ID.Text)))
    End Sub

    ''' <summary>
    ''' Empties the card for a new record: every field B_KAYIT writes goes back to its starting value,
    ''' the lists of the old card are emptied. The movement date range and the label settings stay.
    ''' </summary>
    Public Sub temizle()
        okundu = False
        K_ID.Text = ""
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        EKKON.Text = X_YENI_KAYIT : EKKON.ForeColor = Color.Green
        For Each T As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox12, TextBox13,
                TextBox40, TextBox41, TextBox47, TextBox48, TextBox49, TextBox50, TextBox51, TextBox52, TextBox54, TextBox55, TextBox56,
                TextBox57, TextBox60, TextBox65, TextBox66, TextBox75, TextBox76, TextBox78, TextBox79, TextBox80, TextBox81, TextBox82,
                TextBox90, TextBox91, TextBox93, TextBox94, TextBox95, Txt_Grup7, TextBox14, TextBox15, TextBox64}
            T.Text = ""
        Next
        TextBox47.Tag = 0 : TextBox48.Tag = 0 : TextBox60.Tag = 0
        For Each T As TextBox In New TextBox() {TextBox8, TextBox9, TextBox10, TextBox11, TextBox16, TextBox17, TextBox38, TextBox39,
                TextBox43, TextBox44, TextBox46, TextBox59, TextBox67, TextBox68, TextBox69, TextBox70, TextBox71, TextBox72, TextBox73, Txt_DipFiyat}
            T.Text = "0"
        Next
        For Each M As eyaz.Tmetin In New eyaz.Tmetin() {Tmetin1, Tmetin2, Tmetin3, Tmetin4, Tmetin5, Tmetin6, Tmetin7, Tmetin8, Tmetin9,
                Tmetin10, Tmetin11, Tmetin12, Tmetin13, Tmetin14, Tmetin15, Tmetin16, Tmetin17, Tmetin18, Tmetin19, Tmetin20, Tmetin21, Tmetin22}
            M.Metin.Text = ""
        Next
        For Each S As eyaz.Tsayi In New eyaz.Tsayi() {Tsayi1, Tsayi2, Tsayi3, Tsayi4, Tsayi5, Tsayi6, Tsayi7, Tsayi8, Tsayi11,
                TNsayi1, TNsayi2, TNsayi3, TNsayi4, TNsayi5, TNsayi6, TNsayi7, TNsayi8, TNsayi9, hf_7, hf_8}
            S.TextBox1.Text = "0"
        Next
        L_SAT_FIYAT.Tag = 0
        ' B_KAYIT writes the print date of a new card; it starts on today.
        TbTarih1.TextBox1.Text = TTAR.TARIH()
        For Each L As Label In New Label() {Label102, Label103, Label104, Label105, Label106, Label107, Label108, Label109,
                Label122, Label123, Label144, Label145, Label152, L_Top_Gir, L_Top_Cik, L_Top_Kalan, Label61, Label62, Label80}
            L.Text = ""
        Next
        Label60.Text = "" : Label60.Tag = 0 : Label60.BackColor = SystemColors.Control
        Label74.Tag = 0 : Label75.Tag = 0 : Label80.Tag = 0
        ' a new card is a free card (S): neither a reference card (A) nor one of its variants (T)
        Label84.Text = "S"
        For Each C As CheckBox In New CheckBox() {CheckBox12, CheckBox13, CheckBox14, CheckBox15, CheckBox_Int_Aktif, CheckBox_WebAktif}
            C.Checked = False
        Next
        For Each C As ComboBox In New ComboBox() {ComboBox3, ComboBox16, ComboBox17, ComboBox20, ComboBox18, ComboBox19, ComboBox2}
            C.SelectedIndex = -1
            C.Text = ""
        Next
        For Each C As ComboBox In New ComboBox() {ComboBox1, ComboBox4, ComboBox21, ComboBox27, ComboBox29, C_BARKOD, C_BARKOD1BRM, C_BARKOD2BRM,
                ComboBox6, ComboBox7, ComboBox8, ComboBox9, ComboBox10, ComboBox11, ComboBox12, ComboBox13, ComboBox22, ComboBox23, ComboBox24, ComboBox25, CB_DipDov}
            If C.Items.Count > 0 Then C.SelectedIndex = 0
        Next
        ' The two price lists start on different entries, as Load sets them.
        If ComboBox5.Items.Count > 1 Then ComboBox5.SelectedIndex = 1
        If B_BOYGRUP.DataSource IsNot Nothing Then B_BOYGRUP.SelectedValue = 0
        If CB_Uretim.DataSource IsNot Nothing Then CB_Uretim.SelectedIndex = 0
        DG3.DataSource = Nothing
        XGrid4.DataSource = Nothing
        XGrid5.DataSource = Nothing
        XGrid2.DataSource = Nothing
        DGV2.DataSource = Nothing
        DGV5.DataSource = Nothing
        XGrid8.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Adds one stokdeg row per warehouse for the new card stk, with no movement, as
    ''' STOK_BOYGIR does for the cards it creates.
    ''' </summary>
    Private Sub stok_ambar(ByVal stk As Double)
        Dim TBL As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "ambar")
        Dim SQL As String = "INSERT INTO " & KUL.tfrm & "stokdeg (a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan, a_onem, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke)"
        SQL &= " VALUES (@AMB, @ID, 0, 1, 0, 0, 0, N'A', @USR, @TAR, @SAAT, @USR, @TAR, @SAAT, 0)"
        For I As Integer = 0 To TBL.Rows.Count - 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@AMB", CLng(NULN(TBL, I, "a_id")), "@ID", CLng(stk), "@USR", CLng(Val(KUL.KOD)),
                                                 "@TAR", Date.Today, "@SAAT", Date.Now.ToShortTimeString)
        Next
    End Sub

    ''' <summary>The warehouses (id, name) in XGrid3, where the min/max/ABC values are applied.</summary>
    Private Sub ambar_getir()
        XGrid3.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_id")
    End Sub

    ''' <summary>Fills cb with the warehouses, led by the 'all' entry (value 0) that B_ISLEM_GERCEK reads as no filter.</summary>
    Public Sub depo_doldur(ByRef cb As ComboBox)
        Dim dt As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi")
        LCD_doldur(dt, "a_id", "a_adi", cb, 0, XL_Tumu)
    End Sub

    ''' <summary>Fills cb with the active stock types (stoktur), the card's group 1.</summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim dt As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stoktur WHERE a_akpas = 1 ORDER BY a_adi")
        LCD_doldur(dt, "a_id", "a_adi", cb)
        cb.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Deletes card ID after the user's delete right, a confirmation and a check that no movement,
    ''' order or sized card uses it; its warehouse rows, extra barcodes and alternatives go with it.
    ''' True when the card was deleted.
    ''' </summary>
    Private Function Stok_Sil(ByVal ID As Double) As Boolean
        If ID = 0 Then
            SORU("Uyarı", "Silinecek stok kartı seçilmemiş.", "T")
            Return False
        End If
        If VT_BILGI("tbl_user", "a_id", "a_ssiler", Val(KUL.KOD)) <> XL_Evet Then
            SORU("Uyarı", "Stok kartı silme yetkiniz yok.", "T")
            Return False
        End If
        Dim SID As Long = CLng(ID)
        For Each KULLANAN As String In New String() {KUL.tper & "stkhdet", KUL.tper & "sipdet"}
            If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id FROM " & KULLANAN & " WHERE a_stok_id = @SID", "@SID", SID).Rows.Count <> 0 Then
                SORU("Uyarı", "Hareket görmüş stok kartı silinemez.", "T")
                Return False
            End If
        Next
        If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_refstokid = @SID AND a_id <> @SID", "@SID", SID).Rows.Count <> 0 Then
            SORU("Uyarı", "Bu karta bağlı stok kartları var, silinemez.", "T")
            Return False
        End If
        If SORU("Uyarı", "Stok kartını silmek istiyor musunuz?", "HE") = XL_Hayir Then Return False
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stokdeg WHERE a_id = @SID", "@SID", SID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stoklot WHERE a_sid = @SID", "@SID", SID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "Alternatifstok WHERE a_stokid = @SID OR a_stokal = @SID", "@SID", SID)
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stok WHERE a_id = @SID", "@SID", SID)
        SORU("Bilgi", "Kayıt Silindi", "T")
        Return True
    End Function

    ''' <summary>
    ''' A feature belongs to a group (stok_teknik_grup2.a_grup1): its editor does not open on a row whose
    ''' group is not chosen yet.
    ''' </summary>
    Private Sub XGrid6_GridView1_ShownEditor(sender As Object, e As EventArgs)
        Dim GV As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        If GV.FocusedColumn Is Nothing OrElse GV.FocusedColumn.FieldName <> "a_grup2" Then Exit Sub
        If Val(If(GV.GetRowCellValue(GV.FocusedRowHandle, "a_grup1"), 0).ToString) = 0 Then GV.HideEditor()
    End Sub

#Region "OLAYLAR"

    ''' <summary>The tab last shown is kept (STOK_Disposed saves TabAdi) so the card opens on it again.</summary>
    Private Sub TabControl1_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles TabControl1.SelectedPageChanged
        TabAdi = TabControl1.SelectedTabPageIndex
    End Sub

    Private Sub STOK_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        genel.U_YONET.CIKART("Stok Kartları")
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then B_ARA_Click(sender, e)
    End Sub

    ''' <summary>An apostrophe is swapped for ´ as the card's other text boxes do (STOK.Barkod_Tipi_Sayim).</summary>
    Private Sub Tirnak_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus, TextBox2.LostFocus, TextBox3.LostFocus, TextBox40.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        T.Text = T.Text.Replace("'", "´")
    End Sub

    ''' <summary>Enter moves on to the next field, as TextBox2 and TextBox3 do.</summary>
    Private Sub Metin_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, _
            TextBox7.KeyPress, TextBox12.KeyPress, TextBox40.KeyPress, TextBox47.KeyPress, TextBox48.KeyPress, TextBox49.KeyPress, _
            TextBox50.KeyPress, TextBox51.KeyPress, TextBox52.KeyPress, TextBox54.KeyPress, TextBox55.KeyPress, TextBox56.KeyPress, _
            TextBox57.KeyPress, TextBox61.KeyPress, TextBox62.KeyPress, TextBox63.KeyPress, TextBox77.KeyPress, TextBox78.KeyPress, _
            TextBox79.KeyPress, TextBox80.KeyPress, TextBox93.KeyPress, TextBox41.KeyPress, ComboBox1.KeyPress, ComboBox2.KeyPress, ComboBox3.KeyPress, _
            ComboBox16.KeyPress, ComboBox17.KeyPress, ComboBox20.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>Number fields take digits, the decimal marks and the sign only (filtre_s); Enter moves on.</summary>
    Private Sub Sayi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress, _
            TextBox11.KeyPress, TextBox14.KeyPress, TextBox15.KeyPress, TextBox16.KeyPress, TextBox17.KeyPress, TextBox38.KeyPress, _
            TextBox39.KeyPress, TextBox43.KeyPress, TextBox44.KeyPress, TextBox59.KeyPress, TextBox67.KeyPress, TextBox68.KeyPress, _
            TextBox69.KeyPress, TextBox70.KeyPress, TextBox71.KeyPress, TextBox72.KeyPress, Txt_DipFiyat.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        ElseIf filtre_s(sender, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub Fiyat_GotFocus(sender As Object, e As EventArgs) Handles TextBox16.GotFocus, TextBox17.GotFocus, TextBox43.GotFocus, _
            TextBox44.GotFocus, TextBox67.GotFocus, TextBox68.GotFocus, TextBox69.GotFocus, TextBox70.GotFocus, TextBox71.GotFocus, TextBox72.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>
    ''' Prices are shown with a comma between thousands and a point before the decimals, the form
    ''' that B_KAYIT reads back through V_SIL.
    ''' </summary>
    Private Sub Fiyat_LostFocus(sender As Object, e As EventArgs) Handles TextBox16.LostFocus, TextBox17.LostFocus, TextBox43.LostFocus, _
            TextBox44.LostFocus, TextBox67.LostFocus, TextBox68.LostFocus, TextBox69.LostFocus, TextBox70.LostFocus, TextBox71.LostFocus, TextBox72.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        T.Text = Val(V_SIL(T.Text)).ToString("#,##0.00###", Globalization.CultureInfo.InvariantCulture)
    End Sub

    ''' <summary>The ledger account boxes in the order HesapPlaniBul numbers them.</summary>
    Private Function Hesap_Kutulari() As TextBox()
        Return New TextBox() {TextBox49, TextBox50, TextBox51, TextBox52, TextBox54, TextBox55, TextBox56, TextBox57, TextBox80, TextBox78, TextBox91, TextBox90, TextBox93}
    End Function

    Private Sub Hesap_LostFocus(sender As Object, e As EventArgs) Handles TextBox49.LostFocus, TextBox50.LostFocus, TextBox51.LostFocus, _
            TextBox52.LostFocus, TextBox54.LostFocus, TextBox55.LostFocus, TextBox56.LostFocus, TextBox57.LostFocus, TextBox80.LostFocus, _
            TextBox78.LostFocus, TextBox91.LostFocus, TextBox90.LostFocus, TextBox93.LostFocus
        HesapPlaniBul(Array.IndexOf(Hesap_Kutulari(), sender) + 1)
    End Sub

    Private Sub Hesap_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox49.KeyDown, TextBox50.KeyDown, TextBox51.KeyDown, _
            TextBox52.KeyDown, TextBox54.KeyDown, TextBox55.KeyDown, TextBox56.KeyDown, TextBox57.KeyDown, TextBox80.KeyDown, _
            TextBox78.KeyDown, TextBox91.KeyDown, TextBox90.KeyDown, TextBox93.KeyDown
        If e.KeyCode = Keys.F3 Then Hesap_Sec(CType(sender, TextBox))
    End Sub

    ''' <summary>The buttons beside the ledger accounts, declared in the order of the boxes TextBox50 to TextBox57.</summary>
    Private Sub Hesap_Button_Click(sender As Object, e As EventArgs) Handles Button14.Click, Button15.Click, Button16.Click, Button17.Click, _
            Button19.Click, Button20.Click, Button21.Click, Button22.Click
        Dim BUTONLAR As Object() = {Button14, Button15, Button16, Button17, Button19, Button20, Button21, Button22}
        Dim KUTULAR As TextBox() = {TextBox50, TextBox49, TextBox51, TextBox52, TextBox54, TextBox55, TextBox56, TextBox57}
        Hesap_Sec(KUTULAR(Array.IndexOf(BUTONLAR, sender)))
    End Sub

    ''' <summary>Picks a ledger account into box T from the chart of accounts and shows its name.</summary>
    Private Sub Hesap_Sec(ByVal T As TextBox)
        Dim YAR As A_YARDIM = Yardim_Ac("HPLAN_Y")
        If YAR.KOD <> "" Then
            T.Text = YAR.KOD
            HesapPlaniBul(Array.IndexOf(Hesap_Kutulari(), T) + 1)
        End If
        YAR.Dispose()
        T.Focus()
    End Sub

    ''' <summary>Opens the picker of kind ANAHTAR (A_YARDIM) and returns it after it closes; the caller disposes it.</summary>
    Private Function Yardim_Ac(ByVal ANAHTAR As String, Optional ByVal ANA_GRUP As String = "", Optional ByVal ALT_GRUP As String = "", Optional ByVal ALT_GRUP1 As String = "") As A_YARDIM
        Dim YAR As New A_YARDIM
        YAR.Ana_Grup = ANA_GRUP
        YAR.Alt_Grup = ALT_GRUP
        YAR.Alt_Grup1 = ALT_GRUP1
        YAR.YUKLE(ANAHTAR)
        YAR.ShowDialog()
        Return YAR
    End Function

    ''' <summary>The units: the main unit (Button1, F3 in TextBox3) and the 1st and 2nd units (Button3, Button4, F3).</summary>
    Private Sub Birim_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown, TextBox6.KeyDown, TextBox7.KeyDown
        If e.KeyCode = Keys.F3 Then Birim_Sec(CType(sender, TextBox))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Birim_Sec(TextBox3)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Birim_Sec(TextBox6)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Birim_Sec(TextBox7)
    End Sub

    ''' <summary>A unit from the stock unit list (STOKBRM, stokbrm) opened as a dialog.</summary>
    Private Sub Birim_Sec(ByVal T As TextBox)
        Dim F As New STOKBRM
        F.ShowDialog()
        If F.KOD <> "" Then T.Text = F.KOD
        F.Dispose()
        T.Focus()
    End Sub

    ''' <summary>The author (TextBox47) and the seller (TextBox48): Tag keeps the id B_KAYIT writes.</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Eser_Sec(TextBox47, "YAZAR_Y")
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Eser_Sec(TextBox48, "YAYIN_EVI_Y")
    End Sub

    Private Sub Eser_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox47.KeyDown, TextBox48.KeyDown
        If e.KeyCode = Keys.F3 Then Eser_Sec(CType(sender, TextBox), If(sender Is TextBox47, "YAZAR_Y", "YAYIN_EVI_Y"))
    End Sub

    Private Sub Eser_Sec(ByVal T As TextBox, ByVal ANAHTAR As String)
        Dim YAR As A_YARDIM = Yardim_Ac(ANAHTAR)
        If YAR.KOD <> "" Then
            T.Text = YAR.ADI
            T.Tag = YAR.ID
        End If
        YAR.Dispose()
        T.Focus()
    End Sub

    ''' <summary>A typed name is looked up; an unknown one leaves no id.</summary>
    Private Sub Eser_LostFocus(sender As Object, e As EventArgs) Handles TextBox47.LostFocus, TextBox48.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        Dim TABLO As String = KUL.tfrm & If(sender Is TextBox47, "yazar", "yayinevi")
        T.Tag = Val(VT_BILGI(TABLO, "a_adi", "a_id", T.Text))
        If Val(T.Tag) = 0 Then T.Text = ""
    End Sub

    ''' <summary>The customer that narrows the movement lists (TextBox63) and the order list (Txt_SipCari).</summary>
    Private Sub Button30_Click(sender As Object, e As EventArgs) Handles Button30.Click
        Cari_Sec(TextBox63)
    End Sub

    Private Sub SimpleButton24_Click(sender As Object, e As EventArgs) Handles SimpleButton24.Click
        Cari_Sec(Txt_SipCari)
    End Sub

    Private Sub Cari_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox63.KeyDown, Txt_SipCari.KeyDown
        If e.KeyCode = Keys.F3 Then Cari_Sec(CType(sender, TextBox))
    End Sub

    Private Sub Cari_Sec(ByVal T As TextBox)
        Dim CAR As New CARI_Y
        CAR.ShowDialog()
        If CAR.KOD <> "" Then
            T.Text = CAR.KOD
            T.Tag = CAR.ID
            If T Is Txt_SipCari Then Lbl_SipCari.Text = CAR.ADI
        End If
        CAR.Dispose()
        T.Focus()
    End Sub

    Private Sub Cari_LostFocus(sender As Object, e As EventArgs) Handles TextBox63.LostFocus, Txt_SipCari.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        T.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", T.Text))
        If T Is Txt_SipCari Then Lbl_SipCari.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", T.Text)
    End Sub

    ''' <summary>
    ''' The groups: group 1 is a stock type (stoktur), groups 2 to 4 its sub groups (stoktur1 to 3,
    ''' each under the one before). A choice fills the next list; F3 opens the picker of the level.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Alt_Grup_Doldur(ComboBox16, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stoktur1 WHERE a_akpas = 1 AND a_gid = @G ORDER BY a_adi", Grup_Id(ComboBox3), 0, 0)
        ' A new card takes the VAT rates of its stock type, when the type has them.
        If KKON.Text = X_YENI_KAYIT AndAlso Grup_Id(ComboBox3) <> 0 Then
            Dim TUR As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_alkdvor, a_satkdvor FROM " & KUL.tfrm & "stoktur WHERE a_id = @G", "@G", Grup_Id(ComboBox3))
            If NULD(TUR, 0, "a_alkdvor") <> 0 Then TextBox10.Text = NULD(TUR, 0, "a_alkdvor")
            If NULD(TUR, 0, "a_satkdvor") <> 0 Then TextBox11.Text = NULD(TUR, 0, "a_satkdvor")
        End If
    End Sub

    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged
        Alt_Grup_Doldur(ComboBox17, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stoktur2 WHERE a_akpas = 1 AND a_gid = @G AND a_gid1 = @G1 ORDER BY a_adi", Grup_Id(ComboBox3), Grup_Id(ComboBox16), 0)
    End Sub

    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged
        Alt_Grup_Doldur(ComboBox20, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stoktur3 WHERE a_akpas = 1 AND a_gid = @G AND a_gid1 = @G1 AND a_gid2 = @G2 ORDER BY a_adi", Grup_Id(ComboBox3), Grup_Id(ComboBox16), Grup_Id(ComboBox17))
    End Sub

    Private Function Grup_Id(ByVal CB As ComboBox) As Long
        If CB.SelectedValue Is Nothing OrElse IsDBNull(CB.SelectedValue) Then Return 0
        Return CLng(Val(CB.SelectedValue.ToString))
    End Function

    Private Sub Alt_Grup_Doldur(ByVal CB As ComboBox, ByVal SQL As String, ByVal G As Long, ByVal G1 As Long, ByVal G2 As Long)
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@G", G, "@G1", G1, "@G2", G2)
        LCD_doldur(DT, "a_id", "a_adi", CB)
        CB.SelectedIndex = -1
        CB.Text = ""
    End Sub

    Private Sub Grup_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBox3.KeyDown, ComboBox16.KeyDown, ComboBox17.KeyDown, ComboBox20.KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        Dim CB As ComboBox = CType(sender, ComboBox)
        Dim YAR As A_YARDIM
        If CB Is ComboBox3 Then
            YAR = Yardim_Ac("STOKTUR_Y")
        ElseIf CB Is ComboBox16 Then
            YAR = Yardim_Ac("STOKTUR1_Y", Grup_Id(ComboBox3))
        ElseIf CB Is ComboBox17 Then
            YAR = Yardim_Ac("STOKTUR2_Y", Grup_Id(ComboBox3), Grup_Id(ComboBox16))
        Else
            YAR = Yardim_Ac("STOKTUR3_Y", Grup_Id(ComboBox3), Grup_Id(ComboBox16), Grup_Id(ComboBox17))
        End If
        If YAR.KOD <> "" Then CB.Text = YAR.ADI
        YAR.Dispose()
        CB.Focus()
    End Sub

    ''' <summary>The models of the chosen brand, as in the stock list (STOK_Y).</summary>
    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_adi FROM " & KUL.tfrm & "model WHERE a_marka = @MARKA ORDER BY a_adi", "@MARKA", ComboBox18.Text)
        ComboBox19.Items.Clear()
        ComboBox19.Items.Add("")
        For I As Integer = 0 To DT.Rows.Count - 1
            ComboBox19.Items.Add(NULA(DT, I, "a_adi"))
        Next
        ComboBox19.SelectedIndex = 0
    End Sub

    ''' <summary>The movement lines open their document (detay_ver).</summary>
    Private Sub DGV2_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV2.XGrid_DoubleClick
        detay_ver()
    End Sub

    Private Sub B_DETAY_GOR_Click(sender As Object, e As EventArgs) Handles B_DETAY_GOR.Click
        detay_ver()
    End Sub

    Private Sub B_HAREKET_Click(sender As Object, e As EventArgs) Handles B_HAREKET.Click
        TabControl1.SelectedTabPage = TabPage7
    End Sub

    ''' <summary>The prices of the card (STOKFIYAT), as the count form shows them.</summary>
    Private Sub B_FIYAT_BILGI_Click(sender As Object, e As EventArgs) Handles B_FIYAT_BILGI.Click
        If Val(K_ID.Text) = 0 Then Exit Sub
        Dim FYT As New STOKFIYAT
        FYT.S_KODU.Text = TextBox1.Text
        FYT.S_ADI.Text = TextBox2.Text
        FYT.C_KODU.Text = "0"
        FYT.C_ADI.Text = ""
        FYT.DOLDUR()
        FYT.ShowDialog()
        FYT.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the maximum (TextBox14), minimum (TextBox15) and ABC class (ComboBox2) of the card
    ''' into its rows of the warehouses selected in XGrid3, or of every warehouse when none is selected.
    ''' </summary>
    Private Sub B_DIG_UYGULA_Click(sender As Object, e As EventArgs) Handles B_DIG_UYGULA.Click
        If Val(K_ID.Text) = 0 Then
            SORU("Uyarı", "Önce stok kartını kaydediniz.", "T")
            Exit Sub
        End If
        Dim SQL As String = "UPDATE " & KUL.tfrm & "stokdeg SET a_maxstok = @MAX, a_minstok = @MIN, a_onem = @ABC WHERE a_id = @SID"
        Dim SECILI As Boolean = False
        For I As Integer = 0 To XGrid3.RowCount - 1
            If XGrid3.X_IsRowSelected(I) Then
                SECILI = True
                Global.SqlServer.Veritabani.Calistir(B_SQL, SQL & " AND a_ambid = @AMB", "@MAX", Val(V_SIL(TextBox14.Text)), "@MIN", Val(V_SIL(TextBox15.Text)),
                                                     "@ABC", ComboBox2.Text, "@SID", CLng(Val(K_ID.Text)), "@AMB", CLng(XGrid3.X_NULN(I, "a_id")))
            End If
        Next
        If Not SECILI Then
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@MAX", Val(V_SIL(TextBox14.Text)), "@MIN", Val(V_SIL(TextBox15.Text)),
                                                 "@ABC", ComboBox2.Text, "@SID", CLng(Val(K_ID.Text)))
        End If
        SORU("Bilgi", "Depo değerleri güncellendi.", "T")
    End Sub

    ''' <summary>Copies the card into the firm's backup company, as the cash card does (KASA Button32).</summary>
    Private Sub B_EXT_YEDEKLE_Click(sender As Object, e As EventArgs) Handles B_EXT_YEDEKLE.Click
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Yeni kayıtlar kaydedilmeden yedeklenemez.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        Dim KOP As New transfer.Stok_Kopyala
        KOP.KB_SQL = B_SQL
        KOP.HB_SQL = KUL.Y_SQL
        KOP.Kopyala_Stok(CLng(Val(K_ID.Text)))
        If KOP.zet_Islem Then
            SORU("Bilgi", Sozlukde_Bul("Kayıt Yedeklendi. Yeni Id Numarası :  ", L_LISAN) & KOP.Yeni_ID, "T")
        ElseIf KOP.zet_Sonuc = 1 OrElse KOP.zet_Sonuc = 2 Then
            SORU("Uyarı", KOP.zet_Bilgi, "T")
        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>The card copied by B_KOPYALA, which B_YAPISTIR puts into a new card.</summary>
    Private KOPYA_ID As Long = 0

    Private Sub B_KOPYALA_Click(sender As Object, e As EventArgs) Handles B_KOPYALA.Click
        KOPYA_ID = CLng(Val(K_ID.Text))
        If KOPYA_ID = 0 Then SORU("Uyarı", "Kopyalanacak stok kartı seçilmemiş.", "T")
    End Sub

    ''' <summary>Fills the card on screen from the copied one and leaves it a new record with its own code.</summary>
    Private Sub B_YAPISTIR_Click(sender As Object, e As EventArgs) Handles B_YAPISTIR.Click
        If KOPYA_ID = 0 Then Exit Sub
        Dim TBL As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", KOPYA_ID)
        If TBL.Rows.Count = 0 Then Exit Sub
        Dim KOD As String = TextBox1.Text
        temizle()
        Kart_Doldur(TBL)
        ' The barcodes belong to the copied card; B_KAYIT refuses them twice.
        TextBox41.Text = "" : Tmetin1.Metin.Text = "" : Tmetin2.Metin.Text = ""
        TextBox1.Text = KOD
        TextBox1.Focus()
    End Sub

    ''' <summary>The additional barcodes (stoklot): Button31 adds the one in TextBox64, Button32 removes the one chosen in DG3.</summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        Dim BARKOD As String = Trim(TextBox64.Text)
        If Val(K_ID.Text) = 0 OrElse BARKOD = "" Then Exit Sub
        Dim VAR_MI As Object = Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT a_kod FROM " & KUL.tfrm & "stok WHERE a_barkod = @B OR a_1brmbar = @B OR a_2brmbar = @B", "@B", BARKOD)
        If VAR_MI Is Nothing OrElse IsDBNull(VAR_MI) Then VAR_MI = Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT a_sid FROM " & KUL.tfrm & "stoklot WHERE a_lotadi = @B", "@B", BARKOD)
        If VAR_MI IsNot Nothing AndAlso Not IsDBNull(VAR_MI) Then
            SORU("Dikkat!!!", "Bu barkod başka bir stokta kullanılıyor.", "T")
            TextBox64.Focus() : Exit Sub
        End If
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stoklot (a_sid, a_kod, a_adi, a_lotadi, a_birim, a_bcarp, a_fiyat, a_bartip) VALUES (@SID, @KOD, @ADI, @B, @BRM, 1, @FIY, @TIP)",
                                             "@SID", CLng(Val(K_ID.Text)), "@KOD", TextBox1.Text, "@ADI", TextBox2.Text, "@B", BARKOD, "@BRM", TextBox3.Text,
                                             "@FIY", Val(V_SIL(TextBox16.Text)), "@TIP", C_BARKOD.Text)
        TextBox64.Text = ""
        Ek_Barkod_Yukle()
        TextBox64.Focus()
    End Sub

    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        If DG3.RowCount = 0 Then Exit Sub
        Dim SATIR As Integer = DG3.X_Secili_Satir
        If SORU("Uyarı", DG3.X_NULA(SATIR, "Barkod_Nosu") & " barkodu silinsin mi?", "HE") = XL_Hayir Then Exit Sub
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "stoklot WHERE a_id = @ID AND a_sid = @SID", "@ID", CLng(DG3.X_NULN(SATIR, "a_id")), "@SID", CLng(Val(K_ID.Text)))
        Ek_Barkod_Yukle()
    End Sub

    Private Sub TextBox64_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox64.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button31_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The orders of the card (XGrid7): dated in the range, of the chosen order type and customer,
    ''' open (something left to deliver), closed or all.
    ''' </summary>
    Private Sub SimpleButton25_Click(sender As Object, e As EventArgs) Handles SimpleButton25.Click
        Dim SQL As String
        Dim PRM As New List(Of Object)
        SQL = "SELECT DET.a_tarih, CARI.a_adi, DET.a_ack, DET.a_tel, DEPO.a_adi AS a_depo, DET.a_mik, DET.a_kapamik,"
        SQL &= " DET.a_mik - DET.a_kapamik AS a_kalan, DET.a_brmfiy, DET.a_isktut, DET.a_tutar, DET.a_tur, DET.a_id"
        SQL &= " FROM " & KUL.tper & "sipdet AS DET"
        SQL &= " INNER JOIN " & KUL.tper & "sipmas AS MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS CARI ON MAS.a_cari_id = CARI.a_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS DEPO ON DET.a_ambar_id = DEPO.a_id"
        SQL &= " WHERE DET.a_stok_id = @SID"
        PRM.AddRange({"@SID", CLng(Val(K_ID.Text))})
        If Tb_SipTar1.TarihUk <> "" AndAlso IsDate(Tb_SipTar1.TextBox1.Text) Then SQL &= " AND DET.a_tarih >= @T1" : PRM.AddRange({"@T1", Tb_SipTar1.TarihUk})
        If Tb_SipTar2.TarihUk <> "" AndAlso IsDate(Tb_SipTar2.TextBox1.Text) Then SQL &= " AND DET.a_tarih <= @T2" : PRM.AddRange({"@T2", Tb_SipTar2.TarihUk})
        If Grup_Id(CB_SipTur) <> 0 Then SQL &= " AND DET.a_tur = @TUR" : PRM.AddRange({"@TUR", Grup_Id(CB_SipTur)})
        If Val(Txt_SipCari.Tag) <> 0 AndAlso Trim(Txt_SipCari.Text) <> "" Then SQL &= " AND MAS.a_cari_id = @CARI" : PRM.AddRange({"@CARI", CLng(Val(Txt_SipCari.Tag))})
        Select Case CB_SipDurum.SelectedIndex
            Case 0 : SQL &= " AND DET.a_mik - DET.a_kapamik > 0"
            Case 1 : SQL &= " AND DET.a_mik - DET.a_kapamik <= 0"
        End Select
        SQL &= " ORDER BY DET.a_tarih, DET.a_id"
        XGrid7.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM.ToArray)
    End Sub
    ''' <summary>
    ''' The barcodes of the 1st and 2nd units get their type from their length, as the main barcode
    ''' does (TextBox41_LostFocus); other lengths leave the type as it is.
    ''' </summary>
    Private Sub Birim_Barkod_LostFocus(sender As Object, e As EventArgs) Handles Tmetin1.xEYAZ_LostFocus, Tmetin2.xEYAZ_LostFocus
        Dim M As eyaz.Tmetin = CType(sender, eyaz.Tmetin)
        Dim CB As ComboBox = If(M Is Tmetin1, C_BARKOD1BRM, C_BARKOD2BRM)
        M.Metin.Text = M.Metin.Text.Replace("'", "´")
        Select Case Len(M.Metin.Text)
            Case 4 : CB.Text = "PLU"
            Case 5, 6 : CB.Text = "TERAZİ"
            Case 8 : CB.Text = "EAN8"
            Case 13 : CB.Text = "EAN13"
            Case 14 : CB.Text = "EAN14"
        End Select
    End Sub

    ''' <summary>The special consumption tax of the card: TextBox60 shows its code, its Tag keeps the id B_KAYIT writes.</summary>
    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        Dim YAR As A_YARDIM = Yardim_Ac("OTV_Y")
        If YAR.KOD <> "" Then
            TextBox60.Text = YAR.KOD
            TextBox60.Tag = YAR.ID
        End If
        YAR.Dispose()
        TextBox60.Focus()
    End Sub
    ''' <summary>
    ''' F5 in a barcode box makes a new barcode of the box's type (EAN13 when none is chosen), as the
    ''' price update form does for cards without one.
    ''' </summary>
    Private Sub Barkod_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox41.KeyDown, Tmetin1.xEYAZ_KeyDown, Tmetin2.xEYAZ_KeyDown
        If e.KeyCode <> Keys.F5 Then Exit Sub
        Dim CB As ComboBox = If(sender Is Tmetin1, C_BARKOD1BRM, If(sender Is Tmetin2, C_BARKOD2BRM, C_BARKOD))
        If CB.Text = "" Then CB.Text = "EAN13"
        Dim YENI As String = BARKOD_URET(CB.Text)
        If sender Is TextBox41 Then TextBox41.Text = YENI Else CType(sender, eyaz.Tmetin).Metin.Text = YENI
    End Sub

    ''' <summary>The tax code typed into TextBox60 is looked up (F3 opens the list); an unknown code leaves no id.</summary>
    Private Sub TextBox60_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox60.KeyDown
        If e.KeyCode = Keys.F3 Then Button25_Click(sender, e)
    End Sub

    Private Sub TextBox60_LostFocus(sender As Object, e As EventArgs) Handles TextBox60.LostFocus
        TextBox60.Tag = Val(VT_BILGI(KUL.tfrm & "otv", "a_kod", "a_id", TextBox60.Text))
        If Val(TextBox60.Tag) = 0 Then TextBox60.Text = ""
    End Sub

#End Region

End Class
