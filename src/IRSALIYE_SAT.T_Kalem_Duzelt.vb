' Handles an edit of one grid row's stock code. It checks the new code against the stock cards,
' and for rows flagged as order-bound it moves the quantity change onto the linked order line.
' When the code names a different stock, it refills the row's price, unit, currency, discount and
' tax cells. It then recalculates the line and the totals, and writes the row back to the stkcdet
' record keyed by form type, document id and line sequence. The shared eyazdll4.ST_KART lookup
' holds the current stock card between steps, so each BUL call changes what the later SKART reads
' return.
Imports eyaz

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Satirx is the grid row handle and KOD is the code just typed into it. The row's stored sid
    ''' is looked up first, so the earlier card can be put back whenever the new code is rejected.
    ''' </summary>
    Public Sub T_kalem_duzelt(Satirx As Integer, KOD As String)
        Dim Deger As Double = 0
        Dim Satir As Integer = 0
        Dim Stok_id As Long = 0
        Dim st1 As New DataTable
        Dim st2 As New DataTable
        Dim st3 As New DataTable
        Dim dv As New DataTable
        Dim FK As New eyaz.X_Fiyat_Bilgi

        Dim KOL_Goto As String = ""
        Dim cins As String = ""


        ' The focused column is captured before any cell is rewritten and is passed on to every
        ' T_KALEM_HESAPLA call.
        KOL_Goto = XGrid1.GridView1.FocusedColumn.Name
        Satir = Satirx
        Stok_id = XGrid1.X_NULN(Satirx, "sid")
        ' Loads the card the row held before the edit; the order branch compares KOD against this
        ' card's code.
        eyazdll4.ST_KART.BUL(Stok_id)

        ' Rows with a_sipdur = 1 may not change stock; only their quantity change is carried to
        ' the linked order line.
        If eyazdll4.NULA(XGrid1, Satir, "a_sipdur") = "1" Then

            ' A changed code is undone by writing the earlier card's code back into skod, and the
            ' method stops there.
            If KOD <> eyazdll4.ST_KART.SKART.S01_kod Then
                XGrid1.GridView1.SetRowCellValue(Satirx, "skod", eyazdll4.ST_KART.SKART.S01_kod)
                XGrid1.Focus()
                Exit Sub
            End If

            ' Form types 40 and 94 recalculate in mode D and all others in mode H; the same choice
            ' is made again before saving.
            If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
                T_KALEM_HESAPLA(Satirx, "D", KOL_Goto)
            Else
                T_KALEM_HESAPLA(Satirx, "H", KOL_Goto)
            End If

            'BURADA ESKİ SATIR MOKTARІ VE ŞİMDİKİ MİKTAR AYNI İSE  , SIPKALEM RAPORNDA ÇİFTLEME YAPMAMASI İÇİN

            cins = ""
            cins = "SELECT a_tur, a_id, a_sira, a_mik, a_sbrmmik "
            cins = cins + " FROM " & eyazdll4.KUL.tper & "stkcdet"
            ' This reads the quantity last saved for this line, before the update at the end
            ' overwrites it.
            cins = cins + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira") & ""
            st3 = eyazdll4.SQL_TABLO(cins, "T", False, False, False)
            ' The order link is touched only when the grid quantity differs from the saved a_mik.
            If XGrid1.X_NULD(Satirx, "smik") <> eyazdll4.NULD(st3, 0, "a_mik") Then
                cins = ""
                cins = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
                cins = cins + " FROM " & eyazdll4.KUL.tper & "sipbag"
                cins = cins + " WHERE "
                cins = cins + " a_fistur  = " & Val(FTUR.Tag) & " and "
                cins = cins + " a_fisid   = " & Val(K_ID.Text) & " and "
                cins = cins + " a_fissira = " & XGrid1.X_NULN(Satirx, "sira") & " "
                ' st2 gives the order type, id and line this detail line is bound to; only its
                ' first row is used.
                st2 = eyazdll4.SQL_TABLO(cins, "T", False, False, False)

                'Sipariş Güncelleme (Kapama Miktarı Azaltılıyor)
                cins = ""
                cins = "Update " & eyazdll4.KUL.tper & "sipdet"
                ' Taking off the saved quantity and then adding the grid quantity nets the
                ' difference. With 5 saved and 8 in the grid, a_kapamik goes -5 then +8, a rise of
                ' 3.
                cins = cins + " SET a_kapamik = a_kapamik - " & eyazdll4.NULD(st3, 0, "a_mik")
                cins = cins + " WHERE (a_tur = " & eyazdll4.NULN(st2, 0, "a_siptur") & ") AND (a_id = " & eyazdll4.NULN(st2, 0, "a_sipid") & ") AND (a_sira = " & eyazdll4.NULN(st2, 0, "a_sipsira") & ")"
                eyazdll4.SQL_KOS(cins, False)

                'SIPARİŞ
                'Sipariş Güncelleme
                cins = ""
                cins = "Update " & eyazdll4.KUL.tper & "sipdet"
                cins = cins + " SET a_kapamik = a_kapamik + " & XGrid1.X_NULD(Satirx, "smik")
                cins = cins + " WHERE (a_tur = " & eyazdll4.NULN(st2, 0, "a_siptur") & ") AND (a_id = " & eyazdll4.NULN(st2, 0, "a_sipid") & ") AND (a_sira = " & eyazdll4.NULN(st2, 0, "a_sipsira") & ")"
                eyazdll4.SQL_KOS(cins, False)

                ' Runs after both updates, so it sees the adjusted closing quantity.
                SIP_BUL()

            End If
        End If

        '*************
        '3-Stok Tablodan Kod Varmi Test et
        '*************

        If eyazdll4.ST_KART.BUL(KOD) = False Then

            ' When KOD matches no card, the user may open STOK_A with KOD in its first two text
            ' boxes. Declining restores the earlier code from sid and exits.
            If eyazdll4.SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = eyazdll4.XL_Evet Then
                Dim STF As New STOK_A
                STF.TextBox1.Text = KOD
                STF.TextBox2.Text = KOD
                STF.ShowDialog()
                ' Checked again because the dialog can close without a card for KOD existing; in
                ' that case the row is restored the same way.
                If eyazdll4.ST_KART.BUL(KOD) = False Then
                    Stok_id = XGrid1.X_NULN(Satirx, "sid")
                    eyazdll4.ST_KART.BUL(Stok_id)
                    XGrid1.GridView1.SetRowCellValue(Satirx, "skod", eyazdll4.ST_KART.SKART.S01_kod)
                    Exit Sub
                End If
            Else
                Stok_id = XGrid1.X_NULN(Satirx, "sid")
                eyazdll4.ST_KART.BUL(Stok_id)
                XGrid1.GridView1.SetRowCellValue(Satirx, "skod", eyazdll4.ST_KART.SKART.S01_kod)
                Exit Sub
            End If
        End If

        ' From here ST_KART holds the card for KOD; the price lookup combines it with values taken
        ' from the form's controls.
        FK.Fil_AL_SAT = "SAT"

        FK.Fil_Tur = Val(FTUR.Tag)
        FK.Fil_F_List_Id = Val(L_FLISTE.Tag)
        FK.Fil_Cari_Id = Val(TextBox19.Tag)
        FK.Fil_Cari_Kod = TextBox19.Text
        FK.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
        FK.Fil_Isl_Tarih = Me.TextBox5.Text
        FK.Fil_STB = eyazdll4.ST_KART


        FK.X_Fiyat_Getir()
        ' Deger starts as the looked-up price and may later be scaled by a unit factor.
        Deger = FK.RET_Fiyat
        Dim EklSatirMiktari As String = String.Empty
        ' The row is refilled only when KOD resolved to a card other than the row's current sid.
        ' Re-entering the same code goes straight to recalculation and save, with EklSatirMiktari
        ' left empty.
        If XGrid1.X_NULN(Satir, "sid") <> Val(eyazdll4.ST_KART.SKART.S00_id) Then

            'BAKİYE -> 0
            Dim EklSatirMiktariDov As Double = 0

            ' EklSatirMiktari holds the SQL literal for a_reftur, either a quoted code or null.
            ' EklSatirMiktariDov holds the starting quantity: 0 for reftip A and 1 otherwise.
            If eyazdll4.ST_KART.SKART.S43_a_reftip = "A" Then
                EklSatirMiktariDov = 0 'Bakiye
                EklSatirMiktari = "'RBK'"
            Else
                EklSatirMiktariDov = 1 'Miktar
                EklSatirMiktari = "null"
            End If
            If eyazdll4.ST_KART.SKART.S14_tur = "PAKET" Then
                Dim dt As New DataTable
                ' For PAKET stocks, the first uagacmas row with no a_bastar for this stock id
                ' decides. Type 1 gives DPK with quantity 0, and type 0 gives SPK with quantity 1.
                ' No row, or any other type, keeps the values set above.
                dt = eyazdll4.SQL_TABLO("select top 1 a_pakettur from " & eyazdll4.KUL.tper & "uagacmas where a_bastar is null and a_cari_id=" & eyazdll4.ST_KART.SKART.S00_id.ToString)
                If dt.Rows.Count = 1 Then
                    If CInt(dt.Rows(0).Item(0)) = 1 Then
                        'Dagıtık Paket ise
                        EklSatirMiktari = "'DPK'"
                        EklSatirMiktariDov = 0
                    ElseIf CInt(dt.Rows(0).Item(0)) = 0 Then
                        'Sabit Paket ise
                        EklSatirMiktari = "'SPK'"
                        EklSatirMiktariDov = 1
                    End If
                End If

            End If
            ' The grid gets the bare code, so 'SPK' becomes SPK, and null becomes an empty string.
            XGrid1.GridView1.SetRowCellValue(Satir, "a_reftur", IIf(EklSatirMiktari = "null", "", EklSatirMiktari.Replace("'", "")))
            ' Cards flagged E use currency id 0 at rate 1. Others use the card's sale currency at
            ' its rate on the document date.
            If eyazdll4.ST_KART.SKART.S16_fliste = "E" Then
                XGrid1.GridView1.SetRowCellValue(Satir, "sdovtur", 0)
                XGrid1.GridView1.SetRowCellValue(Satir, "sdovkur", 1)
                XGrid1.GridView1.SetRowCellValue(Satir, "sdovadi", eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            Else
                XGrid1.GridView1.SetRowCellValue(Satir, "sdovtur", eyazdll4.ST_KART.SKART.S06_01_sfdovid)
                XGrid1.GridView1.SetRowCellValue(Satir, "sdovkur", eyazdll4.doviz_kuru(eyazdll4.ST_KART.SKART.S06_01_sfdovid, Me.TextBox5.Text))
                XGrid1.GridView1.SetRowCellValue(Satir, "sdovadi", eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", eyazdll4.ST_KART.SKART.S06_01_sfdovid))
            End If



            XGrid1.GridView1.SetRowCellValue(Satir, "sid", eyazdll4.ST_KART.SKART.S00_id)
            XGrid1.GridView1.SetRowCellValue(Satir, "skod", eyazdll4.ST_KART.SKART.S01_kod)
            XGrid1.GridView1.SetRowCellValue(Satir, "sadi", eyazdll4.ST_KART.SKART.S02_adi)
            XGrid1.GridView1.SetRowCellValue(Satir, "sack", eyazdll4.ST_KART.SKART.S02_adi)
            ' Quantity and unit quantity both start at the default chosen above, 0 or 1.
            XGrid1.GridView1.SetRowCellValue(Satir, "smik", EklSatirMiktariDov)
            XGrid1.GridView1.SetRowCellValue(Satir, "sbrm", eyazdll4.ST_KART.SKART.S03_birim)
            ' sfiyat and stutar take the unscaled price; only the unit price set further down is
            ' multiplied by a unit factor.
            XGrid1.GridView1.SetRowCellValue(Satir, "sfiyat", Deger)
            XGrid1.GridView1.SetRowCellValue(Satir, "skdvo", Val(eyazdll4.ST_KART.SKART.S08_sakdvor))

            ' A zero first discount from the lookup falls back to the card's S10_sisk; the other
            ' five discounts are used as returned.
            If FK.RET_Isk1 = 0 Then
                FK.RET_Isk1 = Val(eyazdll4.ST_KART.SKART.S10_sisk)
            End If

            XGrid1.GridView1.SetRowCellValue(Satir, "sisko", FK.RET_Isk1)
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko1", FK.RET_Isk2)
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko2", FK.RET_Isk3)
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko3", FK.RET_Isk4)
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko4", FK.RET_Isk5)
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko5", FK.RET_Isk6)

            XGrid1.GridView1.SetRowCellValue(Satir, "stutar", Deger)
            XGrid1.GridView1.SetRowCellValue(Satir, "a_indirim", 0)

            '--------------------------------------------------------

            XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", EklSatirMiktariDov)
            XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", eyazdll4.ST_KART.SKART.S03_birim)
            XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", Deger)
            XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", 1)
            XGrid1.GridView1.SetRowCellValue(Satir, "a_fatfiyat", 0)

            XGrid1.GridView1.SetRowCellValue(Satir, "a_reftip", eyazdll4.ST_KART.SKART.S43_a_reftip)

            XGrid1.GridView1.SetRowCellValue(Satir, "a_selo", eyazdll4.ST_KART.SKART.S22_selo)

            ' Where the code was matched picks the unit. A hit on the first or second alternate
            ' barcode multiplies the price by that unit's factor, so price 10 with factor 12 gives
            ' sbrmfiy 120 and sbrmcarp 12. Any other match keeps the base unit at factor 1.
            Select Case eyazdll4.ST_KART.SKART.S99_Nerede_Buldun
                Case Is = "a_1brmbar"
                    Deger *= eyazdll4.ST_KART.SKART.S25_a_1brmcar

                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", EklSatirMiktariDov)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", eyazdll4.ST_KART.SKART.S24_a_1birim)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", Deger)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", eyazdll4.ST_KART.SKART.S25_a_1brmcar)
                Case Is = "a_2brmbar"

                    Deger *= eyazdll4.ST_KART.SKART.S30_a_2brmcar

                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", EklSatirMiktariDov)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", eyazdll4.ST_KART.SKART.S29_a_2birim)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", Deger)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", eyazdll4.ST_KART.SKART.S30_a_2brmcar)

                Case Else

                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", EklSatirMiktariDov)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", eyazdll4.ST_KART.SKART.S03_birim)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", Deger)
                    XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", 1)
            End Select

            ' Tax type and rate are read from the otv table by the card's S15_otv id.
            XGrid1.GridView1.SetRowCellValue(Satir, "a_otvturu", eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "otv", "a_id", "a_tur", Val(eyazdll4.ST_KART.SKART.S15_otv)))
            XGrid1.GridView1.SetRowCellValue(Satir, "otvy", Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "otv", "a_id", "a_oran", Val(eyazdll4.ST_KART.SKART.S15_otv))))
            ' otvt uses the possibly scaled Deger and the otvy just stored, so 120 at rate 18
            ' gives 21.6.
            XGrid1.GridView1.SetRowCellValue(Satir, "otvt", Deger / 100 * XGrid1.X_NULD(Satir, "otvy"))
            XGrid1.GridView1.SetRowCellValue(Satir, "a_ambar_adi", Label21.Text)
            XGrid1.GridView1.SetRowCellValue(Satir, "a_ambar_id", Val(TextBox12.Tag))

        End If

        ' Runs for every edit. The warehouse id is re-resolved from the name in a_ambar_adi and
        ' falls back to TextBox12.Tag when nothing matches, so it overrides the id set just above.
        XGrid1.GridView1.SetRowCellValue(Satir, "a_ambar_id", Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "ambar", "a_adi", "a_id", eyazdll4.NULA(XGrid1, Satirx, "a_ambar_adi"))))
        If eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id") = 0 Then XGrid1.GridView1.SetRowCellValue(Satir, "a_ambar_id", Val(TextBox12.Tag))
        ' The currency id is likewise re-resolved from the currency code held in sdovadi.
        XGrid1.GridView1.SetRowCellValue(Satir, "sdovtur", Val(eyazdll4.VT_BILGI("tbl_doviz", "a_kod", "a_id", eyazdll4.NULA(XGrid1, Satirx, "sdovadi"))))

        ' The line and the totals are recalculated before the save reads the row's cells.
        If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
            T_KALEM_HESAPLA(Satirx, "D", KOL_Goto)
        Else
            T_KALEM_HESAPLA(Satirx, "H", KOL_Goto)
        End If

        T_TOPLAM_HESAPLA()

        '--------------------------------------------------------
        cins = ""
        ' Overwrites the saved detail line under the same key used by the earlier read; a_bloke
        ' and a_kesin are reset to 0 on every save.
        cins = "Update " & eyazdll4.KUL.tper & "stkcdet"
        cins = cins + " SET "
        cins = cins + " a_sirano   =  " & XGrid1.X_NULN(Satirx, "sirano") & ", "
        ' The typed date is converted with TTAR.TR2UK before being quoted.
        cins = cins + " a_tarih    =  N'" + eyazdll4.TTAR.TR2UK(Me.TextBox5.Text) + "', "
        cins = cins + " a_cari_id  =  " & Val(TextBox19.Tag) & ", "
        cins = cins + " a_stok_id  =  " & XGrid1.X_NULN(Satirx, "sid") & ", "
        cins = cins + " a_ambar_id =  " & XGrid1.X_NULN(Satirx, "a_ambar_id") & ", "
        cins = cins + " a_mik      =  " & XGrid1.X_NULD(Satirx, "smik") & ", "
        cins = cins + " a_brmfiy   =  " & XGrid1.X_NULD(Satirx, "sfiyat") & ", "
        'KDV 
        cins = cins + " a_kdv      =  " & XGrid1.X_NULD(Satirx, "skdvo") & ", "
        cins = cins + " a_kdvtut   =  " & XGrid1.X_NULD(Satirx, "tut_kdv") & ", "

        '--------------------------------------------------------
        cins = cins + " a_isk      =  " & XGrid1.X_NULD(Satirx, "sisko") & ", "
        cins = cins + " a_isk1     =  " & XGrid1.X_NULD(Satirx, "sisko1") & ", "
        cins = cins + " a_isk2     =  " & XGrid1.X_NULD(Satirx, "sisko2") & ", "
        cins = cins + " a_isk3     =  " & XGrid1.X_NULD(Satirx, "sisko3") & ", "
        cins = cins + " a_isk4     =  " & XGrid1.X_NULD(Satirx, "sisko4") & ", "
        cins = cins + " a_isk5     =  " & XGrid1.X_NULD(Satirx, "sisko5") & ", "
        ' An empty EklSatirMiktari means the stock did not change, so the column is assigned to
        ' itself and keeps its value. Otherwise the quoted code or null is written.
        cins = cins + " a_reftur   =  " & IIf(EklSatirMiktari = String.Empty, "a_reftur,", EklSatirMiktari & ",")
        cins = cins + " a_isktut   =  " & XGrid1.X_NULD(Satirx, "tut_isk") & ", "
        cins = cins + " a_tutar    =  " & XGrid1.X_NULD(Satirx, "tut_top") & ", "
        ' Single quotes in text cells are doubled so the value stays inside the N'...' literal.
        cins = cins + " a_ack      =  N'" & Replace(XGrid1.X_NULA(Satirx, "sack"), "'", "''") & "', "
        cins = cins + " a_perid    =  " & XGrid1.X_NULN(Satirx, "per_id") & ", "
        cins = cins + " a_fatfiyat =  " & XGrid1.X_NULN(Satirx, "a_fatfiyat") & ", "
        cins = cins + " a_indirim  =  " & XGrid1.X_NULD(Satirx, "a_indirim") & ", "

        cins = cins + " a_gsisko   =  " & XGrid1.X_NULD(Satirx, "a_gsisko") & ", "
        cins = cins + " a_gsiskt   =  " & XGrid1.X_NULD(Satirx, "a_gsiskt") & ", "

        cins = cins + " a_did      =  " & XGrid1.X_NULD(Satirx, "sdovtur") & ", "
        cins = cins + " a_dtut     =  " & XGrid1.X_NULD(Satirx, "sdovtut") & ", "
        cins = cins + " a_dkur     =  " & XGrid1.X_NULD(Satirx, "sdovkur") & ", "

        cins = cins + " a_sbrm     =  N'" & Replace(XGrid1.X_NULA(Satirx, "sabirim"), "'", "''") & "', "

        cins = cins + " a_sbrmcrp  =  " & XGrid1.X_NULD(Satirx, "sbrmcarp") & ", "
        cins = cins + " a_sbrmmik  =  " & XGrid1.X_NULD(Satirx, "sbrmmik") & ", "
        cins = cins + " a_sbrmfiy  =  " & XGrid1.X_NULD(Satirx, "sbrmfiy") & ", "
        'OTV
        cins = cins + " a_otv      =  " & XGrid1.X_NULD(Satirx, "otvy") & ", "
        cins = cins + " a_otvtut   =  " & XGrid1.X_NULD(Satirx, "otvt") & ", "

        cins = cins + " a_bloke    =  " & 0 & ", "
        cins = cins + " a_kesin    =  " & 0 & " "

        cins = cins + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira") & ""

        ' belge_toplam runs only when the update reports success.
        If eyazdll4.SQL_KOS(cins) = True Then
            belge_toplam()
        End If

        ' Only a newly chosen SPK package leads to paket_stok for this line's sequence, followed
        ' by stok_fisi for the whole document, in that order.
        If EklSatirMiktari = "'SPK'" Then
            paket_stok(eyazdll4.NULN(XGrid1, Satirx, "sira"), False)
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        End If
    End Sub

End Class
