' Turns the remaining, not yet invoiced quantities of a saved and approved order into a new sales
' or purchase document. The document is an invoice or a slip, depending on the order's type tag
' and on ETUR. The method first runs a chain of guard checks, then picks the document type code
' FT_TUR. It inserts a header with zero totals, then one detail row per grid line whose "skalan"
' is above zero. Each line is linked back to the order, and its quantity is added to the order
' line's a_kapamik. After the loop the header totals are rewritten from running sums. On the sales
' side, a web order can also get its web status updated and its collection booked against the
' invoice. The matching invoice list form then opens, filtered to the new document.
Imports eyaz

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ETUR is expected to be "FAT" or "FIS". Any other value leaves FT_TUR at 0, so neither
    ''' creation branch below runs. Reads the order only from this form's controls and XGrid1. The
    ''' grid row index i ties each order line to the detail row, the sipbag link and the sipdet
    ''' update written for it.
    ''' </summary>
    Public Sub HIZ_Fatura_Olustur(ByVal ETUR As String)

        Dim FT_NO As String
        Dim vSQL As String = ""
        Dim TBL_EVR_BELGE, TBL_EVR_Kapat As New DataTable
        Dim TBL_EVR_Kapat2 As New DataTable
        Dim say_Kalan, say As Integer
        Dim FT_TUR As Int64
        Dim ft_id As Int64
        Dim SOFT_E As Int64
        Dim FT_BELGE As String
        Dim TBL_DEKONT, tblKapat As New DataTable
        Dim FT_BELGE_NU As Int64 = 0
        Dim CAYAN_GID As Int64
        Dim CAYAN_UKOD As String
        Dim NKTGC As String = ""
        Dim CRTAR As String = ""
        Dim SAY_BELEGE As Int64
        ' The document number typed on the form becomes a_bno of the new header and is quoted in
        ' the sales confirmation messages.
        FT_BELGE = TM_FatIrsBelgeNo.Metin.Text
        ' Of the E_G_ group totals, only E_G_KDVT, E_G_ISKT and E_G_TUTT are filled. They are
        ' running sums over all processed rows and are written to the header only after the detail
        ' loop ends.
        Dim E_G_KDVYUV As Double = 0
        Dim E_G_KDVTEVORA As Double = 0
        Dim E_G_KDVTEVTUT As Double = 0
        Dim E_G_OTVTOP As Double = 0
        Dim E_G_GISK As Double = 0
        Dim E_G_ISKT As Double = 0
        Dim E_G_KDVT As Double = 0
        Dim E_G_TUTT As Double = 0

        ' The E_H_ values hold the figures of the grid row currently being processed. They are
        ' overwritten on every pass, so nothing carries from one row to the next except the E_G_
        ' sums.
        Dim E_H_KDV As Double = 0
        Dim E_Y_TPUAN As Double = 0
        Dim E_H_KDVTUT As Double = 0
        Dim E_H_ISK As Double = 0
        Dim E_H_ISK1 As Double = 0
        Dim E_H_ISK2 As Double = 0
        Dim E_H_ISK3 As Double = 0
        Dim E_H_ISK4 As Double = 0
        Dim E_H_ISK5 As Double = 0
        Dim E_H_ISKTUT As Double = 0
        Dim E_H_TUTAR As Double = 0
        Dim E_H_MIK As Double = 0
        Dim E_H_BRMFIY As Double = 0
        ' In the sales loop, TUTAR_T1 carries the row's "sdovkur" value into a_dkur. TUTAR_T is
        ' the gross line amount and ISK_TUT_T is the row's share of the general discount a_gsiskt.
        Dim TUTAR_T1, ISK_TUT_T1, KDV_TUT_T1, TUTAR_T, ISK_TUT_T, KDV_TUT_T As Double
        Dim perId As Int64 = 0
        Dim KDV_T1 As Double = 0

        ' A record still in new-entry state has no order id in K_ID yet, so nothing could be
        ' linked back to it. The method stops here with a warning.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeden fatura/fiş oluşturulamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' While the save button still shows the approve caption, the order counts as unapproved
        ' and no document may be made from it.
        If BFis_Kaydet.Text = XL_ONAYLA Then
            SORU("Uyarı", "Onaylanmamış belgeden Fatura/Fiş oluşturulamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' Counts grid rows with a positive remaining quantity. With an empty grid the loop never
        ' runs, the count stays 0 and the method exits with the warning below.
        Dim kalan_sayi As Integer = 0
        say_Kalan = 0
        say = XGrid1.Rows.Count - 1
        For i As Integer = 0 To say
            Dim kalan As Double = NULD(XGrid1, i, "skalan")
            If kalan > 0 Then
                kalan_sayi += 1
            End If
        Next
        If kalan_sayi = 0 Then
            SORU("Uyarı", "Sipariş İçerisinde Fatura/Fiş Oluşturulacak Kalan Ürün Bulunamadı.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' Onceki_Taksit_Borcu gets the account id held in TextBox19.Tag and the date in TTAR. A
        ' False answer ends the method silently, because any message is left to that call.
        If Onceki_Taksit_Borcu(Val(TextBox19.Tag), TTAR.TARIH) = False Then
            Exit Sub
        End If


        ' With order type tag 33, ETUR and the "H" setting in ComboBox7 choose among 11, 75 and
        ' 70. The confirmation messages further down name these as wholesale sales invoice,
        ' pre-sales invoice and sales slip.
        If Val(FTUR.Tag) = 33 Then
            Select Case ETUR
                Case "FAT"
                    ' Example: a FAT request with ComboBox7 showing "H" gives 11, and any other
                    ' value gives 75. A FIS request is allowed only with "H".
                    If ComboBox7.Text = "H" Then
                        FT_TUR = 11
                    Else
                        FT_TUR = 75
                    End If
                Case "FIS"
                    If ComboBox7.Text = "H" Then
                        FT_TUR = 70
                    Else
                        ' A slip request on an order whose ComboBox7 is not "H" is refused here,
                        ' before any row is written.
                        MKUTU("Cari Hesaba Yansıtılmış Bir Siparişten Fiş Oluşturulamaz", "T", False)
                        Exit Sub
                    End If
            End Select
        End If



        ' With order type tag 34, the result is 17 or 71. The messages near the end call these a
        ' goods purchase invoice and a purchase slip, and they are handled in the purchase branch.
        If Val(FTUR.Tag) = 34 Then
            Select Case ETUR
                Case "FAT"
                    FT_TUR = 17
                Case "FIS"
                    FT_TUR = 71
            End Select
        End If


        ' When parameter "098" evaluates to 1, CariIslemKontrol must approve this account for the
        ' chosen document type. Otherwise focus returns to the account box and nothing is created.
        If Val(Parametre(-1, "098")) = 1 Then
            If CariIslemKontrol(Val(TextBox19.Tag), FT_TUR) = False Then
                TextBox19.Focus()
                Exit Sub
            End If
        End If

        ' Sales branch, which writes stkcmas and stkcdet. The purchase branch further down repeats
        ' the same pattern on stkgmas and stkgdet with a few differences.
        If FT_TUR = 11 Or FT_TUR = 75 Or FT_TUR = 70 Then
            ' The numeric id and the text code both come from TSAY.MAX_FIS_SCFAT for this type.
            ' The code is left-padded with zeros to ten characters, e.g. "123" becomes
            ' "0000000123". A code already ten or more characters long is kept as it is.
            ft_id = TSAY.MAX_FIS_SCFAT(FT_TUR, 1)
            FT_NO = TSAY.MAX_FIS_SCFAT(FT_TUR, 1)
            If FT_NO.Length < 10 Then
                FT_NO = New String("0"c, 10 - FT_NO.Length) & FT_NO
            End If
            ' The header exchange rate comes from Tsayi1 and the currency id from ComboBox23.
            ' Detail rows instead take their currency values from each grid row.
            Dim DKUR As Double = Tsayi1.D_Deger
            vSQL = ""
            ' The header goes in first with all money totals at 0, because the detail rows need
            ' its type and id. The real totals are known only after the loop and are written by
            ' the update after it.
            vSQL = "INSERT INTO " & KUL.tper & "stkcmas"
            vSQL = vSQL & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, "
            vSQL = vSQL & " a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, "
            vSQL = vSQL & " a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id , "
            vSQL = vSQL & " a_did,a_dkur) "
            vSQL = vSQL & " Select "
            vSQL = vSQL & " " & FT_TUR & " as a_tur,"
            vSQL = vSQL & " " & ft_id & " as a_id,"
            vSQL = vSQL & " N'" & FT_NO & "' as a_kod,"
            vSQL = vSQL & " N'" & FT_BELGE.Replace("'", "''") & "' as a_bno,"
            vSQL = vSQL & " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as a_tarih,"
            vSQL = vSQL & " " & Val(TextBox19.Tag) & " as a_cari_id,"
            ' A warehouse chosen in TextBox13 overrides everything. Otherwise the header takes
            ' TextBox12's warehouse, while detail rows fall back to each row's own "depoid".
            If Val(TextBox13.Tag) <> 0 Then
                vSQL = vSQL & " " & Val(TextBox13.Tag) & " as a_ambar_id,"
            Else
                vSQL = vSQL & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            End If
            vSQL = vSQL & " " & 0 & " as a_giskonto,"
            vSQL = vSQL & " " & 0 & " as a_isktop,"
            vSQL = vSQL & " " & 0 & " as a_kdvtop,"
            vSQL = vSQL & " " & 0 & " as a_tuttop,"
            vSQL = vSQL & " " & KUL.KOD & " as a_cuser,"
            ' Creation and modification stamps are both set to the current user and the current
            ' moment. The date goes through TTAR.TR2UK and the time is a short time string.
            vSQL = vSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            vSQL = vSQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            vSQL = vSQL & " " & KUL.KOD & " as a_muser,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            vSQL = vSQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            vSQL = vSQL & " 0 as a_bloke,"
            vSQL = vSQL & " 0 as a_kesin,"
            ' Every free text taken from the form has its single quotes doubled, so that text such
            ' as an apostrophe in an address stays inside the SQL literal.
            vSQL = vSQL & " '" & TextBox27.Text.Replace("'", "''") & "' as a_fcari,"
            vSQL = vSQL & " '" & TextBox26.Text.Replace("'", "''") & "' as a_fadres1,"
            vSQL = vSQL & " '" & TextBox25.Text.Replace("'", "''") & "' as a_fadres2,"
            vSQL = vSQL & " '" & TextBox24.Text.Replace("'", "''") & "' as a_fvno,"
            vSQL = vSQL & " '" & TextBox23.Text.Replace("'", "''") & "' as a_fvda,"
            vSQL = vSQL & " 'A' as a_ka,"
            ' The header is stored with waybill number '0' and with the invoice date as waybill
            ' date. The due date comes from TB_FatIrsVTar.
            vSQL = vSQL & " N'" & 0 & "' as a_irsaliye,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as a_irsaliyetar,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsVTar.TextBox1.Text) & "' as a_vadetarihi,"
            vSQL = vSQL & " 0 as a_fattur,"
            vSQL = vSQL & " 0 as a_katur,"
            vSQL = vSQL & " 0 as a_kayer,"
            vSQL = vSQL & " 0 as a_taksay,"
            vSQL = vSQL & " 0 as a_dkatur,"
            vSQL = vSQL & " 0 as a_dkayer,"
            vSQL = vSQL & " 0 as a_dtaksay,"
            vSQL = vSQL & " 0 as a_harpuan,"
            vSQL = vSQL & " 0 as a_kdvtevora,"
            vSQL = vSQL & " 0 as a_kdvtevtut,"
            vSQL = vSQL & " 0 as a_otvtop,"
            vSQL = vSQL & " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
            vSQL = vSQL & " " & Val(ComboBox23.SelectedValue) & " as a_did,"
            vSQL = vSQL & " " & DKUR & " as a_dkur  "
            ' All detail work, the counter update and the web collection run only when SQL_KOS
            ' reports that the header insert succeeded.
            If SQL_KOS(vSQL) Then
                vSQL = ""
                ' Reads a_sfbno of the user row named by KUL.PRM_belgeuser and writes it back plus
                ' one. The two statements are separate, so the counter moves by one for each
                ' document created here.
                vSQL = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                vSQL = vSQL & " FROM tbl_user"
                vSQL = vSQL & " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                TBL_DEKONT = SQL_TABLO(vSQL, "T", False, False, False)
                vSQL = ""
                vSQL = "Update tbl_user"
                vSQL = vSQL & " SET a_sfbno = " & NULD(TBL_DEKONT, 0, "a_sfbno") + 1 & ""
                vSQL = vSQL & " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                SQL_KOS(vSQL, False)

                ' Walks the grid a second time and processes only rows whose remaining quantity
                ' "skalan" is above zero. The earlier count guarantees that at least one row
                ' qualifies.
                For i As Integer = 0 To XGrid1.Rows.Count - 1
                    Dim kalan As Double = NULD(XGrid1, i, "skalan")
                    If kalan > 0 Then
                        E_H_MIK = NULD(XGrid1, i, "skalan")
                        E_H_ISK = NULD(XGrid1, i, "sisko")
                        E_H_ISK1 = XGrid1.X_NULD(i, "sisko1")
                        E_H_ISK2 = XGrid1.X_NULD(i, "sisko2")
                        E_H_ISK3 = XGrid1.X_NULD(i, "sisko3")
                        E_H_ISK4 = XGrid1.X_NULD(i, "sisko4")
                        E_H_ISK5 = XGrid1.X_NULD(i, "sisko5")
                        E_H_KDVTUT = NULD(XGrid1, i, "skdvo")
                        ' The general discount of the order line is prorated to the remaining
                        ' quantity. Example: a_gsiskt 30 over smik 10 with skalan 4 gives 30 / 10
                        ' × 4 = 12.
                        ISK_TUT_T = NULD(XGrid1, i, "a_gsiskt") / NULD(XGrid1, i, "smik") * E_H_MIK
                        ' The unit price is the row total "stutar" divided by the ordered quantity
                        ' "smik". The line amount is that price times the remaining quantity.
                        ' Example: stutar 500, smik 10, skalan 4 gives 50 × 4 = 200.
                        E_H_BRMFIY = NULD(XGrid1, i, "stutar")
                        TUTAR_T1 = NULD(XGrid1, i, "sdovkur")

                        E_H_BRMFIY = E_H_BRMFIY / NULD(XGrid1, i, "smik")
                        TUTAR_T = E_H_MIK * E_H_BRMFIY
                        ' TUTAR_T2 keeps the gross amount before kurus is applied. The VAT base
                        ' below is computed from this value, while the discounts and the final
                        ' amount use the value after kurus.
                        Dim TUTAR_T2 As Double = TUTAR_T

                        TUTAR_T = kurus(TUTAR_T, 2)
                        KDV_T1 = TUTAR_T
                        ' The six discount percentages cascade. Each one applies to TUTAR_T minus
                        ' the discount gathered so far, and the running sum passes through
                        ' kurus(…, 2) after each step. Example: 200 with sisko 10 and sisko1 5
                        ' gives 20, then 180 × 5% = 9, so E_H_ISKTUT is 29.
                        E_H_ISKTUT = KDV_T1 / 100 * E_H_ISK
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK1)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK2)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK3)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK4)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK5)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT


                        ' VAT is the row's rate "skdvo" applied to the gross amount less both the
                        ' cascaded and the prorated general discount. Continuing the example at
                        ' 20%: (200 − (29 + 12)) / 100 × 20 = 31.8.
                        E_H_KDV = ((TUTAR_T2 - (E_H_ISKTUT + ISK_TUT_T)) / 100) * E_H_KDVTUT
                        E_H_KDV = kurus(E_H_KDV, 2)
                        ' The line total is gross plus VAT minus both discounts. In the example:
                        ' 200 + 31.8 − 41 = 190.8.
                        E_H_TUTAR = TUTAR_T + E_H_KDV - (E_H_ISKTUT + ISK_TUT_T)

                        ' Only the cascaded discount goes into E_G_ISKT. The prorated general
                        ' discount lowers the line total but is not added to the header discount
                        ' sum.
                        E_G_KDVT += E_H_KDV
                        E_G_ISKT += E_H_ISKTUT
                        E_G_TUTT += E_H_TUTAR

                        vSQL = ""
                        ' Each detail row reuses the order line's "sira" and "sirano". The sipbag
                        ' link below relies on the same "sira" to pair the order line with the new
                        ' document line.
                        vSQL = "INSERT INTO " & KUL.tper & "stkcdet"
                        vSQL = vSQL & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, "
                        vSQL = vSQL & " a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                        vSQL = vSQL & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_did, a_dtut, a_dkur,a_reftur)"
                        vSQL = vSQL & " Select "
                        vSQL = vSQL & " " & FT_TUR & " as a_tur,"
                        vSQL = vSQL & " " & ft_id & " as a_id,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sira") & " as a_sira,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sirano") & " as a_sirano,"
                        vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as a_tarih,"
                        vSQL = vSQL & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sid") & " as a_stok_id,"
                        If Val(TextBox13.Tag) <> 0 Then
                            vSQL = vSQL & " " & Val(TextBox13.Tag) & " as a_ambar_id,"
                        Else
                            vSQL = vSQL & " " & NULN(XGrid1, i, "depoid") & " as a_ambar_id,"
                        End If
                        ' a_mik is the remaining quantity, not the ordered one. a_brmfiy is the
                        ' derived unit price from the calculation above, not a grid column.
                        vSQL = vSQL & " " & NULD(XGrid1, i, "skalan") & " as a_mik,"
                        vSQL = vSQL & " " & E_H_BRMFIY & " as a_brmfiy,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "skdvo") & " as a_kdv,"
                        ' The stored VAT, discount and total come from the calculation above. The
                        ' percentage columns are copied from the grid row unchanged.
                        vSQL = vSQL & " " & E_H_KDV & " as a_kdvtut,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko") & " as a_isk,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko1") & " as a_isk1,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko2") & " as a_isk2,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko3") & " as a_isk3,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko4") & " as a_isk4,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko5") & " as a_isk5,"
                        vSQL = vSQL & " " & E_H_ISKTUT & " as a_isktut,"
                        vSQL = vSQL & " " & E_H_TUTAR & " as a_tutar,"
                        vSQL = vSQL & " N'" & NULA(XGrid1, i, "sack").Replace("'", "''") & "' as a_ack,"
                        vSQL = vSQL & " 0 as a_otv,"
                        vSQL = vSQL & " 0 as a_otvtut,"
                        vSQL = vSQL & " 0 as a_bloke,"
                        vSQL = vSQL & " 0 as a_kesin,"

                        ' In the sales branch the row's "perid" is written through. The purchase
                        ' branch writes 0 there.
                        vSQL = vSQL & " " & NULN(XGrid1, i, "perid") & " as a_perid,"

                        vSQL = vSQL & " " & FT_TUR & " as a_fattur,"
                        vSQL = vSQL & " " & ft_id & " as a_fatid,"
                        vSQL = vSQL & " N'" & NULA(XGrid1, i, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sbrmcarp") & " as a_sbrmcrp,"
                        ' The quantity in the sale unit is the remaining base quantity divided by
                        ' the unit multiplier "sbrmcarp". Example: skalan 24 with sbrmcarp 12
                        ' gives 2.
                        vSQL = vSQL & " " & NULD(XGrid1, i, "skalan") / NULD(XGrid1, i, "sbrmcarp") & " as a_sbrmmik,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sbrmfiy") & " as a_sbrmfiy,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "a_gsisko") & " as a_gsisko,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "a_gsiskt") & " as a_gsiskt,"
                        vSQL = vSQL & " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sdovtur") & " as a_did,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sdovtut") & " as a_dtut,"
                        vSQL = vSQL & " " & TUTAR_T1 & " as a_dkur,"
                        ' "a_reftur" is copied here and is checked again after the insert to
                        ' decide whether sub-rows must be copied.
                        vSQL = vSQL & " '" & NULA(XGrid1, i, "a_reftur").Replace("'", "''") & "' as a_reftur"

                        ' Follow-up rows are added only when this detail insert succeeds. A stock
                        ' whose a_reftip is "A" goes to Detay_Ekle with the order's type, id and
                        ' line plus the new document's type, id and code.
                        If SQL_KOS(vSQL) Then
                            If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(XGrid1.X_NULN(i, "sid"))) = "A" Then
                                Detay_Ekle(XGrid1.X_NULN(i, "a_tur"), XGrid1.X_NULN(i, "a_id"), XGrid1.X_NULN(i, "sira"), XGrid1.X_NULN(i, "sira"), FT_TUR, ft_id, FT_NO, TextBox8.Text)
                            ElseIf NULA(XGrid1, i, "a_reftur") = "SPK" Or NULA(XGrid1, i, "a_reftur") = "DPK" Then
                                vSQL = " INSERT INTO [dbo].[tbl_001_01_stkcdet]"
                                vSQL = vSQL & " ([a_tur],[a_id],[a_sira],[a_sirano],[a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],"
                                vSQL = vSQL & " [a_kdv],[a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_atar],[a_bloke],"
                                vSQL = vSQL & " [a_kesin],[a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5],[a_fattur],[a_fatid],[a_sbrm],"
                                vSQL = vSQL & " [a_sbrmcrp],[a_sbrmmik],[a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],"
                                vSQL = vSQL & " [a_barkod],[a_reftur])"
                                vSQL = vSQL & " "


                                vSQL = vSQL & "      SELECT " & FT_TUR.ToString & "," & ft_id.ToString & ",a_sira,[a_sirano],N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as [a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],[a_kdv],"
                                vSQL = vSQL & "  [a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_atar],[a_bloke],[a_kesin],"
                                vSQL = vSQL & "  [a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5]," & FT_TUR.ToString & "," & ft_id.ToString & ",[a_sbrm],[a_sbrmcrp],[a_sbrmmik],"
                                vSQL = vSQL & "  [a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],[a_barkod],[a_reftur] "
                                vSQL = vSQL & "  FROM tbl_001_01_sipdet where a_tur=" & FTUR.Tag.ToString & " and a_id=" & Val(K_ID.Text) & " and a_refsira=" & NULN(XGrid1, i, "sira").ToString
                                ' The statement is written against the literal tbl_001_01_ prefix.
                                ' The replace swaps in KUL.tper so that both the source and the
                                ' target are the current working tables.
                                SQL_KOS(vSQL.Replace("tbl_001_01_", KUL.tper))
                            End If
                        End If
                        vSQL = ""
                        ' Sits outside the detail insert's success check and runs for every
                        ' processed row. It records which order line went to which document line,
                        ' with the same "sira" on both sides.
                        vSQL = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                        vSQL = vSQL & " VALUES "
                        vSQL = vSQL & " ( "
                        vSQL = vSQL & " " & Val(FTUR.Tag) & ", "
                        vSQL = vSQL & " " & Val(K_ID.Text) & ", "
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sira") & ", "
                        vSQL = vSQL & " " & Val(FT_TUR) & ", "
                        vSQL = vSQL & " " & Val(ft_id) & ", "
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sira") & " "
                        vSQL = vSQL & " ) "
                        SQL_KOS(vSQL, False)

                        vSQL = ""
                        ' Adds the invoiced quantity to the order line's a_kapamik. Example: a
                        ' line with a_kapamik 6 invoiced for 4 more ends at 10.
                        vSQL = "Update " & KUL.tper & "sipdet"
                        vSQL = vSQL & " SET a_kapamik = a_kapamik + " & NULD(XGrid1, i, "skalan")
                        vSQL = vSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULD(XGrid1, i, "sira") & ")"
                        SQL_KOS(vSQL, False)

                    End If
                Next


                ' Writes the accumulated discount, VAT and total into the header inserted with
                ' zeros, and clears the other tax fields.
                vSQL = ""
                vSQL = "Update " & KUL.tper & "stkcmas"
                vSQL = vSQL & " SET "
                vSQL = vSQL & " a_kdvyuv    = " & 0 & ", "
                vSQL = vSQL & " a_kdvtevora = " & 0 & ", "
                vSQL = vSQL & " a_kdvtevtut = " & 0 & ", "
                vSQL = vSQL & " a_otvtop    = " & 0 & ", "
                vSQL = vSQL & " a_giskonto = " & 0 & ", "
                vSQL = vSQL & " a_isktop = " & E_G_ISKT & ", "
                vSQL = vSQL & " a_kdvtop = " & E_G_KDVT & ", "
                vSQL = vSQL & " a_tuttop = " & E_G_TUTT & " "
                vSQL = vSQL & " WHERE a_tur = " & Val(FT_TUR) & " AND a_id = " & Val(ft_id) & " "
                SQL_KOS(vSQL)
                ' stok_fisi receives the order's type and id, not the new document's, and runs
                ' only after all lines and totals are stored.
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

                ' The order grid is locked against editing once part of it has become a document.
                XGrid1.GridView1.OptionsBehavior.Editable = False


                ' Reloads the saved order master to learn whether it came from the web and how it
                ' was collected. Only row 0 of the result is used.
                vSQL = "SELECT  a_tur, a_id, a_cari_id, a_cyansit, a_webonay, a_websipid, a_tah_tur, a_tah_bnk, a_tah_tak, a_tah_tut, a_tah_kup"
                vSQL = vSQL & " FROM " & KUL.tper & "sipmas"
                vSQL = vSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                tblKapat = SQL_TABLO(vSQL, "T", False, False, False)

                ' The web bridge steps run only for orders with a non-zero a_websipid.
                If NULN(tblKapat, 0, "a_websipid") <> 0 Then

                    ' The web order is set to status 4 through SQL_KOS_2005 on B_SQL rather than
                    ' through SQL_KOS.
                    vSQL = "UPDATE " & KUL.tfrm & "WebKopru_sipmas "
                    vSQL = vSQL & " SET "
                    vSQL = vSQL & "   a_statu = 4"
                    vSQL = vSQL & " WHERE a_websip_id = " & NULN(tblKapat, 0, "a_websipid") & ""
                    SQL_KOS_2005(B_SQL, vSQL, False)


                    vSQL = ""
                    vSQL = "SELECT a_id, a_websip_id, a_statu, a_tarih"
                    vSQL = vSQL & " FROM  " & KUL.tfrm & "WebKopru_sipmas_log "
                    vSQL = vSQL & " WHERE a_websip_id = " & NULN(tblKapat, 0, "a_websipid") & ""
                    TBL_DEKONT = SQL_TABLO_2005(B_SQL, vSQL, "T", False, False, False, False)

                    ' One log row per web order is maintained here. An existing row, the first one
                    ' found, gets status 4 and the current server time; otherwise a new row is
                    ' inserted.
                    If TBL_DEKONT.Rows.Count <> 0 Then
                        vSQL = "UPDATE " & KUL.tfrm & "WebKopru_sipmas_log "
                        vSQL = vSQL & " SET "
                        vSQL = vSQL & "   a_statu = 4"
                        vSQL = vSQL & " , a_tarih = GetDate()"
                        vSQL = vSQL & " WHERE a_id = " & NULN(TBL_DEKONT, 0, "a_id") & ""
                        SQL_KOS_2005(B_SQL, vSQL, False)
                    Else

                        vSQL = ""
                        vSQL = "INSERT INTO " & KUL.tfrm & "WebKopru_sipmas_log (a_websip_id, a_statu, a_tarih)"
                        vSQL = vSQL & " VALUES "
                        vSQL = vSQL & " ( "
                        vSQL = vSQL & " " & NULN(tblKapat, 0, "a_websipid") & " "
                        vSQL = vSQL & " , 4 "
                        vSQL = vSQL & " , GetDate() "
                        vSQL = vSQL & " ) "
                        SQL_KOS_2005(B_SQL, vSQL, False)

                    End If

                    ' a_tah_tur decides how the web payment is booked against the new invoice.
                    ' Cases 1 and 3 run the same steps, case 2 books a single entry, and case 4
                    ' pays only with points.
                    Select Case NULN(tblKapat, 0, "a_tah_tur")
                        Case 1

                            ' The bank voucher is built for the order's account and the bank in
                            ' a_tah_bnk. The full collected amount is used, with currency id 0 and
                            ' rate 1.
                            Dim DC As New XBanka_Dekontlari
                            DC.V01_Cari_Id = NULN(tblKapat, 0, "a_cari_id")
                            DC.V01_Banka_Id = NULN(tblKapat, 0, "a_tah_bnk")
                            DC.V02_IslemNosu = ""
                            DC.V03_BelgeNosu = ""
                            DC.V04_RefId = NULN(tblKapat, 0, "a_cari_id")
                            DC.V05_Tarihi = TB_FatIrsTar.TextBox1.Text
                            DC.V06_Aciklama = "Web Satış Tahsilatı"
                            DC.V07_Tutar = NULD(tblKapat, 0, "a_tah_tut")
                            DC.V08_IslemYeri = "BANKA"
                            DC.V09_YerTur = 0
                            DC.V10_YerId = 0
                            DC.V11_Dovid = 0
                            DC.V12_Dovkur = 1
                            DC.V13_Dovtut = NULD(tblKapat, 0, "a_tah_tut")
                            DC.V14_MasMer = 0
                            DC.V14_MasYer = 0
                            DC.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                            ' An a_tah_tak of 1 means a single payment ("Tek") with 1 instalment.
                            ' Any other value, 0 included, is passed on as "Taksit" with that
                            ' count.
                            If NULN(tblKapat, 0, "a_tah_tak") = 1 Then
                                DC.V16_Cekim_Turu = "Tek"
                                DC.V17_Cekim_Taksit = 1
                            Else
                                DC.V16_Cekim_Turu = "Taksit"
                                DC.V17_Cekim_Taksit = NULN(tblKapat, 0, "a_tah_tak")
                            End If
                            ' Dekont_Ekle is called with 65 and returns a link id. A result of 0
                            ' means no voucher was made, and no closing rows are written.
                            Dim Link As Int64 = DC.Dekont_Ekle(65)

                            If Link <> 0 Then

                                Dim TBL As New DataTable
                                vSQL = ""
                                ' Every nakitgc row of type 65 whose a_kkt_mas equals the returned
                                ' link gets its own closing row on the invoice, carrying that
                                ' row's a_mebla.
                                vSQL = "SELECT a_tur, a_id, a_mebla"
                                vSQL = vSQL & " FROM " & KUL.tper & "nakitgc"
                                vSQL = vSQL & " WHERE a_tur=65 AND a_kkt_mas=" & Link & ""
                                TBL = SQL_TABLO(vSQL, "T", False, False, False)

                                For i As Integer = 0 To TBL.Rows.Count - 1
                                    vSQL = ""
                                    ' The next closing sequence is the invoice's current maximum
                                    ' a_sira plus one. It is read again before every insert, so
                                    ' rows added earlier in the same loop are counted.
                                    vSQL = "SELECT MAX(a_sira) AS EB"
                                    vSQL = vSQL & " FROM " & KUL.tper & "faturakapat"
                                    vSQL = vSQL & " WHERE(a_ftur = " & FT_TUR & ") AND (a_fid = " & ft_id & ")"
                                    TBL_EVR_Kapat2 = SQL_TABLO(vSQL, "T", False, False, False)
                                    SOFT_E = NULN(TBL_EVR_Kapat2, 0, "EB") + 1

                                    ' Each closing row ties the invoice type and id to the bank in
                                    ' a_refid, to entry type 65 and to the nakitgc row id in
                                    ' a_eid.
                                    vSQL = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit)"
                                    vSQL = vSQL & " VALUES "
                                    vSQL = vSQL & " ( "
                                    vSQL = vSQL & " " & FT_TUR & ", "
                                    vSQL = vSQL & " " & ft_id & ", "
                                    vSQL = vSQL & " " & SOFT_E & ", "
                                    vSQL = vSQL & " N'Banka Tahsil', "
                                    vSQL = vSQL & " " & NULN(tblKapat, 0, "a_tah_bnk") & ", "
                                    vSQL = vSQL & " " & 65 & ", "
                                    vSQL = vSQL & " " & NULN(TBL, i, "a_id") & ", "
                                    vSQL = vSQL & " '" & "" & "', "
                                    vSQL = vSQL & " " & 0 & ", "
                                    vSQL = vSQL & " " & 0 & ", "
                                    vSQL = vSQL & " '" & TB_FatIrsTar.TarihUk & "' , "
                                    vSQL = vSQL & " N'Web Satış Tahsilatı', "
                                    vSQL = vSQL & " " & NULD(TBL, i, "a_mebla") & ", "
                                    ' The payment kind and instalment count repeat the rule used
                                    ' for the voucher.
                                    If NULN(tblKapat, 0, "a_tah_tak") = 1 Then
                                        vSQL = vSQL & " N'Tek', "
                                        vSQL = vSQL & " " & 1 & " "
                                    Else
                                        vSQL = vSQL & " N'Taksit', "
                                        vSQL = vSQL & " " & NULN(tblKapat, 0, "a_tah_tak") & " "
                                    End If
                                    vSQL = vSQL & " ) "
                                    SQL_KOS(vSQL, False)
                                Next
                            End If
                        ' This case books one voucher with Dekont_Ekle(27), always as a single
                        ' payment.
                        Case 2

                            Dim DC As New XBanka_Dekontlari
                            DC.V01_Cari_Id = NULN(tblKapat, 0, "a_cari_id")
                            DC.V01_Banka_Id = NULN(tblKapat, 0, "a_tah_bnk")
                            DC.V02_IslemNosu = ""
                            DC.V03_BelgeNosu = ""
                            DC.V04_RefId = NULN(tblKapat, 0, "a_cari_id")
                            DC.V05_Tarihi = TB_FatIrsTar.TextBox1.Text
                            DC.V06_Aciklama = "Web Satış Tahsilatı"
                            DC.V07_Tutar = NULD(tblKapat, 0, "a_tah_tut")
                            DC.V08_IslemYeri = "BANKA"
                            DC.V09_YerTur = 0
                            DC.V10_YerId = 0
                            DC.V11_Dovid = 0
                            DC.V12_Dovkur = 1
                            DC.V13_Dovtut = NULD(tblKapat, 0, "a_tah_tut")
                            DC.V14_MasMer = 0
                            DC.V14_MasYer = 0
                            DC.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                            DC.V16_Cekim_Turu = "Tek"
                            DC.V17_Cekim_Taksit = 1

                            Dim Link As Int64 = DC.Dekont_Ekle(27)


                            ' Only one closing row is written. Its a_eid is the returned link
                            ' itself and its amount is the full a_tah_tut, so no nakitgc lookup is
                            ' needed.
                            If Link <> 0 Then


                                vSQL = ""
                                vSQL = "SELECT MAX(a_sira) AS EB"
                                vSQL = vSQL & " FROM " & KUL.tper & "faturakapat"
                                vSQL = vSQL & " WHERE(a_ftur = " & FT_TUR & ") AND (a_fid = " & ft_id & ")"
                                TBL_EVR_Kapat2 = SQL_TABLO(vSQL, "T", False, False, False)
                                SOFT_E = NULN(TBL_EVR_Kapat2, 0, "EB") + 1


                                vSQL = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit)"
                                vSQL = vSQL & " VALUES "
                                vSQL = vSQL & " ( "
                                vSQL = vSQL & " " & FT_TUR & ", "
                                vSQL = vSQL & " " & ft_id & ", "
                                vSQL = vSQL & " " & SOFT_E & ", "
                                vSQL = vSQL & " N'Banka Tahsil', "
                                vSQL = vSQL & " " & NULN(tblKapat, 0, "a_tah_bnk") & ", "
                                vSQL = vSQL & " " & 27 & ", "
                                vSQL = vSQL & " " & Link & ", "
                                vSQL = vSQL & " '" & "" & "', "
                                vSQL = vSQL & " " & 0 & ", "
                                vSQL = vSQL & " " & 0 & ", "
                                vSQL = vSQL & " '" & TB_FatIrsTar.TarihUk & "' , "
                                vSQL = vSQL & " N'Web Satış Tahsilatı', "
                                vSQL = vSQL & " " & NULD(tblKapat, 0, "a_tah_tut") & ", "
                                vSQL = vSQL & " N'Tek', "
                                vSQL = vSQL & " " & 1 & " "
                                vSQL = vSQL & " ) "
                                SQL_KOS(vSQL, False)
                            End If
                        ' Same steps as case 1: a voucher with Dekont_Ekle(65) and one closing row
                        ' per linked nakitgc row.
                        Case 3

                            Dim DC As New XBanka_Dekontlari
                            DC.V01_Cari_Id = NULN(tblKapat, 0, "a_cari_id")
                            DC.V01_Banka_Id = NULN(tblKapat, 0, "a_tah_bnk")
                            DC.V02_IslemNosu = ""
                            DC.V03_BelgeNosu = ""
                            DC.V04_RefId = NULN(tblKapat, 0, "a_cari_id")
                            DC.V05_Tarihi = TB_FatIrsTar.TextBox1.Text
                            DC.V06_Aciklama = "Web Satış Tahsilatı"
                            DC.V07_Tutar = NULD(tblKapat, 0, "a_tah_tut")
                            DC.V08_IslemYeri = "BANKA"
                            DC.V09_YerTur = 0
                            DC.V10_YerId = 0
                            DC.V11_Dovid = 0
                            DC.V12_Dovkur = 1
                            DC.V13_Dovtut = NULD(tblKapat, 0, "a_tah_tut")
                            DC.V14_MasMer = 0
                            DC.V14_MasYer = 0
                            DC.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                            If NULN(tblKapat, 0, "a_tah_tak") = 1 Then
                                DC.V16_Cekim_Turu = "Tek"
                                DC.V17_Cekim_Taksit = 1
                            Else
                                DC.V16_Cekim_Turu = "Taksit"
                                DC.V17_Cekim_Taksit = NULN(tblKapat, 0, "a_tah_tak")
                            End If
                            Dim Link As Int64 = DC.Dekont_Ekle(65)

                            If Link <> 0 Then

                                Dim TBL As New DataTable
                                vSQL = ""
                                vSQL = "SELECT a_tur, a_id, a_mebla"
                                vSQL = vSQL & " FROM " & KUL.tper & "nakitgc"
                                vSQL = vSQL & " WHERE a_tur=65 AND a_kkt_mas=" & Link & ""
                                TBL = SQL_TABLO(vSQL, "T", False, False, False)

                                For i As Integer = 0 To TBL.Rows.Count - 1
                                    vSQL = ""
                                    vSQL = "SELECT MAX(a_sira) AS EB"
                                    vSQL = vSQL & " FROM " & KUL.tper & "faturakapat"
                                    vSQL = vSQL & " WHERE(a_ftur = " & FT_TUR & ") AND (a_fid = " & ft_id & ")"
                                    TBL_EVR_Kapat2 = SQL_TABLO(vSQL, "T", False, False, False)
                                    SOFT_E = NULN(TBL_EVR_Kapat2, 0, "EB") + 1

                                    vSQL = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit)"
                                    vSQL = vSQL & " VALUES "
                                    vSQL = vSQL & " ( "
                                    vSQL = vSQL & " " & FT_TUR & ", "
                                    vSQL = vSQL & " " & ft_id & ", "
                                    vSQL = vSQL & " " & SOFT_E & ", "
                                    vSQL = vSQL & " N'Banka Tahsil', "
                                    vSQL = vSQL & " " & NULN(tblKapat, 0, "a_tah_bnk") & ", "
                                    vSQL = vSQL & " " & 65 & ", "
                                    vSQL = vSQL & " " & NULN(TBL, i, "a_id") & ", "
                                    vSQL = vSQL & " '" & "" & "', "
                                    vSQL = vSQL & " " & 0 & ", "
                                    vSQL = vSQL & " " & 0 & ", "
                                    vSQL = vSQL & " '" & TB_FatIrsTar.TarihUk & "' , "
                                    vSQL = vSQL & " N'Web Satış Tahsilatı', "
                                    vSQL = vSQL & " " & NULD(TBL, i, "a_mebla") & ", "
                                    If NULN(tblKapat, 0, "a_tah_tak") = 1 Then
                                        vSQL = vSQL & " N'Tek', "
                                        vSQL = vSQL & " " & 1 & " "
                                    Else
                                        vSQL = vSQL & " N'Taksit', "
                                        vSQL = vSQL & " " & NULN(tblKapat, 0, "a_tah_tak") & " "
                                    End If
                                    vSQL = vSQL & " ) "
                                    SQL_KOS(vSQL, False)
                                Next
                            End If
                        ' The whole payment is booked through Puan_Ile_Odeme. The a_tah_kup amount
                        ' is passed in both amount positions, together with the invoice type, id
                        ' and date.
                        Case 4
                            Puan_Ile_Odeme(NULN(tblKapat, 0, "a_cari_id"), NULD(tblKapat, 0, "a_tah_kup"), FT_TUR, ft_id, NULD(tblKapat, 0, "a_tah_kup"), 1, TB_FatIrsTar.TextBox1.Text)
                    End Select

                    ' For every other collection type, a non-zero a_tah_kup is booked through
                    ' Puan_Ile_Odeme as well. Excluding type 4 keeps that amount from being booked
                    ' twice.
                    If NULN(tblKapat, 0, "a_tah_tur") <> 4 And NULN(tblKapat, 0, "a_tah_kup") <> 0 Then
                        Puan_Ile_Odeme(NULN(tblKapat, 0, "a_cari_id"), NULD(tblKapat, 0, "a_tah_kup"), FT_TUR, ft_id, NULD(tblKapat, 0, "a_tah_kup"), 1, TB_FatIrsTar.TextBox1.Text)
                    End If
                End If

                ' Each of the three sales types shows its own confirmation text through
                ' Sozlukde_Bul, prefixed with the typed document number.
                If FT_TUR = 11 Then
                    SORU("Dikkat!!!", " " & FT_BELGE & Sozlukde_Bul(" Belge Nolu Toptan Satış Faturası oluşturuldu.Lütfen Satış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                End If
                If FT_TUR = 75 Then
                    SORU("Dikkat!!!", " " & FT_BELGE & Sozlukde_Bul(" Belge Nolu Ön Satış Faturası oluşturuldu.Lütfen Satış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                End If
                If FT_TUR = 70 Then
                    SORU("Dikkat!!!", " " & FT_BELGE & Sozlukde_Bul(" Belge Nolu Satış Fişi oluşturuldu.Lütfen Satış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                End If

                ' X_Belge_No_Duzelt is called with the new type after the messages.
                X_Belge_No_Duzelt(FT_TUR, 0)


                ' A dummy sender and empty EventArgs let the list form's button handler be called
                ' directly as if clicked.
                Dim sender As New Object
                Dim e As New System.EventArgs
                ' Opens the sales invoice list as a child of F_ANA. The type selector is cleared
                ' and then set to FT_TUR alone.
                Dim FK As New FATURA_SAT
                FK.MdiParent = F_ANA
                FK.Show()
                FK.CbMs1.X_Temizle()
                FK.CbMs1.X_Sec(FT_TUR, True)
                ' The code is read back from the database by type and id. The filter is filled and
                ' run only if a non-blank code comes back, with both date bounds set to the
                ' invoice date.
                Dim f_kod13 As String = ID_TO_KOD_SCM(FT_TUR, ft_id)


                If Trim(f_kod13) <> "" Then
                    FK.TextBox4.Text = f_kod13
                    FK.TbTarih1.TextBox1.Text = TB_FatIrsTar.TextBox1.Text
                    FK.TbTarih2.TextBox1.Text = TB_FatIrsTar.TextBox1.Text
                    FK.Button2_Click(sender, e)
                End If

            End If

        End If


        ' Purchase branch. It follows the sales branch but has no user counter update, no
        ' "SPK"/"DPK" copy and no web collection step.
        If FT_TUR = 17 Or FT_TUR = 71 Then


            ' Both id and code come from TSAY.MAX_FIS_SGFAT and are padded the same way, e.g. "45"
            ' becomes "0000000045".
            ft_id = TSAY.MAX_FIS_SGFAT(FT_TUR, 1)
            FT_NO = TSAY.MAX_FIS_SGFAT(FT_TUR, 1)
            If FT_NO.Length < 10 Then
                FT_NO = New String("0"c, 10 - FT_NO.Length) & FT_NO
            End If
            Dim DKUR As Double = Tsayi1.D_Deger

            vSQL = ""
            ' Same header layout and zero totals as on the sales side, written to stkgmas.
            vSQL = "INSERT INTO " & KUL.tper & "stkgmas"
            vSQL = vSQL & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, "
            vSQL = vSQL & " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, "
            vSQL = vSQL & " a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id, "
            vSQL = vSQL & " a_did, a_dkur )"
            vSQL = vSQL & " Select "
            vSQL = vSQL & " " & FT_TUR & " as a_tur,"
            vSQL = vSQL & " " & ft_id & " as a_id,"
            vSQL = vSQL & " N'" & FT_NO & "' as a_kod,"
            vSQL = vSQL & " N'" & FT_BELGE.Replace("'", "''") & "' as a_bno,"
            vSQL = vSQL & " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as a_tarih,"
            vSQL = vSQL & " " & Val(TextBox19.Tag) & " as a_cari_id,"
            If Val(TextBox13.Tag) <> 0 Then
                vSQL = vSQL & " " & Val(TextBox13.Tag) & " as a_ambar_id,"
            Else
                vSQL = vSQL & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            End If
            vSQL = vSQL & " " & 0 & " as a_giskonto,"
            vSQL = vSQL & " " & 0 & " as a_isktop,"
            vSQL = vSQL & " " & 0 & " as a_kdvtop,"
            vSQL = vSQL & " " & 0 & " as a_tuttop,"
            vSQL = vSQL & " " & KUL.KOD & " as a_cuser,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            vSQL = vSQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            vSQL = vSQL & " " & KUL.KOD & " as a_muser,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            vSQL = vSQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            vSQL = vSQL & " 0 as a_bloke,"
            vSQL = vSQL & " 0 as a_kesin,"
            vSQL = vSQL & " '" & TextBox27.Text.Replace("'", "''") & "' as a_fcari,"
            vSQL = vSQL & " '" & TextBox26.Text.Replace("'", "''") & "' as a_fadres1,"
            vSQL = vSQL & " '" & TextBox25.Text.Replace("'", "''") & "' as a_fadres2,"
            vSQL = vSQL & " '" & TextBox24.Text.Replace("'", "''") & "' as a_fvno,"
            vSQL = vSQL & " '" & TextBox23.Text.Replace("'", "''") & "' as a_fvda,"
            vSQL = vSQL & " 'A' as a_ka,"
            vSQL = vSQL & " N'" & 0 & "' as a_irsaliye,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as a_irsaliyetar,"
            vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsVTar.TextBox1.Text) & "' as a_vadetarihi,"
            vSQL = vSQL & " 0 as a_fattur,"
            vSQL = vSQL & " 0 as a_katur,"
            vSQL = vSQL & " 0 as a_kayer,"
            vSQL = vSQL & " 0 as a_taksay,"
            vSQL = vSQL & " 0 as a_dkatur,"
            vSQL = vSQL & " 0 as a_dkayer,"
            vSQL = vSQL & " 0 as a_dtaksay,"
            vSQL = vSQL & " 0 as a_harpuan,"
            vSQL = vSQL & " 0 as a_kdvtevora,"
            vSQL = vSQL & " 0 as a_kdvtevtut,"
            vSQL = vSQL & " 0 as a_otvtop,"
            vSQL = vSQL & " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
            vSQL = vSQL & " " & Val(ComboBox23.SelectedValue) & " as a_did,"
            vSQL = vSQL & " " & DKUR & " as a_dkur  "
            If SQL_KOS(vSQL) Then
                'STOK DETAYLARI KAYDEDİLİYOR
                For i As Integer = 0 To XGrid1.Rows.Count - 1
                    Dim kalan As Double = NULD(XGrid1, i, "skalan")
                    If kalan > 0 Then
                        E_H_MIK = NULD(XGrid1, i, "skalan")
                        ' Unlike the sales loop, the unit price is taken straight from "sfiyat"
                        ' rather than derived from "stutar" and "smik".
                        E_H_BRMFIY = NULD(XGrid1, i, "sfiyat")

                        E_H_ISK = NULD(XGrid1, i, "sisko")
                        E_H_ISK1 = XGrid1.X_NULD(i, "sisko1")
                        E_H_ISK2 = XGrid1.X_NULD(i, "sisko2")
                        E_H_ISK3 = XGrid1.X_NULD(i, "sisko3")
                        E_H_ISK4 = XGrid1.X_NULD(i, "sisko4")
                        E_H_ISK5 = XGrid1.X_NULD(i, "sisko5")
                        E_H_KDVTUT = NULD(XGrid1, i, "skdvo")
                        ' The general discount is the row's full a_gsiskt, not prorated. Example:
                        ' sfiyat 50, skalan 4 and a_gsiskt 30 give a gross of 200 and a deducted
                        ' 30.
                        ISK_TUT_T = NULD(XGrid1, i, "a_gsiskt")
                        TUTAR_T = E_H_MIK * E_H_BRMFIY
                        Dim TUTAR_T2 As Double = TUTAR_T
                        TUTAR_T = kurus(TUTAR_T, 2)
                        KDV_T1 = TUTAR_T
                        E_H_ISKTUT = KDV_T1 / 100 * E_H_ISK
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK1)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK2)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK3)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK4)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        E_H_ISKTUT = E_H_ISKTUT + (KDV_T1 / 100 * E_H_ISK5)
                        E_H_ISKTUT = kurus(E_H_ISKTUT, 2)
                        KDV_T1 = TUTAR_T - E_H_ISKTUT
                        ' The same cascade, VAT base and total formula as on the sales side are
                        ' applied to the purchase amounts.
                        E_H_KDV = ((TUTAR_T2 - (E_H_ISKTUT + ISK_TUT_T)) / 100) * E_H_KDVTUT
                        E_H_KDV = kurus(E_H_KDV, 2)
                        E_H_TUTAR = TUTAR_T + E_H_KDV - (E_H_ISKTUT + ISK_TUT_T)
                        E_G_KDVT += E_H_KDV
                        E_G_ISKT += E_H_ISKTUT
                        E_G_TUTT += E_H_TUTAR


                        vSQL = ""
                        ' The purchase detail has no a_reftur column. The stored unit price is the
                        ' grid's "sfiyat".
                        vSQL = "INSERT INTO " & KUL.tper & "stkgdet"
                        vSQL = vSQL & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, "
                        vSQL = vSQL & " a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                        vSQL = vSQL & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id, a_did, a_dtut, a_dkur)"
                        vSQL = vSQL & " Select "
                        vSQL = vSQL & " " & FT_TUR & " as a_tur,"
                        vSQL = vSQL & " " & ft_id & " as a_id,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sira") & " as a_sira,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sirano") & " as a_sirano,"
                        vSQL = vSQL & " N'" & TTAR.TR2UK(TB_FatIrsTar.TextBox1.Text) & "' as a_tarih,"
                        vSQL = vSQL & " " & Val(TextBox19.Tag) & " as a_cari_id,"
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sid") & " as a_stok_id,"
                        If Val(TextBox13.Tag) <> 0 Then
                            vSQL = vSQL & " " & Val(TextBox13.Tag) & " as a_ambar_id,"
                        Else
                            vSQL = vSQL & " " & NULN(XGrid1, i, "depoid") & " as a_ambar_id,"
                        End If
                        vSQL = vSQL & " " & NULD(XGrid1, i, "skalan") & " as a_mik,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sfiyat") & " as a_brmfiy,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "skdvo") & " as a_kdv,"
                        vSQL = vSQL & " " & E_H_KDV & " as a_kdvtut,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko") & " as a_isk,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko1") & " as a_isk1,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko2") & " as a_isk2,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko3") & " as a_isk3,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko4") & " as a_isk4,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sisko5") & " as a_isk5,"
                        vSQL = vSQL & " " & E_H_ISKTUT & " as a_isktut,"
                        vSQL = vSQL & " " & E_H_TUTAR & " as a_tutar,"
                        vSQL = vSQL & " N'" & NULA(XGrid1, i, "sack").Replace("'", "''") & "' as a_ack,"
                        vSQL = vSQL & " 0 as a_otv,"
                        vSQL = vSQL & " 0 as a_otvtut,"
                        vSQL = vSQL & " 0 as a_bloke,"
                        vSQL = vSQL & " 0 as a_kesin,"
                        vSQL = vSQL & " 0 as a_perid,"
                        vSQL = vSQL & " " & FT_TUR & " as a_fattur,"
                        vSQL = vSQL & " " & ft_id & " as a_fatid,"
                        vSQL = vSQL & " N'" & NULA(XGrid1, i, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sbrmcarp") & " as a_sbrmcrp,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "skalan") / NULD(XGrid1, i, "sbrmcarp") & " as a_sbrmmik,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sbrmfiy") & " as a_sbrmfiy,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "a_gsisko") & " as a_gsisko,"
                        vSQL = vSQL & " " & NULD(XGrid1, i, "a_gsiskt") & " as a_gsiskt,"
                        vSQL = vSQL & " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
                        ' The currency id, amount and rate all come from the grid row through
                        ' X_NULD.
                        vSQL = vSQL & " " & XGrid1.X_NULD(i, "sdovtur") & " as a_did,"
                        vSQL = vSQL & " " & XGrid1.X_NULD(i, "sdovtut") & " as a_dtut,"
                        vSQL = vSQL & " " & XGrid1.X_NULD(i, "sdovkur") & " as a_dkur"
                        ' Only the "A" reference-type check follows a successful insert. There is
                        ' no sub-row copy on this side.
                        If SQL_KOS(vSQL) Then
                            If VT_BILGI(KUL.tfrm & "stok", "a_id", "a_reftip", CDbl(XGrid1.X_NULN(i, "sid"))) = "A" Then
                                Detay_Ekle(XGrid1.X_NULN(i, "a_tur"), XGrid1.X_NULN(i, "a_id"), XGrid1.X_NULN(i, "sira"), XGrid1.X_NULN(i, "sira"), FT_TUR, ft_id, FT_NO, TextBox8.Text)
                            End If
                        End If
                        ' As on the sales side, the order link and the a_kapamik increase run for
                        ' every processed row.
                        vSQL = ""
                        vSQL = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                        vSQL = vSQL & " VALUES "
                        vSQL = vSQL & " ( "
                        vSQL = vSQL & " " & Val(FTUR.Tag) & ", "
                        vSQL = vSQL & " " & Val(K_ID.Text) & ", "
                        vSQL = vSQL & " " & NULD(XGrid1, i, "sira") & ", "
                        vSQL = vSQL & " " & Val(FT_TUR) & ", "
                        vSQL = vSQL & " " & Val(ft_id) & ", "
                        vSQL = vSQL & " " & NULN(XGrid1, i, "sira") & " "
                        vSQL = vSQL & " ) "
                        SQL_KOS(vSQL, False)

                        vSQL = ""
                        vSQL = "Update " & KUL.tper & "sipdet"
                        vSQL = vSQL & " SET a_kapamik = a_kapamik + " & NULD(XGrid1, i, "skalan")
                        vSQL = vSQL & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULD(XGrid1, i, "sira") & ")"
                        SQL_KOS(vSQL, False)
                    End If
                Next
                'MAS KAYDI DÜZENLENİYOR
                vSQL = ""
                ' Writes the purchase header totals from the running sums. Nothing depends on
                ' whether this update succeeds.
                vSQL = "Update " & KUL.tper & "stkgmas"
                vSQL = vSQL & " SET "
                vSQL = vSQL & " a_kdvyuv    = " & 0 & ", "
                vSQL = vSQL & " a_kdvtevora = " & 0 & ", "
                vSQL = vSQL & " a_kdvtevtut = " & 0 & ", "
                vSQL = vSQL & " a_otvtop    = " & 0 & ", "
                vSQL = vSQL & " a_giskonto = " & 0 & ", "
                vSQL = vSQL & " a_isktop = " & E_G_ISKT & ", "
                vSQL = vSQL & " a_kdvtop = " & E_G_KDVT & ", "
                vSQL = vSQL & " a_tuttop = " & E_G_TUTT & " "
                vSQL = vSQL & " WHERE a_tur = " & Val(FT_TUR) & " AND a_id = " & Val(ft_id) & ""
                If SQL_KOS(vSQL) Then

                End If
                ' stok_fisi again receives the order's type and id, after all detail rows and
                ' totals exist.
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

                XGrid1.GridView1.OptionsBehavior.Editable = False


                ' On this side the document number correction runs before the confirmation
                ' message.
                X_Belge_No_Duzelt(FT_TUR, 0)

                ' The purchase messages prefix TextBox8's text rather than the typed document
                ' number.
                If FT_TUR = 17 Then
                    SORU("Dikkat!!!", " " & TextBox8.Text & Sozlukde_Bul("Mal Alım Faturası oluşturuldu.Lütfen Alış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                End If
                If FT_TUR = 71 Then
                    SORU("Dikkat!!!", " " & TextBox8.Text & Sozlukde_Bul("Alış Fişi oluşturuldu.Lütfen Alış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                End If

                Dim sender As New Object
                Dim e As New System.EventArgs
                ' Opens the purchase invoice list the same way as the sales side, but fills the
                ' code box with the padded FT_NO instead of the code read back.
                Dim FK As New FATURA_AL
                FK.MdiParent = F_ANA
                FK.Show()
                FK.CbMs1.X_Temizle()
                FK.CbMs1.X_Sec(FT_TUR, True)
                Dim f_kod13 As Int64 = ID_TO_KOD_SGM(FT_TUR, ft_id)

                If Trim(f_kod13) <> "" Then
                    FK.TextBox4.Text = FT_NO
                    FK.TbTarih1.TextBox1.Text = TB_FatIrsTar.TextBox1.Text
                    FK.TbTarih2.TextBox1.Text = TB_FatIrsTar.TextBox1.Text
                    FK.Button2_Click(sender, e)
                End If



            End If
        End If


    End Sub
End Class
