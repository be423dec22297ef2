' Runs the quick purchase waybill form: it lays out the lines grid, loads a document header from
' stkgmas by type and number, and fills the grid through stok_fisi. Line and document totals are
' computed in the grid and on labels, and belge_toplam and belge_kaydet then write those label
' values back. The form's state is shared across methods: CARI and DEPO hold the supplier and
' warehouse ids, K_ID.Text holds the document id, FTUR.Tag holds the type, KKON.Text marks a new
' or existing record, and an enabled Button7 means the document is not approved. On approval,
' stok_yansit copies the document into the movement tables and adjusts stock quantities, and
' withdrawal undoes both; printing reads only those movement rows.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_ALISB
    Inherits System.Windows.Forms.Form

    ''' <summary>Satır sütunları: stok_fisi'nin takma adlarıyla aynı adlar (bos, skod ... sid).</summary>
    Public Sub Grid1_Yukle()
        TGrid1.eyaz_Yukle(Me, False, True, False, True, True, "TGrid1")
        ' Every four entries describe one column, in the order name, caption, width and visible
        ' flag, and the grid's column order follows this array.
        Dim K() As Object = {"bos", " ", 5, True, "skod", "Stok Kodu", 90, True, "sadi", "Stok Adı", 200, True,
            "smik", "Miktar", 60, True, "sbrm", "Birim", 50, True, "sfiyat", "Br.Fiyat", 80, True, "skdvo", "KDV %", 45, True,
            "sisko", "İsk %", 45, True, "stutar", "Tutar", 90, True, "S", "S", 20, False, "sisktut", "İsk.Tut", 70, False,
            "skdvtut", "KDV Tut", 70, False, "sdovtur", "Döviz", 40, False, "sdovtut", "Döv.Tut", 70, False, "sdovkur", "Kur", 50, False,
            "itur", "Tür", 20, False, "ino", "No", 20, False, "tut_kdv", "KDV Tutarı", 80, True, "tut_isk", "İsk.Tutarı", 80, True,
            "tut_top", "Toplam", 90, True, "per_id", "Per.Id", 20, False, "per_ad", "Personel", 100, True,
            "sira", "Sıra", 20, False, "sirano", "Sıra No", 20, False, "sid", "Stok Id", 20, False}
        ' Stepping by four with i \ 4 as the column index gives, for example, i = 4 → column 1,
        ' named "skod", captioned "Stok Kodu", 90 wide and visible; the caption K(i + 1) is passed
        ' ahead of the name K(i).
        For i As Integer = 0 To K.Length - 1 Step 4
            TGrid1.eyaz_Kolon_Ekle2("T0", i \ 4, CStr(K(i + 1)), CStr(K(i)), CInt(K(i + 2)), 200, "", "", 0, False, CBool(K(i + 3)), False, Color.Turquoise, Color.Blue)
        Next
        ' One blank row is created at once, so code that reads cell ("bos", 0) right after loading
        ' finds a row.
        TGrid1.DGV.RowCount = 1
        KOLON_OKU("TGrid1", TGrid1.DGV, Me)
    End Sub

    ''' <summary>Personel listesi: adı 200 karaktere yaslanmış, ardından a_id (T_kalem_ekle 201. karakterden okur).</summary>
    Public Sub Personel_doldur()
        ' Only personnel whose a_statu equals XL_Aktif are listed, sorted by name.
        Dim TBL As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "personel WHERE a_statu = @STATU ORDER BY a_adi", "@STATU", XL_Aktif)
        ComboBox3.Items.Clear()
        ' The leading empty item, selected at the end, leaves the form with no person chosen by
        ' default.
        ComboBox3.Items.Add("")
        For S As Integer = 0 To TBL.Rows.Count - 1
            ' For example, a person named "Ali" with id 17 becomes "Ali" padded to 200 characters
            ' followed by "17".
            ComboBox3.Items.Add(Yasla(NULA(TBL, S, "a_adi"), 200, "SOL") & NULN(TBL, S, "a_id"))
        Next
        ComboBox3.SelectedIndex = 0
    End Sub

    ''' <summary>True: cari ve ödeme planı alanları değiştirilebilir; False (onaylı belge): kilitli.</summary>
    Public Sub GIZLE(ByVal G As Boolean)
        TextBox14.Enabled = G
        TextBox10.Enabled = G
        Button19.Enabled = G
    End Sub

    Public Sub bilgi_yaz()
        ' The title is built from the current DEPO and CARI ids, so it must be rebuilt after
        ' either one changes.
        Dim X As String = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", DEPO)
        Dim Y As String = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)
        Me.Text = Sozlukde_Bul("Hızlı Alış İrsaliyesi", L_LISAN) & "              Depo : " & X & "        Cari :  " & Y & " "
    End Sub

    Public Sub yeni_belge()
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GIZLE(True)
        ' Belge_Ac receives the K_ID of the document that was open, because K_ID is only cleared
        ' further down.
        Belge_Ac("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
        TextBox5.Text = TTAR.KTAR(Date.Now.ToShortDateString)
        TextBox7.Text = "" : TextBox7.Tag = "" : TextBox8.Text = "" : TextBox9.Text = "" : TextBox13.Text = ""
        TextBox10.Text = "" : TextBox10.Tag = "" : Label24.Text = ""
        K_ID.Text = "" : K_ID.Tag = ""
        ' The warehouse carries over from the previous document, and only a zero id falls back to
        ' the user's default warehouse.
        If DEPO = 0 Then DEPO = KUL.ID_DEPO
        TextBox12.Tag = DEPO : TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", DEPO)
        ' Each new document starts with supplier id 1.
        CARI = 1 : TextBox14.Tag = Trim(Str(CARI)) : TextBox14.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
        ' Enabling Button7 marks the document as editable and unapproved, which the grid, line
        ' entry and delete handlers all check.
        TextBox7.ReadOnly = True : Button7.Enabled = True : TextBox20.Enabled = True
        Label17.Text = "" : Label12.Text = "" : Label5.Text = "" : TextBox20.Text = "" : TextBox1.Text = ""
        BFis_Kaydet.Text = XL_ONAYLA
        TGrid1.DGV.ReadOnly = False
        ' Clearing the grid and adding one row leaves exactly one blank placeholder row.
        TGrid1.DGV.Rows.Clear()
        TGrid1.DGV.Rows.Add()
        bilgi_yaz()
    End Sub

    ''' <summary>TextBox7'deki numaralı irsaliyeyi yükler; bulunamazsa o numarayla yeni belge açar.</summary>
    Public Sub belge_oku()
        ' The typed number is kept because yeni_belge clears TextBox7, and it is put back after a
        ' miss.
        Dim ET As String = TextBox7.Text
        Dim BT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_kod = @KOD",
                                                         "@TUR", Val(FTUR.Tag), "@KOD", ET)
        If BT.Rows.Count = 0 Then
            yeni_belge()
            TextBox7.Text = ET
            T_TOPLAM_HESAPLA()
            Exit Sub
        End If
        ' The lock test runs before any field is touched, so a document held by someone else
        ' leaves the form unchanged.
        If Belge_Kilitli_mi("IRSALIYE", Val(FTUR.Tag), NULN(BT, 0, "a_id"), 0) = True Then
            SORU("Dikkat", "Belge başkaları tarafından kullanılıyor.", "T")
            Exit Sub
        End If
        TextBox5.Text = TTAR.KTAR(Trim(NULA(BT, 0, "a_tarih")))
        TextBox7.Text = NULA(BT, 0, "a_kod")
        TextBox13.Text = NULA(BT, 0, "a_bno")
        TextBox9.Text = NULA(BT, 0, "a_ack")
        CARI = NULN(BT, 0, "a_cari_id")
        TextBox14.Tag = Trim(Str(CARI)) : TextBox14.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
        DEPO = NULN(BT, 0, "a_ambar_id")
        TextBox12.Tag = DEPO : TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", DEPO)
        TextBox10.Tag = NULN(BT, 0, "a_oplan_id")
        TextBox10.Text = VT_BILGI(KUL.tfrm & "odepln", "a_id", "a_kod", Val(TextBox10.Tag))
        Label24.Text = VT_BILGI(KUL.tfrm & "odepln", "a_id", "a_adi", Val(TextBox10.Tag))
        TextBox20.Text = Format(NULD(BT, 0, "a_giskonto"), "##,##0.#0######")
        ' K_ID must be set before Belge_Kilitle and stok_fisi run, since both take the id from it.
        K_ID.Text = NULN(BT, 0, "a_id")
        K_ID.Tag = K_ID.Text
        Belge_Kilitle("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        bilgi_yaz()
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        ' A nonzero a_kesin loads the document as approved, with the grid, discount box and lookup
        ' fields locked.
        If NULN(BT, 0, "a_kesin") <> 0 Then
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False : TextBox20.Enabled = False : TGrid1.DGV.ReadOnly = True
            GIZLE(False)
        Else
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True : TextBox20.Enabled = True : TGrid1.DGV.ReadOnly = False
            GIZLE(True)
        End If
        ' Recomputing after the load rewrites each line's amount, discount, VAT and total from its
        ' amount, price and rates.
        T_TOPLAM_HESAPLA()
    End Sub

    ''' <summary>
    ''' Bir satırın tutarları: tutar = miktar × fiyat, iskonto tutar üzerinden yüzde, KDV iskontolu tutar
    ''' üzerinden; "D" fiyatın KDV dahil girildiği anlamına gelir (FATURA_ALISB.KALEM_HESAPLA ile aynı hesap).
    ''' </summary>
    Public Sub SATIR_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)
        ' An out-of-range row index is ignored rather than raising an error.
        If SATIR < 0 OrElse SATIR >= TGrid1.DGV.Rows.Count Then Exit Sub
        ' V_SIL is applied to the amount and the price, but not to the VAT and discount rates.
        Dim bmik As Double = Val(V_SIL(TGrid1.DGV.Item("smik", SATIR).Value & ""))
        Dim bfiy As Double = Val(V_SIL(TGrid1.DGV.Item("sfiyat", SATIR).Value & ""))
        Dim bkdo As Double = Val(TGrid1.DGV.Item("skdvo", SATIR).Value & "")
        Dim bisko As Double = Val(TGrid1.DGV.Item("sisko", SATIR).Value & "")
        ' With "D", the price is first reduced to its value before VAT; for example, 11.80 at 18%
        ' becomes 10.00.
        If KDV_DH = "D" Then bfiy = bfiy / (1 + bkdo / 100)
        ' For example, 10 × 5.00 with 10% discount and 18% VAT gives tutar 50, discount 5, VAT (50
        ' − 5) × 0.18 = 8.10, and total 53.10.
        Dim btut As Double = bmik * bfiy
        Dim iskt As Double = btut / 100 * bisko
        Dim bkdv As Double = ((btut - iskt) / 100) * bkdo
        TGrid1.DGV.Item("stutar", SATIR).Value = btut
        TGrid1.DGV.Item("tut_isk", SATIR).Value = iskt
        TGrid1.DGV.Item("tut_kdv", SATIR).Value = bkdv
        TGrid1.DGV.Item("tut_top", SATIR).Value = btut + bkdv - iskt
        TGrid1.DGV.Item("sisktut", SATIR).Value = iskt
        TGrid1.DGV.Item("skdvtut", SATIR).Value = bkdv
    End Sub

    ''' <summary>Belge toplamları: Label17 tutar, Label12 KDV, Label5 genel toplam (alt iskonto TextBox20 düşülür).</summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim TUTAR As Double = 0, KDV As Double = 0, GTOP As Double = 0
        For S As Integer = 0 To TGrid1.DGV.Rows.Count - 1
            ' Rows with no stock id, such as the blank placeholder row, add nothing to the totals.
            If Val(TGrid1.DGV.Item("sid", S).Value & "") = 0 Then Continue For
            ' The totals always pass "H", so prices in the grid are taken as excluding VAT.
            SATIR_HESAPLA(S, "H")
            ' TUTAR adds up the amounts before discount; discount only lowers the grand total
            ' through tut_top.
            TUTAR += Val(TGrid1.DGV.Item("stutar", S).Value & "")
            KDV += Val(TGrid1.DGV.Item("tut_kdv", S).Value & "")
            GTOP += Val(TGrid1.DGV.Item("tut_top", S).Value & "")
        Next
        ' The footer discount is taken off the grand total only; for example, lines totalling
        ' 53.10 with 3 in TextBox20 show 50.10, while the tutar and VAT labels stay the same.
        GTOP = GTOP - Val(V_SIL(TextBox20.Text))
        Label17.Text = Format(kurus(TUTAR, 2), "###,##0.00")
        Label12.Text = Format(kurus(KDV, 2), "###,##0.00")
        Label5.Text = Format(kurus(GTOP, 2), "###,##0.00")
    End Sub

    ''' <summary>Başlığın açıklama, iskonto ve toplamlarını yazar; cari, depo ve onay olduğu gibi kalır.</summary>
    Public Sub belge_toplam()
        ' Only an existing document that has already been saved is updated; a new one is left for
        ' belge_kaydet to insert.
        If Val(K_ID.Text) = 0 Or KKON.Text = X_YENI_KAYIT Then Exit Sub
        ' The totals are read back from the formatted labels, so T_TOPLAM_HESAPLA has to run
        ' first, as the delete and discount handlers do.
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkgmas SET a_ack = @ACK, a_giskonto = @GISK, a_isktop = @ISK, a_kdvtop = @KDV, a_tuttop = @TUT," &
            " a_muser = @MUSER, a_mdate = @MDATE, a_mtime = @MTIME WHERE a_tur = @TUR AND a_id = @ID",
            "@ACK", TextBox9.Text, "@GISK", Val(V_SIL(TextBox20.Text)), "@ISK", Val(V_SIL(Label17.Text)), "@KDV", Val(V_SIL(Label12.Text)),
            "@TUT", Val(V_SIL(Label5.Text)), "@MUSER", Val(KUL.KOD), "@MDATE", Date.Now.Date, "@MTIME", Date.Now.ToShortTimeString,
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))
    End Sub

    ''' <summary>Yeni belgede başlığı ekler (EVRAK_EKLE); eskide başlığı ve satırlarını kesin bayrağıyla günceller.</summary>
    Public Sub belge_kaydet(ByVal kesin As Long)
        T_TOPLAM_HESAPLA()
        ' A new document is only inserted through EVRAK_EKLE, so the kesin flag has no effect on
        ' this path.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
            bilgi_yaz()
            Exit Sub
        End If
        ' The number must be unique among other documents of the same type; the current id is
        ' excluded so that re-saving is allowed.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_kod = @KOD AND a_id <> @ID",
                                                         "@TUR", Val(FTUR.Tag), "@KOD", TextBox7.Text, "@ID", Val(K_ID.Text))
        If DT.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' TextBox5 must hold text that CDate can read as a date, because CDate raises an exception
        ' otherwise.
        Dim TAR As Date = CDate(TextBox5.Text)
        ' The lines are updated only when the header update returns zero or more.
        If SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkgmas SET a_kod = @KOD, a_bno = @BNO, a_ack = @ACK, a_cari_id = @CARI, a_ambar_id = @DEPO," &
            " a_oplan_id = @OPLAN, a_tarih = @TAR, a_giskonto = @GISK, a_isktop = @ISK, a_kdvtop = @KDV, a_tuttop = @TUT, a_kesin = @KESIN," &
            " a_muser = @MUSER, a_mdate = @MDATE, a_mtime = @MTIME WHERE a_tur = @TUR AND a_id = @ID",
            "@KOD", TextBox7.Text, "@BNO", TextBox13.Text, "@ACK", TextBox9.Text, "@CARI", CARI, "@DEPO", DEPO, "@OPLAN", Val(TextBox10.Tag),
            "@TAR", TAR, "@GISK", Val(V_SIL(TextBox20.Text)), "@ISK", Val(V_SIL(Label17.Text)), "@KDV", Val(V_SIL(Label12.Text)),
            "@TUT", Val(V_SIL(Label5.Text)), "@KESIN", kesin, "@MUSER", Val(KUL.KOD), "@MDATE", Date.Now.Date, "@MTIME", Date.Now.ToShortTimeString,
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)) >= 0 Then
            ' Each stored line receives the header's supplier, warehouse, approval flag and date,
            ' so line rows match the header.
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "stkgdet SET a_cari_id = @CARI, a_ambar_id = @DEPO, a_kesin = @KESIN, a_tarih = @TAR WHERE a_tur = @TUR AND a_id = @ID",
                "@CARI", CARI, "@DEPO", DEPO, "@KESIN", kesin, "@TAR", TAR, "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))
        End If
        bilgi_yaz()
    End Sub

    ''' <summary>
    ''' İrsaliye cari hesaba borç/alacak yazmaz (fatura yazar); onay ve iptal yalnızca stok hareketini
    ''' (stok_yansit) değiştirir, burada yapılacak muhasebe yansıması yoktur.
    ''' </summary>
    Public Sub belge_yansit(ByVal kesin As Long)
    End Sub

    ''' <summary>
    ''' kesin = 1: stkgmas/stkgdet satırlarını giriş (G) hareketi olarak stkhmas/stkhdet'e kopyalar ve stok
    ''' miktarlarını artırır; kesin = 0: bu kopyaları siler ve miktarları geri alır (IRSALIYE_AL.stok_yansit gibi).
    ''' </summary>
    Public Sub stok_yansit(ByVal kesin As Long)
        ' The "G" marker tags every movement row that is written or deleted here as a goods-in
        ' entry of this document.
        Dim GC As String = "G"
        Dim TUR As Long = Val(FTUR.Tag), ID As Long = Val(K_ID.Text)
        Dim SRc As String
        If kesin = 1 Then
            ' The header copy sets a_fatbag to 0 and takes every other column from stkgmas as it
            ' stands.
            SRc = "INSERT INTO " & KUL.tper & "stkhmas (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fatbag)"
            SRc &= " SELECT N'" & GC & "', a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, 0"
            SRc &= " FROM " & KUL.tper & "stkgmas WHERE a_tur = @TUR AND a_id = @ID"
            SqlServer.Veritabani.Calistir(B_SQL, SRc, "@TUR", TUR, "@ID", ID)
            SRc = "INSERT INTO " & KUL.tper & "stkhdet (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)"
            SRc &= " SELECT N'" & GC & "', a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy"
            SRc &= " FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID"
            SqlServer.Veritabani.Calistir(B_SQL, SRc, "@TUR", TUR, "@ID", ID)
        ElseIf kesin = 0 Then
            ' Withdrawal deletes only the "G" movement rows of this type and id, the same rows the
            ' approval branch copied.
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhmas WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhdet WHERE a_gc = @GC AND a_tur = @TUR AND a_id = @ID", "@GC", GC, "@TUR", TUR, "@ID", ID)
        Else
            ' Any flag other than 0 or 1 leaves both the tables and the quantities unchanged.
            Exit Sub
        End If
        ' The quantities come from the document lines in stkgdet in both branches, so approving
        ' and then withdrawing the same lines evens out.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_ambar_id, a_mik FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        For S As Integer = 0 To T.Rows.Count - 1
            Dim STOK As Double = NULD(T, S, "a_stok_id"), AMBAR_ID As Double = NULD(T, S, "a_ambar_id"), Miktar As Double = NULD(T, S, "a_mik")
            ' For example, a 10-unit line sends "G+" with 10 on approval and "G-" with 10 on
            ' withdrawal, to both the stock and the warehouse totals.
            Dim ISLEM As String = If(kesin = 1, "G+", "G-")
            BG.stok_miktar(STOK, Miktar, ISLEM) : BG.depo_stok_miktar(AMBAR_ID, STOK, Miktar, ISLEM)
        Next
    End Sub

    ''' <summary>Onaylı irsaliyeyi yazdırır: hareket satırlarını stokla birleştirip r_irs_al_TUR.frx raporuyla gösterir.</summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An enabled Button7 means the document is not approved, and such a document has no
        ' movement rows to print.
        If Button7.Enabled Then
            SORU("Uyarı", "Onaylanmamış İrsaliye yazdırılamaz.", "T")
            Exit Sub
        End If
        ' The data is read from the movement tables filled by stok_yansit, and the left joins keep
        ' lines whose supplier or stock record is missing.
        Dim SQL As String = "SELECT m.a_kod AS Belge_No, m.a_tarih AS Tarih, m.a_ack AS Aciklama, c.a_kod AS Cari_Kod, c.a_adi AS Cari_Adi," &
            " s.a_kod AS Stok_Kod, s.a_adi AS Stok_Adi, d.a_mik AS Miktar, d.a_sbrm AS Birim, d.a_brmfiy AS Birim_Fiyat, d.a_kdv AS Kdv_Yuzde," &
            " d.a_kdvtut AS Kdv_Tutar, d.a_isktut AS Isk_Tutar, d.a_tutar AS Tutar, m.a_tuttop AS Genel_Toplam" &
            " FROM " & KUL.tper & "stkhmas m INNER JOIN " & KUL.tper & "stkhdet d ON m.a_gc = d.a_gc AND m.a_tur = d.a_tur AND m.a_id = d.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "cari c ON m.a_cari_id = c.a_id LEFT OUTER JOIN " & KUL.tfrm & "stok s ON d.a_stok_id = s.a_id" &
            " WHERE m.a_tur = @TUR AND m.a_id = @ID ORDER BY d.a_sira"
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, SQL, "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))
        ' The table is named VERI, and the same table is passed as both report data sources.
        DT.TableName = "VERI"
        Dim FR_GSTER As New FR_Goster()
        FR_GSTER.R_TUR = "DATA1"
        ' The report file follows the document type; for example, type 3 uses "r_irs_al_3.frx".
        FR_GSTER.R_DOSYA = "r_irs_al_" & Val(FTUR.Tag) & ".frx"
        FR_GSTER.R_VERI = DT
        FR_GSTER.R_VERI1 = DT
        FR_GSTER.R_SQL = ""
        FR_GSTER.MdiParent = F_ANA
        FR_GSTER.Show()
    End Sub

End Class
