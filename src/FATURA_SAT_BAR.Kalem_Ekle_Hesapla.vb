' Builds, prices, saves and totals the lines of the barcode sales invoice. T_kalem_ekle finds the
' stock card for a code or barcode through ST_KART and saves a new invoice first with EVRAK_EKLE.
' It then fills a grid row from the card and an X_Fiyat_Bilgi price lookup, recalculates the row
' and the totals, inserts the row into stkcdet and writes the header with belge_toplam.
' T_TOPLAM_HESAPLA writes its totals to labels, and belge_toplam reads those labels back, so the
' totals must be recalculated before the header is saved. Secilenleri_Ekle runs T_kalem_ekle for
' each selected stock row and then reloads the grid.
Imports eyaz
Imports eyaz.eyazdll4

' Members of the barcode sales invoice that its other pieces call, as on
' the sales invoice it copies (FATURA_SAT: T_TOPLAM_HESAPLA without the export choice this form
' lacks, PuanHesaplaGoster, IslemNoGetir, belge_toplam) and from the sales waybill
' (IRSALIYE_SAT.T_kalem_ekle), with this form's own defaults: the user's branch and warehouse
' (KUL.ID_SUBE, KUL.ID_DEPO) and no price list.
Partial Public Class FATURA_SAT_BAR

    ''' <summary>Recalculates one line; see Belge_Ortak.Fatura_Kalem_Hesapla.</summary>
    Public Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String, ByVal CA As String)
        ' Passes this form's grid and its decimal-place setting BASAMAK to the shared calculation.
        ' KDV_DH is "D" or "H", chosen by invoice type in T_kalem_ekle.
        Fatura_Kalem_Hesapla(XGrid1, SATIR, KDV_DH, CA, BASAMAK)
    End Sub

    ''' <summary>Saves the header fields and totals of this invoice to stkcmas.</summary>
    Sub belge_toplam()
        ' The row is found by invoice type (FTUR.Tag) and record id (K_ID.Text), and a_kod and
        ' a_bno both take the transaction number. Every amount comes from a total label, so it is
        ' only as current as the last T_TOPLAM_HESAPLA.
        Dim S As String = "UPDATE " & KUL.tper & "stkcmas SET a_kod = @KOD, a_bno = @KOD, a_ack = @ACK, a_cari_id = @CARI, a_did = @DID, a_dkur = @DKUR, a_dtut = @DTUT,"
        S &= " a_kalisktop = @KALISK, a_otvtop = @OTV, a_oivt = @OIV, a_isktop = @ISK, a_kdvtop = @KDV, a_tuttop = @TUT,"
        S &= " a_fcari = @FCARI, a_fadres1 = @FADRES1, a_fadres2 = @FADRES2, a_fvno = @FVNO, a_fvda = @FVDA, a_muser = @USER, a_mdate = @MDATE, a_mtime = @MTIME"
        S &= " WHERE a_tur = @TUR AND a_id = @ID"
        ' The labels hold formatted text such as "1,234.50", and Val alone would stop at the comma
        ' and return 1, so each label goes through V_SIL first. The modification date is passed
        ' through TTAR.TR2UK and the time is taken as short time text.
        Global.SqlServer.Veritabani.Calistir(B_SQL, S, "@KOD", TextBox7.Text, "@ACK", TextBox9.Text, "@CARI", Val(TextBox19.Tag),
            "@DID", Val(ComboBox23.SelectedValue), "@DKUR", Tsayi1.D_Deger, "@DTUT", Val(V_SIL(Label92.Text)), "@KALISK", Val(V_SIL(Label94.Text)),
            "@OTV", Val(V_SIL(Label51.Text)), "@OIV", Val(V_SIL(Label76.Text)), "@ISK", Val(V_SIL(Label17.Text)), "@KDV", Val(V_SIL(Label12.Text)),
            "@TUT", Val(V_SIL(Label5.Text)), "@FCARI", TextBox15.Text, "@FADRES1", TextBox16.Text, "@FADRES2", TextBox17.Text, "@FVNO", TextBox18.Text,
            "@FVDA", TextBox21.Text, "@USER", Val(KUL.KOD), "@MDATE", TTAR.TR2UK(Date.Now.ToShortDateString), "@MTIME", Date.Now.ToShortTimeString,
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text))
    End Sub

    ''' <summary>
    ''' Fills grid row Satirx with item KOD (code or barcode) and quantity Miktar and adds it to the
    ''' invoice as a new stkcdet line (a new invoice is saved first).
    ''' </summary>
    Public Sub T_kalem_ekle(ByVal Satirx As Integer, ByVal KOD As String, ByVal Miktar As Double)
        Dim XG = XGrid1.GridView1
        Dim XPF As New X_Fiyat_Bilgi
        Dim F As Double
        Dim ReferansTuru As String = ""
        ' When no card matches the code, an empty code simply ends the call. For any other code
        ' the user may open a new stock card with the code already in both its code and barcode
        ' boxes.
        If Not ST_KART.BUL(KOD) Then
            If KOD = "" Then Exit Sub
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                Dim STP As New STOK_A
                STP.TextBox1.Text = KOD
                STP.TextBox2.Text = KOD
                STP.ShowDialog()
            End If
            ' The card is looked up again after the dialog. If it still cannot be found, because
            ' the user declined or did not save, the code is cleared from the row and nothing is
            ' written.
            If Not ST_KART.BUL(KOD) Then
                XG.SetRowCellValue(Satirx, "skod", "")
                XGrid1.Focus()
                Exit Sub
            End If
        End If
        ' A new invoice has no stkcmas row yet, so it is saved first. The line insert below needs
        ' the type and id of a saved invoice, and it stops here if that save fails.
        If KKON.Text = X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then Exit Sub
        End If
        ' A non-zero S100_BarMik on the found card replaces the quantity passed in. For example, a
        ' call with 1 for a card holding 12 enters 12.
        If ST_KART.SKART.S100_BarMik <> 0 Then Miktar = ST_KART.SKART.S100_BarMik
        ' Cards with reference type "A" enter with quantity 0 and reference kind "RBK". Degeri_Yay
        ' skips RBK lines, and the grid's change handler locks code, quantity and unit on type "A"
        ' lines.
        If ST_KART.SKART.S43_a_reftip = "A" Then
            Miktar = 0
            ReferansTuru = "RBK"
        End If
        Dim SIRA As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EBID FROM " & KUL.tper & "stkcdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "EBID") + 1

        ' The price is looked up for a sale with no price list (Fil_F_List_Id 0), using this
        ' customer, the user's branch, the invoice date and the found card. The results come back
        ' in the RET_ fields.
        With XPF
            .Fil_AL_SAT = "SAT"
            .Fil_Tur = CLng(Val(FTUR.Tag))
            .Fil_F_List_Id = 0
            .Fil_Cari_Id = CLng(Val(TextBox19.Tag))
            .Fil_Cari_Kod = TextBox19.Text
            .Fil_Sube_Id = KUL.ID_SUBE
            .Fil_Isl_Tarih = TextBox5.Text
            .Fil_STB = ST_KART
            .X_Fiyat_Getir()
        End With
        F = XPF.RET_Fiyat
        ' When the lookup returns no first discount, the card's default sales discount S10_sisk is
        ' used instead.
        If XPF.RET_Isk1 = 0 Then XPF.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)

        ' Cards with S16_fliste "E" are entered in currency 0 at rate 1. All other cards take the
        ' currency from the price lookup and that currency's rate on the invoice date.
        If ST_KART.SKART.S16_fliste = "E" Then
            XG.SetRowCellValue(Satirx, "sdovtur", 0)
            XG.SetRowCellValue(Satirx, "sdovkur", 1)
            XG.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
        Else
            XG.SetRowCellValue(Satirx, "sdovtur", XPF.RET_DovizID)
            XG.SetRowCellValue(Satirx, "sdovkur", doviz_kuru(XPF.RET_DovizID, TextBox5.Text))
            XG.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", XPF.RET_DovizID))
        End If
        XG.SetRowCellValue(Satirx, "sid", ST_KART.SKART.S00_id)
        XG.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
        XG.SetRowCellValue(Satirx, "sadi", ST_KART.SKART.S02_adi)
        XG.SetRowCellValue(Satirx, "sack", ST_KART.SKART.S02_adi)
        XG.SetRowCellValue(Satirx, "smik", Miktar)
        XG.SetRowCellValue(Satirx, "sbrm", ST_KART.SKART.S03_birim)
        XG.SetRowCellValue(Satirx, "sfiyat", F)
        XG.SetRowCellValue(Satirx, "skdvo", Val(ST_KART.SKART.S08_sakdvor))
        XG.SetRowCellValue(Satirx, "a_selo", ST_KART.SKART.S22_selo)
        XG.SetRowCellValue(Satirx, "sisko", XPF.RET_Isk1)
        XG.SetRowCellValue(Satirx, "sisko1", XPF.RET_Isk2)
        XG.SetRowCellValue(Satirx, "sisko2", XPF.RET_Isk3)
        XG.SetRowCellValue(Satirx, "sisko3", XPF.RET_Isk4)
        XG.SetRowCellValue(Satirx, "sisko4", XPF.RET_Isk5)
        XG.SetRowCellValue(Satirx, "sisko5", XPF.RET_Isk6)
        ' stutar starts equal to the unit price F. The computed amounts the INSERT reads (tut_kdv,
        ' tut_isk, tut_top and the others) are left to T_KALEM_HESAPLA below.
        XG.SetRowCellValue(Satirx, "stutar", F)
        XG.SetRowCellValue(Satirx, "a_indirim", 0)
        XG.SetRowCellValue(Satirx, "a_fatfiyat", 0)
        XG.SetRowCellValue(Satirx, "a_reftip", ST_KART.SKART.S43_a_reftip)
        XG.SetRowCellValue(Satirx, "a_reftur", ReferansTuru)
        XG.SetRowCellValue(Satirx, "sopsgun", ST_KART.SKART.S102_a_opsgun)
        XG.SetRowCellValue(Satirx, "sira", SIRA)
        XG.SetRowCellValue(Satirx, "sirano", SIRA)
        XG.SetRowCellValue(Satirx, "itur", Val(FTUR.Tag))
        XG.SetRowCellValue(Satirx, "ino", Val(K_ID.Text))
        XG.SetRowCellValue(Satirx, "sbrmmik", Miktar)
        ' A code read from a unit or lot barcode enters in that unit.
        Select Case ST_KART.SKART.S99_Nerede_Buldun
            Case "a_1brmbar"
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S24_a_1birim)
                ' The unit price is the base price times the unit's multiplier. For example, a
                ' base price of 2.50 with a multiplier of 12 gives 30 per unit.
                XG.SetRowCellValue(Satirx, "sbrmfiy", F * ST_KART.SKART.S25_a_1brmcar)
                XG.SetRowCellValue(Satirx, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
            Case "a_2brmbar"
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S29_a_2birim)
                XG.SetRowCellValue(Satirx, "sbrmfiy", F * ST_KART.SKART.S30_a_2brmcar)
                XG.SetRowCellValue(Satirx, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
            Case "a_lotadi"
                ' A lot entry takes its unit price directly from the card's S47_a_EK_brmfiy and
                ' does not multiply F.
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S44_a_EK_birim)
                XG.SetRowCellValue(Satirx, "sbrmfiy", ST_KART.SKART.S47_a_EK_brmfiy)
                XG.SetRowCellValue(Satirx, "sbrmcarp", ST_KART.SKART.S45_a_EK_brmcar)
            Case Else
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S03_birim)
                XG.SetRowCellValue(Satirx, "sbrmfiy", F)
                XG.SetRowCellValue(Satirx, "sbrmcarp", 1)
        End Select
        ' The excise type and rate are both read from the otv table using the card's S15_otv id.
        ' Val turns a missing or empty rate into 0.
        XG.SetRowCellValue(Satirx, "a_otvturu", VT_BILGI(KUL.tfrm & "otv", "a_id", "a_tur", Val(ST_KART.SKART.S15_otv)))
        XG.SetRowCellValue(Satirx, "otvy", Val(VT_BILGI(KUL.tfrm & "otv", "a_id", "a_oran", Val(ST_KART.SKART.S15_otv))))
        XG.SetRowCellValue(Satirx, "oivy", ST_KART.SKART.S21_oivy)
        XG.SetRowCellValue(Satirx, "a_ambar_adi", VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO))
        XG.SetRowCellValue(Satirx, "a_ambar_id", KUL.ID_DEPO)
        ' ComboBox14 holds the person's name in its first 200 characters and the id from character
        ' 201 on, so the two are split apart here.
        XG.SetRowCellValue(Satirx, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
        XG.SetRowCellValue(Satirx, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))

        ' Invoice types 10 and 12 recalculate the line with "D" and all other types with "H".
        ' Button25_Click uses the same 10/12 split when it adds VAT to order prices.
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
            T_KALEM_HESAPLA(Satirx, "D", "")
        Else
            T_KALEM_HESAPLA(Satirx, "H", "")
        End If
        T_TOPLAM_HESAPLA()
        genel.BAS_BILGI(ST_KART.SKART.S01_kod, Label45, KUL.ID_DEPO)

        ' The line is written with a_bloke and a_kesin set to 0, with a_fattur/a_fatid equal to
        ' this invoice's own type and id, and with a_fatfiyat 0. An empty reference kind is stored
        ' as NULL rather than as an empty string.
        Dim SQL As String = "INSERT INTO " & KUL.tper & "stkcdet"
        SQL &= " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack,"
        SQL &= " a_otv, a_otvtut, a_oivy, a_oivt, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_indirim, a_gsisko, a_gsiskt, a_did, a_dtut, a_dkur, a_fatfiyat, a_reftur)"
        SQL &= " VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @CARI, @STOK, @AMBAR, @MIK, @BRMFIY, @KDV, @KDVTUT, @ISK, @ISK1, @ISK2, @ISK3, @ISK4, @ISK5, @ISKTUT, @TUTAR, @ACK,"
        SQL &= " @OTV, @OTVTUT, @OIVY, @OIVT, 0, 0, @PERID, @TUR, @ID, @SBRM, @SBRMCRP, @SBRMMIK, @SBRMFIY, @INDIRIM, @GSISKO, @GSISKT, @DID, @DTUT, @DKUR, 0, @REFTUR)"
        With XGrid1
            ' The header totals are saved, and the points refreshed when PUAN is on, only when
            ' Calistir returns more than 0 for the insert.
            If Global.SqlServer.Veritabani.Calistir(B_SQL, SQL,
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", SIRA, "@TARIH", Tarih_Prm(TextBox5.Text), "@CARI", Val(TextBox19.Tag),
                "@STOK", .X_NULN(Satirx, "sid"), "@AMBAR", .X_NULN(Satirx, "a_ambar_id"), "@MIK", .X_NULD(Satirx, "smik"), "@BRMFIY", .X_NULD(Satirx, "sfiyat"),
                "@KDV", .X_NULD(Satirx, "skdvo"), "@KDVTUT", .X_NULD(Satirx, "tut_kdv"), "@ISK", .X_NULD(Satirx, "sisko"), "@ISK1", .X_NULD(Satirx, "sisko1"),
                "@ISK2", .X_NULD(Satirx, "sisko2"), "@ISK3", .X_NULD(Satirx, "sisko3"), "@ISK4", .X_NULD(Satirx, "sisko4"), "@ISK5", .X_NULD(Satirx, "sisko5"),
                "@ISKTUT", .X_NULD(Satirx, "tut_isk"), "@TUTAR", .X_NULD(Satirx, "tut_top"), "@ACK", .X_NULA(Satirx, "sack"),
                "@OTV", .X_NULD(Satirx, "otvy"), "@OTVTUT", .X_NULD(Satirx, "otvt"), "@OIVY", .X_NULD(Satirx, "oivy"), "@OIVT", .X_NULD(Satirx, "oivt"),
                "@PERID", .X_NULN(Satirx, "per_id"), "@SBRM", .X_NULA(Satirx, "sabirim"), "@SBRMCRP", .X_NULD(Satirx, "sbrmcarp"),
                "@SBRMMIK", .X_NULD(Satirx, "sbrmmik"), "@SBRMFIY", .X_NULD(Satirx, "sbrmfiy"), "@INDIRIM", .X_NULD(Satirx, "a_indirim"),
                "@GSISKO", .X_NULD(Satirx, "a_gsisko"), "@GSISKT", .X_NULD(Satirx, "a_gsiskt"),
                "@DID", .X_NULN(Satirx, "sdovtur"), "@DTUT", .X_NULD(Satirx, "sdovtut"), "@DKUR", .X_NULD(Satirx, "sdovkur"),
                "@REFTUR", If(ReferansTuru = "", CObj(DBNull.Value), ReferansTuru)) > 0 Then
                belge_toplam()
                If PUAN = True Then PuanHesaplaGoster()
            End If
        End With
    End Sub

    ''' <summary>Adds each item selected in the stock list DGV as a new line with quantity 1, then shows the lines again.</summary>
    Public Sub Secilenleri_Ekle(ByRef DGV As XGrid)
        ' The grid's selected row is kept before the loop so the selection can be put back after
        ' stok_fisi reloads the grid.
        Dim SSR As Integer = XGrid1.X_Secili_Satir
        For J As Integer = 0 To DGV.Rows.Count - 1
            If DGV.Rows(J).Selected = True Then
                ' A blank row is added only when the last row is already bound to a stock (sid
                ' non-zero). An empty last row is reused, so adding several items never leaves
                ' blank rows between them.
                If XGrid1.Rows.Count = 0 OrElse XGrid1.X_NULN(XGrid1.Rows.Count - 1, "sid") <> 0 Then XGrid1.GridView1.AddNewRow()
                SW = True
                T_kalem_ekle(XGrid1.Rows.Count - 1, NULA(DGV, J, "a_kod"), 1)
                SW = False
            End If
        Next
        ' Once all lines are inserted, the grid is reloaded from this invoice's type and id, the
        ' totals are recalculated from it and then written to stkcmas.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        T_TOPLAM_HESAPLA()
        belge_toplam()
        XGrid1.GridView1.ClearSelection()
        XGrid1.Focus()
        XGrid1.GridView1.SelectRow(SSR)
        XGrid1.X_Secili_Satir = SSR
        XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
    End Sub

    Private Sub PuanHesaplaGoster()
        ' The local PUAN declared below hides the form's PUAN flag inside this method. PP is the
        ' point value PUAN_DUZELT gives for the grid's data and this customer.
        Dim PP As Double = PUAN_DUZELT(XGrid1.DataSource, Val(TextBox19.Tag))
        Dim PUAN As Double = 0
        Label59.Text = Format(PP, "##,###.#0")
        ' The new total is rebuilt from the formatted labels, so the earned points have already
        ' been rounded to the label format. For example, 30 in Label60 plus 120 earned gives 150
        ' in Label58, and Label57 shows 150 × PYTL × PPUAN.
        PUAN = Val(V_SIL(Label60.Text)) + Val(V_SIL(Label59.Text))
        Label58.Text = Format(PUAN, "##,###.#0")
        Label57.Text = Format(Val(V_SIL(Label58.Text)) * PYTL * PPUAN, "##,###.#0")
    End Sub

    ''' <summary>
    ''' Sums the amounts of every grid row, removes the VAT withholding and adds the VAT rounding
    ''' difference. It rounds each figure to two places with kurus and writes the results to the
    ''' labels that belge_toplam reads.
    ''' </summary>
    Public Sub T_TOPLAM_HESAPLA()
        Dim ktt As Double, kiskt As Double, kt As Double, otvt As Double, tt As Double, ktt1 As Double, Dvz As Double, OIVT As Double
        Dim YKT As Double = 0
        Dim YKIT As Double = 0
        Dim YTT As Double = 0
        Dim YCB As String = ""
        Dim YOrtVade As Integer = 0
        Dim TMToplam As Double = 0
        Dim TOPACIK As Double = 0
        Dim C1 As Integer = 0
        Dim TEVet As Double = 0
        Dim ATT As Double = 0

        ktt = 0
        kiskt = 0
        kt = 0
        Dvz = 0
        otvt = 0
        OIVT = 0
        For C1 = 0 To XGrid1.Rows.Count - 1
            ktt = ktt + XGrid1.X_NULD(C1, "tut_kdv")
            kiskt = kiskt + XGrid1.X_NULD(C1, "tut_isk")
            kt = kt + XGrid1.X_NULD(C1, "tut_top")
            otvt = otvt + XGrid1.X_NULD(C1, "otvt")
            Dvz = Dvz + (XGrid1.X_NULD(C1, "sdovtut"))
            OIVT += XGrid1.X_NULD(C1, "oivt")
            ATT += XGrid1.X_NULD(C1, "a_gsiskt")
        Next

        ktt1 = kt - ktt - otvt
        ' Withholding is a percentage of the VAT total and is taken off both the VAT and the grand
        ' total. For example, VAT 180 at rate 50 withholds 90, leaving VAT 90 and turning a total
        ' of 1180 into 1090.
        TEVet = ktt / 100 * Val(KDVT_OR.Text)
        ktt = ktt - TEVet
        kt = kt - TEVet

        ' When parameter 027 is 0, the rounding difference is recalculated from the grid's
        ' DataTable. Otherwise the value typed in KDVT_YUV is kept and added as it stands.
        If Val(Parametre(-1, "027")) = 0 Then
            KDVT_YUV.Text = KDV_Yuvarlama_Farki(CType(XGrid1.DataSource, DataTable))
        End If
        ktt = ktt + Val(KDVT_YUV.Text)
        kt = kt + Val(KDVT_YUV.Text)
        ktt1 = kt - ktt - OIVT
        ' Label13 turns red whenever withholding or a rounding difference has changed the VAT, and
        ' dim grey otherwise.
        If (TEVet <> 0) Or (Val(KDVT_YUV.Text) <> 0) Then
            Label13.BackColor = Color.Red
        Else
            Label13.BackColor = Color.DimGray
        End If
        TEVet = kurus(TEVet, 2)
        ktt = kurus(ktt, 2)
        kt = kurus(kt, 2)
        ktt1 = kurus(ktt1, 2)
        kiskt = kurus(kiskt, 2)
        otvt = kurus(otvt, 2)
        OIVT = kurus(OIVT, 2)
        Label97.Text = Format(TEVet, "##,##0.#0######")
        KDVT_TUT.Text = Format(TEVet, "##,##0.#0######")
        ' The discount label shows the line discounts minus the general discount ATT, which has
        ' its own label, Label94.
        Label17.Text = Format(kiskt - ATT, "##,##0.#0######")
        Label12.Text = Format(ktt, "##,##0.#0######")
        Label5.Text = Format(kt, "##,##0.#0######")
        Label34.Text = Format(ktt1, "##,##0.#0######")
        Label51.Text = Format(otvt, "##,##0.#0######")
        Label76.Text = Format(OIVT, "##,##0.#0######")
        Label74.Text = Format(ktt1 + kiskt, "##,##0.#0######")
        Label94.Text = Format(ATT, "##,##0.#0######")
        ' Label92 is the total in the invoice currency: the grand total divided by the rate in
        ' Tsayi1. ComboBox23's handler resets a rate of 0 to 1.
        Label92.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger, "##,##0.#0")
        Try
            L_SATSAY.Text = XGrid1.Rows.Count
        Catch ex As Exception
            L_SATSAY.Text = "0"
        End Try
        ' When parameter 100 is 1, the due date becomes the amount-weighted average of the lines'
        ' option days. For example, 100 at 30 days and 300 at 10 days give (3000 + 3000) / 400 =
        ' 15 days after the invoice date.
        If Val(Parametre(-1, "100")) = 1 Then


            For C1 = 0 To XGrid1.Rows.Count - 1
                YKT = YKT + (NULD(XGrid1, C1, "sopsgun") * NULD(XGrid1, C1, "stutar"))
                YTT = YTT + NULD(XGrid1, C1, "stutar")
            Next
            ' With no line amounts there is nothing to average by, so the due date is left
            ' unchanged.
            If YTT = 0 Then Exit Sub
            ' Assigning to an Integer rounds the average to whole days before it is added to the
            ' invoice date.
            YOrtVade = YKT / YTT
            TextBox24.Text = DateAdd(DateInterval.Day, YOrtVade, CDate(TextBox5.Text))
        End If

    End Sub


    Private Sub IslemNoGetir(ByVal Drm As Long)

        Dim FSTR As Long = Val(FTUR.Tag)
        ' The next number for this invoice type comes from TSAY.MAX_FIS_SCFAT. For a new record,
        ' the same number becomes the record id, kept in both K_ID.Text and its Tag.
        TextBox7.Text = TSAY.MAX_FIS_SCFAT(FSTR, Drm)

        If KKON.Text = eyazdll4.X_YENI_KAYIT Then
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
        End If

        ' The shown number is left-padded with zeros to 10 characters after the id has been taken
        ' from it, so 457 displays as 0000000457 while K_ID keeps 457.
        If TextBox7.Text.Length < 10 Then
            TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) + TextBox7.Text
        End If

    End Sub

End Class
