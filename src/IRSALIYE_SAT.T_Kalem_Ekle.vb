' Adds one stock line to the document: it fills a row of XGrid1 from the stock card found for a
' code and then writes the same row to the stkcdet detail table with an INSERT. T_kalem_ekle first
' resolves the code through ST_KART.BUL, which loads the card that every later step reads, so that
' lookup must come first. It then picks the quantity, reference type, price, discounts, unit and
' otv values, writes them into the row, and calls T_KALEM_HESAPLA and T_TOPLAM_HESAPLA. The INSERT
' reads its amounts back from the grid, so it has to run after those calculations. A successful
' insert triggers the assortment and package follow-ups and belge_toplam.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class IRSALIYE_SAT
    ''' <summary>
    ''' Satirx is the grid row to fill, and N is the same index under another name. Miktar is the
    ''' requested quantity, which the stock card or the reference type can override.
    ''' </summary>
    Public Sub T_kalem_ekle(ByVal Satirx As Integer, ByVal KOD As String, ByVal Miktar As Double)
        Dim SQLCMD As String
        Dim DT4 As New DataTable
        Dim N As Integer = 0
        Dim S As Long = 0
        Dim F As Double = 0
        Dim O As Double = 0
        Dim dt1 As New DataTable
        Dim Dt2 As New DataTable
        Dim XPF As New eyaz.X_Fiyat_Bilgi

        Dim SGN_stk As Long = 0
        Dim SGN_vlu As Long = 0
        N = Satirx
        ' An empty code leaves the method at once with nothing changed. A code that isn't found
        ' lets the user open the STOK_A dialog with the code prefilled, and then the lookup is
        ' repeated.
        If Not eyaz.eyazdll4.ST_KART.BUL(KOD) Then
            If KOD <> "" Then
                If eyaz.eyazdll4.SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = eyaz.eyazdll4.XL_Evet Then
                    Dim STP As New STOK_A
                    STP.TextBox1.Text = KOD
                    STP.TextBox2.Text = KOD
                    STP.ShowDialog()
                End If
                ' This second lookup runs even when the user declines the dialog. If the code
                ' still isn't found, the skod cell is cleared so the row doesn't keep an unknown
                ' code, and the method stops.
                If Not eyaz.eyazdll4.ST_KART.BUL(KOD) Then
                    XGrid1.GridView1.SetRowCellValue(Satirx, "skod", "")
                    XGrid1.Focus()
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If
        ' While the form is in the new-record state, EVRAK_EKLE has to succeed before any line is
        ' added, because the MAX query and the INSERT below use K_ID and FTUR. A False result adds
        ' nothing.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then
                Exit Sub
            End If
        End If
        ' A nonzero S100_BarMik on the card replaces the caller's quantity.
        If eyaz.eyazdll4.ST_KART.SKART.S100_BarMik <> 0 Then
            Miktar = eyaz.eyazdll4.ST_KART.SKART.S100_BarMik
        End If
        ' ReferansTuruX holds a ready-made SQL literal, either the word null or a quoted code such
        ' as 'RBK'. It goes unchanged into the last INSERT column, and a copy without the quotes
        ' goes into the grid.
        Dim ReferansTuruX As String = "null"
        If eyaz.eyazdll4.ST_KART.SKART.S43_a_reftip = "A" Then
            Miktar = 0
            ReferansTuruX = "'RBK'"
        End If
        ' For PAKET stock, the newest uagacmas row with a null a_bastar decides the type. A value
        ' of 1 gives DPK and a zero quantity, and 0 gives SPK. Any other value, or no row at all,
        ' leaves the reference type as it was.
        If eyaz.eyazdll4.ST_KART.SKART.S14_tur = "PAKET" Then
            Dim DTX As New DataTable
            DTX = eyaz.eyazdll4.SQL_TABLO("select top 1 a_pakettur from " & eyaz.eyazdll4.KUL.tper & "uagacmas where a_bastar is null and a_cari_id=" & eyaz.eyazdll4.ST_KART.SKART.S00_id.ToString)
            If DTX.Rows.Count = 1 Then
                If CInt(DTX.Rows(0).Item(0)) = 1 Then
                    ReferansTuruX = "'DPK'"
                    Miktar = 0
                ElseIf CInt(DTX.Rows(0).Item(0)) = 0 Then
                    ReferansTuruX = "'SPK'"
                End If
            End If
        End If

        SQLCMD = ""
        SQLCMD = "SELECT MAX(a_sira) AS EBID"
        SQLCMD = SQLCMD & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcdet"
        SQLCMD = SQLCMD & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        DT4 = eyaz.eyazdll4.SQL_TABLO(SQLCMD, "Y", False, False, False)
        S = eyaz.eyazdll4.NULN(DT4, 0, "EBID") + 1

        ' Types 94 and 95 reuse the unit price from the newest earlier line of the same stock for
        ' the same customer, ordered by date plus time. Type 94 searches a_fattur 40, and type 95
        ' searches 41, 42 and 96. If no such line exists, F stays 0. In this branch XPF is never
        ' asked for a price.
        If (Val(FTUR.Tag) = 94 Or Val(FTUR.Tag) = 95) Then
            SQLCMD = " select top 1 a_brmfiy from " & eyaz.eyazdll4.KUL.tper & "stkhdet SD INNER JOIN " & eyaz.eyazdll4.KUL.tper & "stkhmas SM on SD.a_id=SM.a_id and SD.a_tur=SM.a_tur "
            SQLCMD &= " where SD.a_fattur in (" & IIf(Val(FTUR.Tag) = 94, "40", "41,42,96") & ") and SD.a_stok_id=" & eyaz.eyazdll4.ST_KART.SKART.S00_id.ToString & " and SM.a_cari_id=" & Val(TextBox19.Tag).ToString & " ORDER BY SM.a_tarih+SM.a_ctime desc"
            Dim DTX As DataTable = eyaz.eyazdll4.SQL_TABLO_2005(SQLCMD)
            If DTX.Rows.Count > 0 Then
                F = Convert.ToDouble(DTX.Rows(0).Item(0))
            End If
        Else
            ' The other document types get their price from X_Fiyat_Bilgi. It is filtered by type,
            ' price list, customer, branch, date and the loaded stock card, and it also fills the
            ' RET_Isk discounts used below.
            XPF.Fil_AL_SAT = "SAT"
            XPF.Fil_Tur = Val(FTUR.Tag)
            XPF.Fil_F_List_Id = Val(L_FLISTE.Tag)
            XPF.Fil_Cari_Id = Val(TextBox19.Tag)
            XPF.Fil_Cari_Kod = TextBox19.Text
            XPF.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
            XPF.Fil_Isl_Tarih = TextBox5.Text
            XPF.Fil_STB = eyaz.eyazdll4.ST_KART
            XPF.X_Fiyat_Getir()
            F = XPF.RET_Fiyat
        End If

        XGrid1.GridView1.SetRowCellValue(Satirx, "sdovtur", eyaz.eyazdll4.ST_KART.SKART.S06_01_sfdovid)
        XGrid1.GridView1.SetRowCellValue(Satirx, "sdovkur", eyaz.eyazdll4.doviz_kuru(eyaz.eyazdll4.ST_KART.SKART.S06_01_sfdovid, TextBox5.Text))
        XGrid1.GridView1.SetRowCellValue(Satirx, "sdovadi", eyaz.eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", eyaz.eyazdll4.ST_KART.SKART.S06_01_sfdovid))
        ' When the PS_FIY_Yok setting is on, the price is forced to zero both in F and in the
        ' cell.
        If genel.PS_FIY_Yok = True Then
            F = 0
            XGrid1.GridView1.SetRowCellValue(N, "sfiyat", 0)
        End If
        XGrid1.GridView1.SetRowCellValue(N, "sid", eyaz.eyazdll4.ST_KART.SKART.S00_id)
        XGrid1.GridView1.SetRowCellValue(N, "skod", eyaz.eyazdll4.ST_KART.SKART.S01_kod)
        XGrid1.GridView1.SetRowCellValue(N, "sadi", eyaz.eyazdll4.ST_KART.SKART.S02_adi)
        XGrid1.GridView1.SetRowCellValue(N, "sack", eyaz.eyazdll4.ST_KART.SKART.S02_adi)
        XGrid1.GridView1.SetRowCellValue(N, "smik", Miktar)
        XGrid1.GridView1.SetRowCellValue(N, "sbrm", eyaz.eyazdll4.ST_KART.SKART.S03_birim)
        XGrid1.GridView1.SetRowCellValue(N, "a_reftur", IIf(ReferansTuruX = "null", String.Empty, ReferansTuruX.Replace("'", String.Empty)))
        ' Price, VAT rate and first discount are written only when the cell still holds 0, so a
        ' value already in the row is kept.
        If eyaz.eyazdll4.NULD(XGrid1, N, "sfiyat") = 0 Then XGrid1.GridView1.SetRowCellValue(N, "sfiyat", F)
        If eyaz.eyazdll4.NULD(XGrid1, N, "skdvo") = 0 Then XGrid1.GridView1.SetRowCellValue(N, "skdvo", Val(eyaz.eyazdll4.ST_KART.SKART.S08_sakdvor))
        If eyaz.eyazdll4.NULD(XGrid1, N, "sisko") = 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko", Val(eyaz.eyazdll4.ST_KART.SKART.S10_sisk))
        ' The customer's a_iskoran overrides the stock card's discount when it is nonzero. The
        ' nonzero list discounts below then override both, so the list has the last word on sisko.
        O = Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_id", "a_iskoran", Val(TextBox19.Tag)))
        If O <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko", O)

        'Eger Liste ve stok gruplarindan iskonto gelmis ise
        If XPF.RET_Isk1 <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko", XPF.RET_Isk1)
        If XPF.RET_Isk2 <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko1", XPF.RET_Isk2)
        If XPF.RET_Isk3 <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko2", XPF.RET_Isk3)
        If XPF.RET_Isk4 <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko3", XPF.RET_Isk4)
        If XPF.RET_Isk5 <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko4", XPF.RET_Isk5)
        If XPF.RET_Isk6 <> 0 Then XGrid1.GridView1.SetRowCellValue(N, "sisko5", XPF.RET_Isk6)

        ' stutar starts as the unit price. T_KALEM_HESAPLA is expected to work out the real totals
        ' later.
        XGrid1.GridView1.SetRowCellValue(N, "stutar", eyaz.eyazdll4.NULD(XGrid1, N, "sfiyat"))
        XGrid1.GridView1.SetRowCellValue(N, "sira", S)
        XGrid1.GridView1.SetRowCellValue(N, "sirano", S)
        XGrid1.GridView1.SetRowCellValue(N, "a_selo", eyaz.eyazdll4.ST_KART.SKART.S22_selo)

        ' S99_Nerede_Buldun tells which field matched the code. For a matched alternate unit
        ' barcode, the unit price is multiplied by that unit's factor. For example, F 2.5 with a
        ' factor of 12 gives sbrmfiy 30. Any other match keeps the base unit with a factor of 1.
        Select Case eyaz.eyazdll4.ST_KART.SKART.S99_Nerede_Buldun
            Case "a_1brmbar"
                F = F * eyaz.eyazdll4.ST_KART.SKART.S25_a_1brmcar
                XGrid1.GridView1.SetRowCellValue(N, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(N, "sabirim", eyaz.eyazdll4.ST_KART.SKART.S24_a_1birim)
                XGrid1.GridView1.SetRowCellValue(N, "sbrmfiy", F)
                XGrid1.GridView1.SetRowCellValue(N, "sbrmcarp", eyaz.eyazdll4.ST_KART.SKART.S25_a_1brmcar)
            Case "a_2brmbar"
                F = F * eyaz.eyazdll4.ST_KART.SKART.S30_a_2brmcar
                XGrid1.GridView1.SetRowCellValue(N, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(N, "sabirim", eyaz.eyazdll4.ST_KART.SKART.S29_a_2birim)
                XGrid1.GridView1.SetRowCellValue(N, "sbrmfiy", F)
                XGrid1.GridView1.SetRowCellValue(N, "sbrmcarp", eyaz.eyazdll4.ST_KART.SKART.S30_a_2brmcar)
            Case Else
                XGrid1.GridView1.SetRowCellValue(N, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(N, "sabirim", eyaz.eyazdll4.ST_KART.SKART.S03_birim)
                XGrid1.GridView1.SetRowCellValue(N, "sbrmfiy", eyaz.eyazdll4.NULD(XGrid1, N, "sfiyat"))
                XGrid1.GridView1.SetRowCellValue(N, "sbrmcarp", 1)
        End Select
        XGrid1.GridView1.SetRowCellValue(N, "a_ambar_adi", Label21.Text)
        XGrid1.GridView1.SetRowCellValue(N, "a_ambar_id", Val(TextBox12.Tag))
        XGrid1.GridView1.SetRowCellValue(N, "a_indirim", 0)
        XGrid1.GridView1.SetRowCellValue(N, "a_reftip", eyaz.eyazdll4.ST_KART.SKART.S43_a_reftip)
        XGrid1.GridView1.SetRowCellValue(N, "a_otvturu", eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "otv", "a_id", "a_tur", Val(eyaz.eyazdll4.ST_KART.SKART.S15_otv)))
        Dim dt As Double = 0

        ' Stock with no otv id gets zero otv. Otherwise the otv table's a_tur decides how the
        ' value is found. "Oran" and any unknown type store a rate in otvy and put price / 100 *
        ' rate into otvt, so a price of 200 at 18 gives 36.
        If Val(eyaz.eyazdll4.ST_KART.SKART.S15_otv) = 0 Then
            XGrid1.GridView1.SetRowCellValue(N, "otvy", 0)
            XGrid1.GridView1.SetRowCellValue(N, "otvt", 0)
        Else
            Select Case eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "otv", "a_id", "a_tur", Val(eyaz.eyazdll4.ST_KART.SKART.S15_otv))
                Case "Oran"
                    dt = 0
                    XGrid1.GridView1.SetRowCellValue(N, "otvy", Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "otv", "a_id", "a_oran", Val(eyaz.eyazdll4.ST_KART.SKART.S15_otv))))
                    XGrid1.GridView1.SetRowCellValue(N, "otvt", eyaz.eyazdll4.NULD(XGrid1, N, "sfiyat") / 100 * eyaz.eyazdll4.NULD(XGrid1, N, "otvy"))
                ' "Fiyat" stores a fixed amount in otvy: S58_a_xagir times the quantity times
                ' a_mebla, so 2 * 3 * 5 gives 30. otvt is set to zero.
                Case "Fiyat"
                    dt = eyaz.eyazdll4.ST_KART.SKART.S58_a_xagir * Miktar * Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "otv", "a_id", "a_mebla", Val(eyaz.eyazdll4.ST_KART.SKART.S15_otv)))
                    XGrid1.GridView1.SetRowCellValue(N, "otvy", dt)
                    XGrid1.GridView1.SetRowCellValue(N, "otvt", 0)
                Case Else
                    dt = 0
                    XGrid1.GridView1.SetRowCellValue(N, "otvy", Val(eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "otv", "a_id", "a_oran", Val(eyaz.eyazdll4.ST_KART.SKART.S15_otv))))
                    XGrid1.GridView1.SetRowCellValue(N, "otvt", eyaz.eyazdll4.NULD(XGrid1, N, "sfiyat") / 100 * eyaz.eyazdll4.NULD(XGrid1, N, "otvy"))
            End Select
        End If

        ' ComboBox14 text is read as fixed-width. The first 200 characters are the name, and
        ' everything from character 201 on is parsed as the id.
        XGrid1.GridView1.SetRowCellValue(N, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
        XGrid1.GridView1.SetRowCellValue(N, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))
        XGrid1.GridView1.SetRowCellValue(N, "a_ambar_adi", Label21.Text)
        XGrid1.GridView1.SetRowCellValue(N, "a_ambar_id", Val(TextBox12.Tag))

        ' Types 40 and 94 are calculated in mode "D", and every other type in mode "H". This has
        ' to happen before the INSERT because tut_kdv, tut_isk, tut_top and sdovtut are read from
        ' the grid and are not set here.
        If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
            T_KALEM_HESAPLA(Satirx, "D", "")
        Else
            T_KALEM_HESAPLA(Satirx, "H", "")
        End If

        T_TOPLAM_HESAPLA()

        genel.BAS_BILGI(eyaz.eyazdll4.ST_KART.SKART.S01_kod, Label45, CLng(Val(TextBox12.Tag)))

        SQLCMD = ""
        ' The row is inserted with SELECT of literal values taken from the grid. Text values have
        ' their single quotes doubled, and the date goes through TTAR.TR2UK first. a_fattur and
        ' a_fatid repeat the document's own type and id. a_bloke and a_kesin start at 0.
        SQLCMD = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stkcdet"
        SQLCMD = SQLCMD & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_indirim, a_gsisko, a_gsiskt, a_did, a_dtut, a_dkur, a_fatfiyat,a_reftur) "
        SQLCMD = SQLCMD & " Select "
        SQLCMD = SQLCMD & " " & Val(FTUR.Tag) & " as a_tur,"
        SQLCMD = SQLCMD & " " & Val(K_ID.Text) & " as a_id,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULN(Satirx, "sira") & " as a_sira,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULN(Satirx, "sirano") & " as a_sirano,"
        SQLCMD = SQLCMD & " N'" & Replace(eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        SQLCMD = SQLCMD & " " & Val(TextBox19.Tag) & " as a_cari_id,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULN(Satirx, "sid") & " as a_stok_id,"
        SQLCMD = SQLCMD & " " & eyaz.eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id") & " as a_ambar_id,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "smik") & " as a_mik,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sfiyat") & " as a_brmfiy,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "skdvo") & " as a_kdv,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "tut_kdv") & " as a_kdvtut,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sisko") & " as a_isk,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sisko1") & " as a_isk1,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sisko2") & " as a_isk2,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sisko3") & " as a_isk3,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sisko4") & " as a_isk4,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sisko5") & " as a_isk5,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "tut_isk") & " as a_isktut,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "tut_top") & " as a_tutar,"
        SQLCMD = SQLCMD & " N'" & Replace(XGrid1.X_NULA(Satirx, "sack"), "'", "''") & "' as a_ack,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "otvy") & " as a_otv,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "otvt") & " as a_otvtut,"
        SQLCMD = SQLCMD & " 0 as a_bloke,"
        SQLCMD = SQLCMD & " 0 as a_kesin,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULN(Satirx, "per_id") & " as a_perid, "
        SQLCMD = SQLCMD & " " & Val(FTUR.Tag) & " as a_fattur,"
        SQLCMD = SQLCMD & " " & Val(K_ID.Text) & " as a_fatid,"
        SQLCMD = SQLCMD & " N'" & Replace(XGrid1.X_NULA(Satirx, "sabirim"), "'", "''") & "' as a_sbrm,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sbrmcarp") & " as a_sbrmcrp,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sbrmmik") & " as a_sbrmmik,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sbrmfiy") & " as a_sbrmfiy,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "a_indirim") & " as a_indirim,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "a_gsisko") & " as a_gsisko,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "a_gsiskt") & " as a_gsiskt,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULN(Satirx, "sdovtur") & " as a_did,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sdovtut") & " as a_dtut,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "sdovkur") & " as a_dkur,"
        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(Satirx, "a_fatfiyat") & " as a_fatfiyat,"
        SQLCMD = SQLCMD & " " & ReferansTuruX & " as a_reftur"

        ' If the INSERT fails, nothing below runs, but the grid row stays filled.
        If eyaz.eyazdll4.SQL_KOS(SQLCMD) Then
            ' When the code matched an assortment, genel.asorti_ekle is called for this line's
            ' sira, followed by stok_fisi and new totals. Selection then moves to the last grid
            ' row with the skod column focused.
            If eyaz.eyazdll4.ST_KART.SKART.S99_Nerede_Buldun = "a_asorti" Then
                genel.asorti_ekle(eyaz.eyazdll4.ST_KART.SKART.S101_asorti_id, CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)), eyaz.eyazdll4.NULN(XGrid1, Satirx, "sira"), False)
                stok_fisi(CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
                T_TOPLAM_HESAPLA()
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
            End If
            belge_toplam()

            ' Only SPK package lines call paket_stok with this line's sira and then rerun
            ' stok_fisi. DPK and RBK lines skip this step.
            If ReferansTuruX = "'SPK'" Then
                paket_stok(XGrid1.X_NULN(Satirx, "sira"), False)
                stok_fisi(CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)))
            End If
        End If

    End Sub
End Class
