' Handles an edit to one sales-document grid row: it works out the row's stock card, refills the
' row with prices, units, currency and tax data when the product changed, recalculates the line
' and the document totals, and writes the row to the database. ST_KART holds the current stock
' card and is re-pointed by each BUL call, so the order of those calls decides which card later
' steps read. Rows with a nonzero "itur" that differs from the form's type update stkhdet and
' stkcdet by the row's own itur/ino/sira and move stock quantities from the stored line to the new
' one. All other rows update stkcdet by the form's type and K_ID. Rows with a_sipdur "1" cannot
' change product and also move their quantity difference onto the linked sipdet row.
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Card

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Satirx is the grid row handle and KOD is the stock code now in the row; aa is set to Satirx
    ''' below, and both name the same row throughout.
    ''' </summary>
    Public Sub T_kalem_duzelt(ByVal Satirx As Integer, ByVal Sutunx As Integer, ByVal KOD As String)
        Dim fiyat As Double = 0
        Dim aa As Integer = 0
        Dim sxorg As String = ""
        Dim sid As Long = 0
        Dim Stok_Bak As New DataTable
        Dim Irs_bak As New DataTable
        Dim irs_deg As Boolean = False
        Dim SF07 As New DataTable
        Dim AFN As String = ""
        Dim PrF As New eyaz.X_Fiyat_Bilgi
        Dim sip_bak As New DataTable
        Dim tur As Integer = 0
        aa = Satirx
        ' The focused column's name decides whether the warning below is shown, and it is passed
        ' to every T_KALEM_HESAPLA call.
        AFN = XGrid1.GridView1.FocusedColumn.Name

        ' Because "=" binds tighter than Not and Not tighter than And, this reads as: row itur is
        ' not the form type AND row itur is not 0. The same test is repeated further down to
        ' choose the write path.
        If Not Val(FTUR.Tag) = NULN(XGrid1, Satirx, "itur") And NULN(XGrid1, Satirx, "itur") <> 0 Then
            ' Editing any of these nineteen columns sets irs_deg. Any other column leaves it
            ' False, and no warning is shown.
            If AFN = "smik" Then irs_deg = True
            If AFN = "sfiyat" Then irs_deg = True
            If AFN = "skdvo" Then irs_deg = True
            If AFN = "sisko" Then irs_deg = True
            If AFN = "otvy" Then irs_deg = True
            If AFN = "oivy" Then irs_deg = True
            If AFN = "sisko1" Then irs_deg = True
            If AFN = "sisko2" Then irs_deg = True
            If AFN = "sisko3" Then irs_deg = True
            If AFN = "sisko4" Then irs_deg = True
            If AFN = "sisko5" Then irs_deg = True
            If AFN = "sbrmmik" Then irs_deg = True
            If AFN = "sabirim" Then irs_deg = True
            If AFN = "sbrmfiy" Then irs_deg = True
            If AFN = "sbrmcarp" Then irs_deg = True
            If AFN = "a_ambar_adi" Then irs_deg = True
            If AFN = "sdovkur" Then irs_deg = True
            If AFN = "sdovadi" Then irs_deg = True
            If AFN = "a_indirim" Then irs_deg = True
            If irs_deg = True Then
                ' The warning appears only while Irsaliye_Fiyat_Degisim is 0. Its answer is not
                ' checked, so processing always continues.
                If Irsaliye_Fiyat_Degisim = 0 Then SORU("Uyarı", "Bağlı irsaliye satırı değiştirilecektir.", "T")
            End If
        End If

        ' The card is loaded by the stock id already stored in the row, not by KOD, so ST_KART
        ' describes the row's previous product for the check that follows.
        sid = XGrid1.X_NULN(Satirx, "sid")
        ST_KART.BUL(sid)


        ' On order-linked rows the product may not change. A different KOD is replaced with the
        ' old card's code, focus returns to the grid and the method ends without saving.
        If NULA(XGrid1, aa, "a_sipdur") = "1" Then


            If KOD <> ST_KART.SKART.S01_kod Then
                XGrid1.GridView1.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
                XGrid1.Focus()
                Exit Sub
            Else

                ' Type 10 or 12 selects mode "D" and every other type selects "H". The same choice
                ' is made at all three T_KALEM_HESAPLA calls.
                If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                    T_KALEM_HESAPLA(Satirx, "D", AFN)
                Else
                    T_KALEM_HESAPLA(Satirx, "H", AFN)
                End If


                sxorg = ""
                sxorg = "SELECT a_tur, a_id, a_sira, a_mik, a_sbrmmik "
                sxorg = sxorg + " FROM " + KUL.tper + "stkcdet"
                ' The quantity stored for this line before this save is read so the order
                ' adjustment can take it back out.
                sxorg = sxorg + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira")
                SF07 = SQL_TABLO(sxorg, "T", False, False, False)

                ' When the grid quantity equals the stored one, sipdet is left alone.
                If XGrid1.X_NULD(Satirx, "smik") = NULD(SF07, 0, "a_mik") Then
                Else

                    sxorg = ""
                    sxorg = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
                    sxorg = sxorg + " FROM " + KUL.tper + "sipbag"
                    sxorg = sxorg + " WHERE "
                    sxorg = sxorg + " a_fistur  = " & Val(FTUR.Tag) & " and "
                    sxorg = sxorg + " a_fisid   = " & Val(K_ID.Text) & " and "
                    sxorg = sxorg + " a_fissira = " & XGrid1.X_NULN(Satirx, "sira") & " "
                    ' Finds the order row that this document line is bound to through sipbag.
                    sip_bak = SQL_TABLO(sxorg, "T", False, False, False)

                    sxorg = ""
                    sxorg = "Update " + KUL.tper + "sipdet"
                    ' The stored quantity is removed from the order's a_kapamik first, and the
                    ' row's new quantity is then added. For example, with a_kapamik 20, stored 5
                    ' and new 8, the value goes 20 → 15 → 23, a net change of +3.
                    sxorg = sxorg + " SET a_kapamik = a_kapamik - " & NULD(SF07, 0, "a_mik")
                    sxorg = sxorg + " WHERE (a_tur = " & NULN(sip_bak, 0, "a_siptur") & ") AND (a_id = " & NULN(sip_bak, 0, "a_sipid") & ") AND (a_sira = " & NULN(sip_bak, 0, "a_sipsira") & ")"
                    SQL_KOS(sxorg, False)

                    sxorg = ""
                    sxorg = "Update " + KUL.tper + "sipdet"
                    sxorg = sxorg + " SET a_kapamik = a_kapamik + " & XGrid1.X_NULD(Satirx, "smik")
                    sxorg = sxorg + " WHERE (a_tur = " & NULN(sip_bak, 0, "a_siptur") & ") AND (a_id = " & NULN(sip_bak, 0, "a_sipid") & ") AND (a_sira = " & NULN(sip_bak, 0, "a_sipsira") & ")"
                    SQL_KOS(sxorg, False)

                    ' SIP_BUL runs only when the quantity changed, and only after both sipdet
                    ' updates.
                    SIP_BUL()

                End If

            End If

        End If



        ' The card is now looked up by the typed code. Success leaves ST_KART on the new product
        ' for the price lookup.
        If ST_KART.BUL(KOD) = True Then
        Else
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                ' Opens the stock-card dialog with KOD in both text boxes and then repeats the
                ' lookup. If the card still doesn't exist, the row's previous code is restored
                ' from its sid and the method ends.
                Dim str_kart As New STOK_A
                str_kart.TextBox1.Text = KOD
                str_kart.TextBox2.Text = KOD
                str_kart.ShowDialog()
                If ST_KART.BUL(KOD) = True Then
                Else
                    sid = XGrid1.X_NULN(Satirx, "sid")
                    ST_KART.BUL(sid)
                    XGrid1.GridView1.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
                    Exit Sub
                End If
            Else
                ' When the user declines to create a card, the row's old code is restored the same
                ' way, so the row never keeps a code with no card.
                sid = XGrid1.X_NULN(Satirx, "sid")
                ST_KART.BUL(sid)
                XGrid1.GridView1.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
                Exit Sub
            End If
        End If

        ' The price lookup is filtered by sale side, document type, price list, customer, branch
        ' and document date. These fields and Fil_STB must be set before X_Fiyat_Getir runs.
        PrF.Fil_AL_SAT = "SAT"
        PrF.Fil_Tur = Val(FTUR.Tag)
        PrF.Fil_F_List_Id = Val(L_FLISTE.Tag)
        PrF.Fil_Cari_Id = Val(TextBox19.Tag)
        PrF.Fil_Cari_Kod = TextBox19.Text
        PrF.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
        PrF.Fil_Isl_Tarih = TextBox5.Text

        PrF.Fil_STB = ST_KART

        PrF.X_Fiyat_Getir()
        fiyat = PrF.RET_Fiyat

        ' reftur stays String.Empty when the product is unchanged. The UPDATEs then write
        ' "a_reftur = a_reftur" and keep the stored value.
        Dim reftur As String = String.Empty

        ' The row is refilled only when its sid differs from the looked-up card, which means the
        ' product changed. Otherwise the user's edited values are kept.
        If XGrid1.X_NULN(aa, "sid") = Val(ST_KART.SKART.S00_id) Then
        Else

            Dim deger As Double = 0
            ' reftur holds SQL literal text. It is either a quoted code or the word null, so the
            ' UPDATEs can splice it in directly. Reference type "A" starts the line with quantity
            ' 0, and any other type starts it with quantity 1.
            If ST_KART.SKART.S43_a_reftip = "A" Then
                deger = 0
                reftur = "'RBK'"
            Else
                deger = 1
                reftur = "null"
            End If
            ' For PAKET stock, the first uagacmas row with no a_bastar whose a_cari_id equals the
            ' stock id decides the values: a_pakettur 1 gives 'DPK' and quantity 0, and a_pakettur
            ' 0 gives 'SPK' and quantity 1. No row, or any other value, keeps the choice made
            ' above.
            If ST_KART.SKART.S14_tur = "PAKET" Then
                Dim DTP As DataTable
                DTP = New DataTable
                DTP = SQL_TABLO("select top 1 a_pakettur from " + KUL.tper + "uagacmas where a_bastar is null and a_cari_id=" + ST_KART.SKART.S00_id.ToString)
                If DTP.Rows.Count = 1 Then
                    If CInt(DTP.Rows(0)(0)) = 1 Then
                        reftur = "'DPK'"
                        deger = 0
                    ElseIf CInt(DTP.Rows(0)(0)) = 0 Then
                        reftur = "'SPK'"
                        deger = 1
                    End If
                End If
            End If

            ' The grid gets reftur without quotes, and gets "" for null. For example, 'RBK' is
            ' stored as RBK.
            XGrid1.GridView1.SetRowCellValue(aa, "a_reftur", IIf(reftur = "null", "", reftur.Replace("'", "")))
            ' When the card's S16_fliste is "E", currency is reset to id 0 with rate 1. Otherwise
            ' the currency comes from the price lookup, and its rate from doviz_kuru on the
            ' document date.
            If ST_KART.SKART.S16_fliste = "E" Then
                XGrid1.GridView1.SetRowCellValue(aa, "sdovtur", 0)
                XGrid1.GridView1.SetRowCellValue(aa, "sdovkur", 1)
                XGrid1.GridView1.SetRowCellValue(aa, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            Else
                XGrid1.GridView1.SetRowCellValue(aa, "sdovtur", PrF.RET_DovizID)
                XGrid1.GridView1.SetRowCellValue(aa, "sdovkur", doviz_kuru(PrF.RET_DovizID, TextBox5.Text))
                XGrid1.GridView1.SetRowCellValue(aa, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", PrF.RET_DovizID))
            End If

            XGrid1.GridView1.SetRowCellValue(aa, "sid", ST_KART.SKART.S00_id)
            XGrid1.GridView1.SetRowCellValue(aa, "skod", ST_KART.SKART.S01_kod)
            XGrid1.GridView1.SetRowCellValue(aa, "sadi", ST_KART.SKART.S02_adi)
            XGrid1.GridView1.SetRowCellValue(aa, "sack", ST_KART.SKART.S02_adi)
            ' deger fills both smik and sbrmmik. sfiyat, stutar and sbrmfiy all start at the
            ' looked-up price with multiplier 1, and the unit case below may override these.
            XGrid1.GridView1.SetRowCellValue(aa, "smik", deger)
            XGrid1.GridView1.SetRowCellValue(aa, "sbrm", ST_KART.SKART.S03_birim)
            XGrid1.GridView1.SetRowCellValue(aa, "sfiyat", fiyat)

            ' When the export checkbox is ticked, VAT is forced to 0 whatever the card says.
            If CB_ihracat.Checked = True Then
                XGrid1.GridView1.SetRowCellValue(aa, "skdvo", 0)
            Else
                XGrid1.GridView1.SetRowCellValue(aa, "skdvo", Val(ST_KART.SKART.S08_sakdvor))
            End If
            XGrid1.GridView1.SetRowCellValue(aa, "a_selo", ST_KART.SKART.S22_selo)
            ' Only the first discount falls back to the card's S10_sisk, and only when the price
            ' lookup returned 0. Discounts two to six come straight from the lookup.
            If PrF.RET_Isk1 = 0 Then
                PrF.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)
            End If
            XGrid1.GridView1.SetRowCellValue(aa, "sisko", PrF.RET_Isk1)
            XGrid1.GridView1.SetRowCellValue(aa, "sisko1", PrF.RET_Isk2)
            XGrid1.GridView1.SetRowCellValue(aa, "sisko2", PrF.RET_Isk3)
            XGrid1.GridView1.SetRowCellValue(aa, "sisko3", PrF.RET_Isk4)
            XGrid1.GridView1.SetRowCellValue(aa, "sisko4", PrF.RET_Isk5)
            XGrid1.GridView1.SetRowCellValue(aa, "sisko5", PrF.RET_Isk6)
            XGrid1.GridView1.SetRowCellValue(aa, "stutar", fiyat)
            XGrid1.GridView1.SetRowCellValue(aa, "a_indirim", 0)
            XGrid1.GridView1.SetRowCellValue(aa, "sbrmmik", deger)
            XGrid1.GridView1.SetRowCellValue(aa, "sabirim", ST_KART.SKART.S03_birim)
            XGrid1.GridView1.SetRowCellValue(aa, "sbrmfiy", fiyat)
            XGrid1.GridView1.SetRowCellValue(aa, "sbrmcarp", 1)
            XGrid1.GridView1.SetRowCellValue(aa, "a_fatfiyat", 0)
            XGrid1.GridView1.SetRowCellValue(aa, "a_reftip", ST_KART.SKART.S43_a_reftip)
            XGrid1.GridView1.SetRowCellValue(aa, "sopsgun", ST_KART.SKART.S102_a_opsgun)


            ' S99_Nerede_Buldun tells which field matched the typed code, and that choice sets the
            ' unit columns.
            Dim Nerede As String = ST_KART.SKART.S99_Nerede_Buldun

            Select Case Nerede

                Case "a_1brmbar"
                    ' For the first or second alternate unit, fiyat becomes that unit's price and
                    ' sbrmfiy is set from it. sfiyat keeps the looked-up price.
                    fiyat = ST_KART.SKART.S27_a_1brmfiy
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmmik", deger)
                    XGrid1.GridView1.SetRowCellValue(aa, "sabirim", ST_KART.SKART.S24_a_1birim)
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmfiy", fiyat)
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)


                Case "a_2brmbar"

                    fiyat = ST_KART.SKART.S32_a_2brmfiy
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmmik", deger)
                    XGrid1.GridView1.SetRowCellValue(aa, "sabirim", ST_KART.SKART.S29_a_2birim)
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmfiy", fiyat)
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)


                Case "a_lotadi"

                    ' The per-base-unit price is the extra unit's price divided by its multiplier.
                    ' For example, 120 per pack with multiplier 12 gives sfiyat 10, sbrmfiy 120
                    ' and sbrmcarp 12.
                    fiyat = ST_KART.SKART.S47_a_EK_brmfiy / ST_KART.SKART.S45_a_EK_brmcar
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmmik", deger)
                    XGrid1.GridView1.SetRowCellValue(aa, "sabirim", ST_KART.SKART.S44_a_EK_birim)
                    XGrid1.GridView1.SetRowCellValue(aa, "sfiyat", fiyat)
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmfiy", ST_KART.SKART.S47_a_EK_brmfiy)
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmcarp", ST_KART.SKART.S45_a_EK_brmcar)


                Case Else
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmmik", deger)
                    XGrid1.GridView1.SetRowCellValue(aa, "sabirim", ST_KART.SKART.S03_birim)
                    ' With no special unit, the unit price is copied back from sfiyat as it now
                    ' stands in the row.
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmfiy", NULD(XGrid1, aa, "sfiyat"))
                    XGrid1.GridView1.SetRowCellValue(aa, "sbrmcarp", 1)

            End Select

            If CB_ihracat.Checked = True Then
                XGrid1.GridView1.SetRowCellValue(aa, "a_otvturu", 0)
                XGrid1.GridView1.SetRowCellValue(aa, "otvy", 0)
                XGrid1.GridView1.SetRowCellValue(aa, "otvt", 0)
                XGrid1.GridView1.SetRowCellValue(aa, "oivy", 0)
                XGrid1.GridView1.SetRowCellValue(aa, "oivt", 0)
            Else
                ' The ÖTV type and rate come from the otv table by the card's S15_otv id. otvt
                ' reads otvy back from the row, so otvy must be set first.
                XGrid1.GridView1.SetRowCellValue(aa, "a_otvturu", VT_BILGI(KUL.tfrm + "otv", "a_id", "a_tur", Val(ST_KART.SKART.S15_otv)))
                XGrid1.GridView1.SetRowCellValue(aa, "otvy", Val(VT_BILGI(KUL.tfrm + "otv", "a_id", "a_oran", Val(ST_KART.SKART.S15_otv))))
                ' The amount is fiyat/100 times the rate, using fiyat as left by the unit case.
                ' For example, 200 at 18 gives 36.
                XGrid1.GridView1.SetRowCellValue(aa, "otvt", (fiyat / 100) * XGrid1.X_NULD(aa, "otvy"))
                XGrid1.GridView1.SetRowCellValue(aa, "oivy", ST_KART.SKART.S21_oivy)
                XGrid1.GridView1.SetRowCellValue(aa, "oivt", (fiyat / 100) * ST_KART.SKART.S21_oivy)
            End If

            ' A refilled row takes the form's current warehouse name and id.
            XGrid1.GridView1.SetRowCellValue(aa, "a_ambar_adi", Label21.Text)
            XGrid1.GridView1.SetRowCellValue(aa, "a_ambar_id", Val(TextBox12.Tag))

        End If


        ' This runs for every row that reaches this point. The warehouse id is derived again from
        ' the row's warehouse name, and the form's warehouse is used if the name finds no id. The
        ' currency id is derived again from the row's currency code, so edits to those name
        ' columns keep the ids in step.
        XGrid1.GridView1.SetRowCellValue(aa, "a_ambar_id", Val(VT_BILGI(KUL.tfrm + "ambar", "a_adi", "a_id", NULA(XGrid1, Satirx, "a_ambar_adi"))))
        If NULN(XGrid1, Satirx, "a_ambar_id") = 0 Then XGrid1.GridView1.SetRowCellValue(aa, "a_ambar_id", Val(TextBox12.Tag))
        XGrid1.GridView1.SetRowCellValue(aa, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", NULA(XGrid1, Satirx, "sdovadi"))))
        XGrid1.GridView1.SetRowCellValue(aa, "a_reftip", ST_KART.SKART.S43_a_reftip)

        ' The row-type test is evaluated again here, after any refill, to choose between the two
        ' write paths.
        If Not Val(FTUR.Tag) = NULN(XGrid1, Satirx, "itur") And NULN(XGrid1, Satirx, "itur") <> 0 Then
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                T_KALEM_HESAPLA(Satirx, "D", AFN)
            Else
                T_KALEM_HESAPLA(Satirx, "H", AFN)
            End If

            ' The UPDATEs below read tut_kdv, tut_isk and tut_top from the row, so the line and
            ' total calculations run before the SQL is built.
            T_TOPLAM_HESAPLA()

            sxorg = ""
            sxorg = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            sxorg = sxorg + " FROM " + KUL.tper + "stkcdet"
            sxorg = sxorg + " WHERE a_tur = " & NULN(XGrid1, Satirx, "itur") & " AND a_id = " & NULN(XGrid1, Satirx, "ino") & " AND a_sira = " & NULN(XGrid1, Satirx, "sira")
            ' The stored line is read by the row's own itur/ino/sira to get the old stock id,
            ' warehouse and quantity before they are overwritten.
            SF07 = SQL_TABLO(sxorg, "T", False, False, False)

            'stok miktar geri alindi (cikistan)
            BG.stok_miktar(NULN(SF07, 0, "a_stok_id"), NULD(SF07, 0, "a_mik"), "C-")
            ' The stored quantity is passed with "C-" against the stored warehouse first, and the
            ' new quantity with "C+" afterwards. For example, stored 5 in warehouse 3 and new 8 in
            ' warehouse 4 give C- 5 on 3 and C+ 8 on 4.
            BG.depo_stok_miktar(NULN(SF07, 0, "a_ambar_id"), NULN(SF07, 0, "a_stok_id"), NULD(SF07, 0, "a_mik"), "C-")

            'yeni miktar verilir
            BG.stok_miktar(NULN(SF07, 0, "a_stok_id"), NULD(XGrid1, Satirx, "smik"), "C+")
            ' The new quantity uses the row's current warehouse but the stored stock id from SF07.
            BG.depo_stok_miktar(NULN(XGrid1, Satirx, "a_ambar_id"), NULN(SF07, 0, "a_stok_id"), NULD(XGrid1, Satirx, "smik"), "C+")

            sxorg = ""
            ' stkhdet gets the same row values and key as the stkcdet update that follows. Text
            ' values have single quotes doubled and carry an N prefix.
            sxorg = "Update " + KUL.tper + "stkhdet"
            sxorg = sxorg + " SET "
            sxorg = sxorg + " a_ambar_id =  " & NULN(XGrid1, Satirx, "a_ambar_id") & ", "
            sxorg = sxorg + " a_mik      =  " & NULD(XGrid1, Satirx, "smik") & ", "
            sxorg = sxorg + " a_brmfiy   =  " & NULD(XGrid1, Satirx, "sfiyat") & ", "
            sxorg = sxorg + " a_kdv      =  " & NULD(XGrid1, Satirx, "skdvo") & ", "
            sxorg = sxorg + " a_kdvtut   =  " & NULD(XGrid1, Satirx, "tut_kdv") & ", "
            sxorg = sxorg + " a_sbrm     = N'" & Replace(NULA(XGrid1, Satirx, "sabirim"), "'", "''") & "', "
            sxorg = sxorg + " a_sbrmcrp  =  " & NULD(XGrid1, Satirx, "sbrmcarp") & ", "
            sxorg = sxorg + " a_sbrmmik  =  " & NULD(XGrid1, Satirx, "sbrmmik") & ", "
            sxorg = sxorg + " a_sbrmfiy  =  " & NULD(XGrid1, Satirx, "sbrmfiy") & ", "
            ' The a_reftur fragment carries its own trailing comma because reftur is either a
            ' literal or the column name itself.
            sxorg = sxorg + " a_reftur   =  " & IIf(reftur = String.Empty, "a_reftur,", reftur & ",")
            sxorg = sxorg + " a_indirim  =  " & NULD(XGrid1, Satirx, "a_indirim") & ", "
            sxorg = sxorg + " a_gsisko   =  " & NULD(XGrid1, Satirx, "a_gsisko") & ", "
            sxorg = sxorg + " a_gsiskt   =  " & NULD(XGrid1, Satirx, "a_gsiskt") & ", "
            sxorg = sxorg + " a_did      =  " & NULN(XGrid1, Satirx, "sdovtur") & ", "
            sxorg = sxorg + " a_dtut     =  " & NULD(XGrid1, Satirx, "sdovtut") & ", "
            sxorg = sxorg + " a_dkur     =  " & NULD(XGrid1, Satirx, "sdovkur") & ", "
            sxorg = sxorg + " a_fatfiyat =  " & NULD(XGrid1, Satirx, "a_fatfiyat") & ", "
            sxorg = sxorg + " a_ack      = N'" & Replace(NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
            sxorg = sxorg + " a_isk      =  " & NULD(XGrid1, Satirx, "sisko") & ", "
            sxorg = sxorg + " a_isk1     =  " & NULD(XGrid1, Satirx, "sisko1") & ", "
            sxorg = sxorg + " a_isk2     =  " & NULD(XGrid1, Satirx, "sisko2") & ", "
            sxorg = sxorg + " a_isk3     =  " & NULD(XGrid1, Satirx, "sisko3") & ", "
            sxorg = sxorg + " a_isk4     =  " & NULD(XGrid1, Satirx, "sisko4") & ", "
            sxorg = sxorg + " a_isk5     =  " & NULD(XGrid1, Satirx, "sisko5") & ", "
            sxorg = sxorg + " a_isktut   =  " & NULD(XGrid1, Satirx, "tut_isk") & ", "
            sxorg = sxorg + " a_otv      =  " & NULD(XGrid1, Satirx, "otvy") & ", "
            sxorg = sxorg + " a_otvtut   =  " & NULD(XGrid1, Satirx, "otvt") & ", "
            sxorg = sxorg + " a_oivy     =  " & NULD(XGrid1, Satirx, "oivy") & ", "
            sxorg = sxorg + " a_oivt     =  " & NULD(XGrid1, Satirx, "oivt") & ", "
            sxorg = sxorg + " a_perid    =  " & NULN(XGrid1, Satirx, "per_id") & ", "
            sxorg = sxorg + " a_tutar    =  " & NULD(XGrid1, Satirx, "tut_top") & " "
            sxorg = sxorg + " WHERE a_tur = " & NULN(XGrid1, Satirx, "itur") & " AND a_id = " & NULN(XGrid1, Satirx, "ino") & " AND a_sira = " & NULN(XGrid1, Satirx, "sira")
            SQL_KOS(sxorg, False)

            sxorg = ""
            sxorg = "Update " + KUL.tper + "stkcdet"
            sxorg = sxorg + " SET "
            sxorg = sxorg + " a_ambar_id =  " & NULN(XGrid1, Satirx, "a_ambar_id") & ", "
            sxorg = sxorg + " a_mik      =  " & NULD(XGrid1, Satirx, "smik") & ", "
            sxorg = sxorg + " a_brmfiy   =  " & NULD(XGrid1, Satirx, "sfiyat") & ", "
            sxorg = sxorg + " a_kdv      =  " & NULD(XGrid1, Satirx, "skdvo") & ", "
            sxorg = sxorg + " a_kdvtut   =  " & NULD(XGrid1, Satirx, "tut_kdv") & ", "
            sxorg = sxorg + " a_reftur   =  " & IIf(reftur = String.Empty, "a_reftur,", reftur & ",")
            sxorg = sxorg + " a_sbrm     = N'" & Replace(NULA(XGrid1, Satirx, "sabirim"), "'", "''") & "', "
            sxorg = sxorg + " a_sbrmcrp  =  " & NULD(XGrid1, Satirx, "sbrmcarp") & ", "
            sxorg = sxorg + " a_sbrmmik  =  " & NULD(XGrid1, Satirx, "sbrmmik") & ", "
            sxorg = sxorg + " a_sbrmfiy  =  " & NULD(XGrid1, Satirx, "sbrmfiy") & ", "
            sxorg = sxorg + " a_indirim  =  " & NULD(XGrid1, Satirx, "a_indirim") & ", "
            sxorg = sxorg + " a_gsisko   =  " & NULD(XGrid1, Satirx, "a_gsisko") & ", "
            sxorg = sxorg + " a_gsiskt   =  " & NULD(XGrid1, Satirx, "a_gsiskt") & ", "
            sxorg = sxorg + " a_did      =  " & NULN(XGrid1, Satirx, "sdovtur") & ", "
            sxorg = sxorg + " a_dtut     =  " & NULD(XGrid1, Satirx, "sdovtut") & ", "
            sxorg = sxorg + " a_dkur     =  " & NULD(XGrid1, Satirx, "sdovkur") & ", "
            sxorg = sxorg + " a_fatfiyat =  " & NULD(XGrid1, Satirx, "a_fatfiyat") & ", "
            sxorg = sxorg + " a_ack      = N'" & Replace(NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
            sxorg = sxorg + " a_isk      =  " & NULD(XGrid1, Satirx, "sisko") & ", "
            sxorg = sxorg + " a_isk1     =  " & NULD(XGrid1, Satirx, "sisko1") & ", "
            sxorg = sxorg + " a_isk2     =  " & NULD(XGrid1, Satirx, "sisko2") & ", "
            sxorg = sxorg + " a_isk3     =  " & NULD(XGrid1, Satirx, "sisko3") & ", "
            sxorg = sxorg + " a_isk4     =  " & NULD(XGrid1, Satirx, "sisko4") & ", "
            sxorg = sxorg + " a_isk5     =  " & NULD(XGrid1, Satirx, "sisko5") & ", "
            sxorg = sxorg + " a_isktut   =  " & NULD(XGrid1, Satirx, "tut_isk") & ", "
            sxorg = sxorg + " a_otv      =  " & NULD(XGrid1, Satirx, "otvy") & ", "
            sxorg = sxorg + " a_otvtut   =  " & NULD(XGrid1, Satirx, "otvt") & ", "
            sxorg = sxorg + " a_oivy     =  " & NULD(XGrid1, Satirx, "oivy") & ", "
            sxorg = sxorg + " a_oivt     =  " & NULD(XGrid1, Satirx, "oivt") & ", "
            sxorg = sxorg + " a_perid    =  " & NULN(XGrid1, Satirx, "per_id") & ", "
            sxorg = sxorg + " a_tutar    =  " & NULD(XGrid1, Satirx, "tut_top") & " "
            sxorg = sxorg + " WHERE a_tur = " & NULN(XGrid1, Satirx, "itur") & " AND a_id = " & NULN(XGrid1, Satirx, "ino") & " AND a_sira = " & NULN(XGrid1, Satirx, "sira")

            ' Only the stkcdet result is checked. On success, the salesperson is read from
            ' ComboBox14's text: the first 200 characters are the name and everything from
            ' character 201 on is the id.
            If SQL_KOS(sxorg) = True Then


                XGrid1.GridView1.SetRowCellValue(aa, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
                XGrid1.GridView1.SetRowCellValue(aa, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))

                ' belge_toplam runs only after a successful stkcdet write.
                belge_toplam()
            End If
            ' IMAS_GUN is called with "C" and the row's itur/ino whether or not the update
            ' succeeded.
            genel.IMAS_GUN("C", NULN(XGrid1, Satirx, "itur"), NULN(XGrid1, Satirx, "ino"))

        Else
            sxorg = ""
            sxorg = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            sxorg = sxorg + " FROM " + KUL.tper + "stkcdet"
            sxorg = sxorg + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, Satirx, "sira")
            SF07 = SQL_TABLO(sxorg, "T", False, False, False)


            ' For the document's own rows, the same calculation order applies: line first, then
            ' totals, then the SQL.
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                T_KALEM_HESAPLA(Satirx, "D", AFN)
            Else
                T_KALEM_HESAPLA(Satirx, "H", AFN)
            End If
            T_TOPLAM_HESAPLA()

            sxorg = ""
            sxorg = "Update " + KUL.tper + "stkcdet"
            sxorg = sxorg + " SET "
            ' This path also writes the document date through TTAR.TR2UK, the customer id from
            ' TextBox19.Tag and the row's stock id. It sets a_bloke and a_kesin to 0.
            sxorg = sxorg + " a_tarih    =  N'" & TTAR.TR2UK(TextBox5.Text) & "', "
            sxorg += " a_cari_id  =  " & TextBox19.Tag & ", "
            sxorg = sxorg + " a_stok_id  =  " & NULN(XGrid1, Satirx, "sid") & ", "
            sxorg = sxorg + " a_ambar_id =  " & NULN(XGrid1, Satirx, "a_ambar_id") & ", "
            sxorg = sxorg + " a_mik      =  " & NULD(XGrid1, Satirx, "smik") & ", "
            sxorg = sxorg + " a_brmfiy   =  " & NULD(XGrid1, Satirx, "sfiyat") & ", "
            sxorg = sxorg + " a_kdv      =  " & NULD(XGrid1, Satirx, "skdvo") & ", "
            sxorg = sxorg + " a_kdvtut   =  " & NULD(XGrid1, Satirx, "tut_kdv") & ", "
            sxorg = sxorg + " a_sbrm     = N'" & Replace(NULA(XGrid1, Satirx, "sabirim"), "'", "''") & "', "
            sxorg = sxorg + " a_sbrmcrp  =  " & NULD(XGrid1, Satirx, "sbrmcarp") & ", "
            sxorg = sxorg + " a_sbrmmik  =  " & NULD(XGrid1, Satirx, "sbrmmik") & ", "
            sxorg = sxorg + " a_sbrmfiy  =  " & NULD(XGrid1, Satirx, "sbrmfiy") & ", "
            sxorg = sxorg + " a_reftur   =  " & IIf(reftur = String.Empty, "a_reftur,", reftur & ",")
            sxorg = sxorg + " a_isk      =  " & NULD(XGrid1, Satirx, "sisko") & ", "
            sxorg = sxorg + " a_isk1     =  " & NULD(XGrid1, Satirx, "sisko1") & ", "
            sxorg = sxorg + " a_isk2     =  " & NULD(XGrid1, Satirx, "sisko2") & ", "
            sxorg = sxorg + " a_isk3     =  " & NULD(XGrid1, Satirx, "sisko3") & ", "
            sxorg = sxorg + " a_isk4     =  " & NULD(XGrid1, Satirx, "sisko4") & ", "
            sxorg = sxorg + " a_isk5     =  " & NULD(XGrid1, Satirx, "sisko5") & ", "
            sxorg = sxorg + " a_isktut   =  " & NULD(XGrid1, Satirx, "tut_isk") & ", "
            sxorg = sxorg + " a_indirim  =  " & NULD(XGrid1, Satirx, "a_indirim") & ", "
            sxorg = sxorg + " a_gsisko   =  " & NULD(XGrid1, Satirx, "a_gsisko") & ", "
            sxorg = sxorg + " a_gsiskt   =  " & NULD(XGrid1, Satirx, "a_gsiskt") & ", "
            sxorg = sxorg + " a_did      =  " & NULN(XGrid1, Satirx, "sdovtur") & ", "
            sxorg = sxorg + " a_dtut     =  " & NULD(XGrid1, Satirx, "sdovtut") & ", "
            sxorg = sxorg + " a_dkur     =  " & NULD(XGrid1, Satirx, "sdovkur") & ", "
            sxorg = sxorg + " a_fatfiyat =  " & NULD(XGrid1, Satirx, "a_fatfiyat") & ", "
            sxorg = sxorg + " a_otv      =  " & NULD(XGrid1, Satirx, "otvy") & ", "
            sxorg = sxorg + " a_otvtut   =  " & NULD(XGrid1, Satirx, "otvt") & ", "
            sxorg = sxorg + " a_oivy     =  " & NULD(XGrid1, Satirx, "oivy") & ", "
            sxorg = sxorg + " a_oivt     =  " & NULD(XGrid1, Satirx, "oivt") & ", "
            sxorg = sxorg + " a_perid    =  " & NULN(XGrid1, Satirx, "per_id") & ", "
            sxorg = sxorg + " a_tutar    =  " & NULD(XGrid1, Satirx, "tut_top") & ", "
            sxorg = sxorg + " a_ack      =  N'" & Replace(NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
            sxorg = sxorg + " a_bloke    =  " & 0 & ", "
            sxorg = sxorg + " a_kesin    =  " & 0 & " "
            ' The key is the form's type, the form's document id and the row's sira, not the row's
            ' itur/ino.
            sxorg = sxorg + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, Satirx, "sira")

            If SQL_KOS(sxorg) = True Then
                belge_toplam()

                ' Points are recalculated only when PUAN is on and GroupBox7 is visible, after the
                ' totals have been refreshed.
                If PUAN = True Then
                    If GroupBox7.Visible = True Then PuanHesaplaGoster()
                End If
            End If


            ' 'SPK' is set only when the product was just changed to PAKET stock with a_pakettur
            ' 0. In that case the package handling for this line runs first, then stok_fisi runs
            ' for the whole document.
            If reftur = "'SPK'" Then
                paket_stok(NULN(XGrid1, Satirx, "sira"), False)

                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            End If
        End If
    End Sub
End Class
