' Turns the quantities still open on a saved, confirmed order into a new dispatch note. The order
' type in FTUR.Tag picks the side: sales notes of type 41 or 96 go to stkcmas/stkcdet, and
' purchase notes of type 43 go to stkgmas/stkgdet. HIZ_Irsaliye_Olustur runs its guards, inserts a
' header with zero totals, then writes one line for each grid row whose skalan is above zero.
' While doing so it sums the discount, VAT and line totals, and afterwards writes those sums back
' into the header. Each line is linked to its order line through sipbag and adds its quantity to
' a_kapamik in sipdet. The new note is then opened in its own form.
Imports DevExpress.XtraEditors.Repository
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports eyaz.eyazdll3
Imports E_Lisans
Imports DevExpress.XtraEditors


Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads everything from the order form's controls and from XGrid1: fTUR.Tag and K_ID.Text
    ''' identify the order, TextBox19.Tag holds the customer id and the skalan column holds the
    ''' quantity to ship per row. It returns early without writing anything when a guard fails. Once
    ''' the header insert succeeds, every later step runs in sequence with no rollback here.
    ''' </summary>
    Public Sub HIZ_Irsaliye_Olustur()
        Dim sor As String = ""

        ' Receives the tbl_user row of KUL.PRM_belgeuser, whose a_sfbno value is read and then
        ' stored back increased by one in the sales branch.
        Dim DT_seri As New DataTable
        ' Used first to count rows with an open quantity, then reused as the row index of the
        ' note-writing loops.
        Dim pSAY_i As Long = 0
        Dim pSAY_e As Integer = 0
        Dim pID As Long = 0
        ' Note type chosen from the order type. It stays 0 for any order type other than 33 or 34,
        ' and then neither writing branch runs.
        Dim pTUR As Long = 0
        Dim pKOD As String = ""
        Dim pBNO As String = ""
        Dim pFtur As Long = 0
        ' Rates of the first discount stage (pM_iskt1) and of the five following stages (pM_iskt11
        ' to pM_iskt55), read per row from sisko and sisko1 to sisko5.
        Dim pM_iskt1 As Double = 0
        ' Running sum of every line's chained discount amount, written to the header as a_isktop.
        ' The per-line a_gsiskt amount is not included.
        Dim pM_iskt As Double = 0
        Dim pM_mik As Double = 0
        Dim pM_GFiy As Double = 0
        Dim pM_Dkur As Double = 0
        Dim pM_kdvo As Double = 0
        Dim pM_GIskt As Double = 0

        ' pM_Brut is the line gross after kurus, and pM_BrutO keeps the same product before kurus,
        ' for use in the VAT base.
        Dim pM_Brut As Double = 0
        Dim pM_BrutO As Double = 0
        ' pM_BRUTiSKK holds the cumulative discount of the current line, and pM_BRUTiSK holds the
        ' gross left after it.
        Dim pM_BRUTiSK As Double = 0
        Dim pM_BRUTiSKK As Double = 0
        ' pM_kdvD is one line's VAT, and pM_kdv sums those values into the header's a_kdvtop.
        Dim pM_kdv As Double = 0
        Dim pM_kdvD As Double = 0
        Dim pM_SATtoplam As Double = 0

        Dim pM_iskt11 As Double = 0
        Dim pM_iskt22 As Double = 0
        Dim pM_iskt33 As Double = 0
        Dim pM_iskt44 As Double = 0
        Dim pM_iskt55 As Double = 0


        ' Sum of the line totals (pM_SATtoplam), written to the header as a_tuttop.
        Dim pM_Dkurtop As Double = 0
        Dim DTtutar As New DataTable
        ' Read before the guards. Only the sales branch stores it, as a_bno, and it also appears
        ' in that branch's completion message.
        pBNO = TM_FatIrsBelgeNo.Metin.Text
        ' A record still marked as new has no saved order lines to reference through sipbag or
        ' sipdet, so the method stops here.
        If Me.KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeden irsaliye oluşturulamaz.", "T")
            Me.TextBox7.Focus()
            Exit Sub
        End If
        ' While the save button still shows the confirm caption, the order is not confirmed and no
        ' note may be made from it.
        If Me.BFis_Kaydet.Text = XL_ONAYLA Then
            SORU("Uyarı", "Onaylanmamış belgeden irsaliye oluşturulamaz.", "T")
            Me.TextBox7.Focus()
            Exit Sub
        End If

        ' Counts the rows with something left to ship. For example, rows with skalan 0, 3 and 0
        ' give a count of 1, so the method continues.
        pSAY_i = 0
        For pSAY_e = 0 To Me.XGrid1.Rows.Count - 1
            If NULD(Me.XGrid1, pSAY_e, "skalan") > 0 Then
                pSAY_i = pSAY_i + 1
            End If
        Next
        If pSAY_i = 0 Then
            SORU("Uyarı", "Sipariş İçerisinde İrsaliye Oluşturulacak Kalan Ürün Bulunamadı.", "T")
            Me.TextBox7.Focus()
            Exit Sub
        End If
        ' Checked for the order's customer at the current date from TTAR.TARIH. On False the
        ' method simply returns, and shows no message of its own.
        If Onceki_Taksit_Borcu(CLng(Val(Me.TextBox19.Tag)), TTAR.TARIH) = False Then
            Exit Sub
        End If
        ' Order type 33 maps to sales note type 41 when ComboBox7 shows "H" and to 96 otherwise.
        ' Order type 34 maps to purchase note type 43.
        If Val(Me.FTUR.Tag) = 33 Then
            If Me.ComboBox7.Text = "H" Then
                pTUR = 41
            Else
                pTUR = 96
            End If
        End If
        If Val(Me.FTUR.Tag) = 34 Then
            pTUR = 43
        End If

        ' Only when parameter "098" equals 1 is the customer checked against the chosen note type.
        ' If the order type matched neither 33 nor 34, pTUR is still 0 at this point.
        If Val(Parametre(-1, "098")) = 1 Then
            If CariIslemKontrol(CLng(Val(Me.TextBox19.Tag)), pTUR) = False Then
                Exit Sub
            End If
        End If
        If pTUR = 41 Or pTUR = 96 Then
            ' The same numbering call is made twice, once for the numeric id and once for the text
            ' code. The code is then left-padded with zeros to 10 characters, so "123" becomes
            ' "0000000123". A code of 10 characters or more is kept unchanged.
            pID = TSAY.MAX_FIS_SCIRS(pTUR, 1)
            pKOD = TSAY.MAX_FIS_SCIRS(pTUR, 1)
            If pKOD.Length < 10 Then
                pKOD = New String("0"c, 10 - pKOD.Length) & pKOD
            End If

            sor = ""
            ' The header is written with zero discount, VAT and total values, because the real
            ' sums are only known after the line loop. The header update after the loop overwrites
            ' them.
            sor = "INSERT INTO " & KUL.tper & "stkcmas"
            sor = sor & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, "
            sor = sor & " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, "
            sor = sor & " a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id , "
            sor = sor & " a_did, a_dkur)"
            sor = sor & " Select "
            sor = sor & " " & pTUR & " as a_tur,"
            sor = sor & " " & pID & " as a_id,"
            sor = sor & " N'" & pKOD & "' as a_kod,"
            sor = sor & " N'" & pBNO.Replace("'", "''") & "' as a_bno,"
            sor = sor & " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as a_tarih,"
            sor = sor & " " & Val(Me.TextBox19.Tag) & " as a_cari_id,"
            ' A non-zero warehouse in TextBox13.Tag takes priority. Otherwise the header uses
            ' TextBox12.Tag, while each line falls back to its own depoid.
            If Val(Me.TextBox13.Tag) <> 0 Then
                sor = sor & " " & Val(Me.TextBox13.Tag) & " as a_ambar_id,"
            Else
                sor = sor & " " & Val(Me.TextBox12.Tag) & " as a_ambar_id,"
            End If
            sor = sor & " " & 0 & " as a_giskonto,"
            sor = sor & " " & 0 & " as a_isktop,"
            sor = sor & " " & 0 & " as a_kdvtop,"
            sor = sor & " " & 0 & " as a_tuttop,"
            ' KUL.KOD is written unquoted, so it must be numeric. Creation and modification stamps
            ' both take the current date and time.
            sor = sor & " " & KUL.KOD & " as a_cuser,"
            sor = sor & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            sor = sor & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            sor = sor & " " & KUL.KOD & " as a_muser,"
            sor = sor & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            sor = sor & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            sor = sor & " " & 0 & " as a_bloke,"
            sor = sor & " " & 0 & " as a_kesin,"
            ' The invoice party fields are written as plain quoted strings. The other text fields
            ' use the N'' prefix.
            sor = sor & " '" & TextBox27.Text.Replace("'", "''") & "' as a_fcari,"
            sor = sor & " '" & Me.TextBox26.Text.Replace("'", "''") & "' as a_fadres1,"
            sor = sor & " '" & Me.TextBox25.Text.Replace("'", "''") & "' as a_fadres2,"
            sor = sor & " '" & Me.TextBox24.Text.Replace("'", "''") & "' as a_fvno,"
            sor = sor & " '" & Me.TextBox23.Text.Replace("'", "''") & "' as a_fvda,"
            sor = sor & " 'A' as a_ka,"
            sor = sor & " N'" & Me.TextBox3.Text.Replace("'", "''") & "' as a_irsaliye,"
            sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as a_irsaliyetar,"
            sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsVTar.TextBox1.Text).Replace("'", "''") & "' as a_vadetarihi,"
            sor = sor & " " & 0 & " as a_fattur,"
            sor = sor & " " & 0 & " as a_katur,"
            sor = sor & " " & 0 & " as a_kayer,"
            sor = sor & " " & 0 & " as a_taksay,"
            sor = sor & " " & 0 & " as a_dkatur,"
            sor = sor & " " & 0 & " as a_dkayer,"
            sor = sor & " " & 0 & " as a_dtaksay,"
            sor = sor & " " & 0 & " as a_harpuan,"
            sor = sor & " " & 0 & " as a_kdvtevora,"
            sor = sor & " " & 0 & " as a_kdvtevtut,"
            sor = sor & " " & 0 & " as a_otvtop,"
            sor = sor & " " & Val(Me.CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
            sor = sor & " " & Val(ComboBox23.SelectedValue) & " as a_did,"
            ' Header exchange rate taken from Tsayi1. Each line stores its own rate from the row's
            ' sdovkur column.
            sor = sor & " " & Tsayi1.D_Deger & " as a_dkur  "
            ' Everything else in this branch depends on the header insert. If SQL_KOS returns
            ' False, no lines are written and the user gets no message from this method.
            If SQL_KOS(sor) = True Then
                sor = ""
                ' Reads the document-number fields of the document user KUL.PRM_belgeuser. Only
                ' a_sfbno is used, and it is written back incremented, so a stored 57 becomes 58.
                sor = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                sor = sor & " FROM tbl_user"
                sor = sor & " WHERE(a_id = " & KUL.PRM_belgeuser & ")"

                DT_seri = SQL_TABLO(sor, "T")
                sor = ""
                sor = "Update tbl_user"
                sor = sor & " SET a_sfbno = " & NULD(DT_seri, 0, "a_sfbno") + 1 & ""
                sor = sor & " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                SQL_KOS(sor, False)

                ' Walks the grid again and skips rows with nothing open, the same rows that were
                ' excluded from the count above.
                For pSAY_i = 0 To Me.XGrid1.Rows.Count - 1
                    If NULD(Me.XGrid1, pSAY_i, "skalan") > 0 Then

                        ' The row's stutar is a line amount. Dividing it by the open quantity
                        ' gives the unit price, so stutar 250 with skalan 4 gives 62.5. The skalan
                        ' > 0 test above keeps the divisor non-zero.
                        pM_mik = NULD(Me.XGrid1, pSAY_i, "skalan")
                        pM_GFiy = NULD(Me.XGrid1, pSAY_i, "stutar")
                        pM_Dkur = NULD(Me.XGrid1, pSAY_i, "sdovkur")

                        pM_GFiy = pM_GFiy / pM_mik

                        ' The six discount rates are percentages. The VAT rate and the separate
                        ' amount a_gsiskt are read here as well.
                        pM_iskt1 = NULD(Me.XGrid1, pSAY_i, "sisko")
                        pM_iskt11 = NULD(Me.XGrid1, pSAY_i, "sisko1")
                        pM_iskt22 = NULD(Me.XGrid1, pSAY_i, "sisko2")
                        pM_iskt33 = NULD(Me.XGrid1, pSAY_i, "sisko3")
                        pM_iskt44 = NULD(Me.XGrid1, pSAY_i, "sisko4")
                        pM_iskt55 = NULD(Me.XGrid1, pSAY_i, "sisko5")
                        pM_kdvo = NULD(Me.XGrid1, pSAY_i, "skdvo")
                        pM_GIskt = NULD(Me.XGrid1, pSAY_i, "a_gsiskt")
                        '######################### Iskonto Duzeltme

                        pM_Brut = pM_mik * pM_GFiy
                        ' The gross before kurus is kept in pM_BrutO because the VAT base below
                        ' uses it. Every other figure uses the value after kurus.
                        pM_BrutO = pM_Brut
                        pM_Brut = kurus(pM_Brut)

                        ' Each stage applies its rate to the gross that is left after the earlier
                        ' stages, and the cumulative discount is passed through kurus after every
                        ' stage. For example, with gross 1000, sisko 10, sisko1 5 and the rest 0
                        ' (before any effect of kurus): 100, then 100 + 900 × 5% = 145, so the net
                        ' is 855. Zero rates add nothing.
                        pM_BRUTiSK = pM_Brut
                        pM_BRUTiSKK = pM_BRUTiSK / 100 * pM_iskt1
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt11)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt22)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt33)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt44)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt55)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK

                        ' VAT is charged on the gross before kurus, less the chained discount and
                        ' a_gsiskt. Continuing the example with a_gsiskt 0 and skdvo 18: (1000 −
                        ' 145) / 100 × 18 = 153.9.
                        pM_kdvD = ((pM_BrutO - (pM_BRUTiSKK + pM_GIskt)) / 100) * pM_kdvo
                        pM_kdvD = kurus(pM_kdvD)
                        ' Line total is gross + VAT − chained discount − a_gsiskt, so the example
                        ' gives 1000 + 153.9 − 145 = 1008.9.
                        pM_SATtoplam = (((pM_Brut) + pM_kdvD) - (pM_BRUTiSKK + pM_GIskt))
                        ' Header sums grow line by line. a_gsiskt lowers the line total but is not
                        ' added to the discount sum.
                        pM_kdv = pM_kdv + pM_kdvD
                        pM_iskt = pM_iskt + pM_BRUTiSKK
                        pM_Dkurtop = pM_Dkurtop + pM_SATtoplam

                        sor = ""
                        ' One note line per open row. It keeps the order line's sira and sirano,
                        ' which the sipbag link below also uses.
                        sor = "INSERT INTO " & KUL.tper & "stkcdet"
                        sor = sor & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, "
                        sor = sor & " a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_did, a_dtut, a_dkur, "
                        sor = sor & " a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                        sor = sor & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id,a_reftur)"
                        sor = sor & " Select "
                        sor = sor & " " & Val(pTUR) & " as a_tur,"
                        sor = sor & " " & Val(pID) & " as a_id,"
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sira") & " as a_sira,"
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sirano") & " as a_sirano,"
                        sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as a_tarih,"
                        sor = sor & " " & Val(Me.TextBox19.Tag) & " as a_cari_id,"
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sid") & " as a_stok_id,"

                        ' Same warehouse rule as the header, except that the fallback is the row's
                        ' own depoid.
                        If Val(Me.TextBox13.Tag) <> 0 Then
                            sor = sor & " " & Val(Me.TextBox13.Tag) & " as a_ambar_id,"
                        Else
                            sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "depoid") & " as a_ambar_id,"
                        End If

                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "skalan") & " as a_mik,"
                        ' Stores the unit price derived from stutar / skalan, not the order's own
                        ' price column.
                        sor = sor & " " & pM_GFiy & " as a_brmfiy,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "skdvo") & " as a_kdv,"
                        sor = sor & " " & pM_kdvD & " as a_kdvtut,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko") & " as a_isk,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko1") & " as a_isk1,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko2") & " as a_isk2,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko3") & " as a_isk3,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko4") & " as a_isk4,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko5") & " as a_isk5,"
                        sor = sor & " " & Me.XGrid1.X_NULD(pSAY_i, "sdovtur") & " as a_did,"
                        sor = sor & " " & Me.XGrid1.X_NULD(pSAY_i, "sdovtut") & " as a_dtut,"
                        ' Row exchange rate read before the discount chain and written here.
                        sor = sor & " " & pM_Dkur & " as a_dkur,"
                        ' a_isktut carries only the chained discount of this line, and a_tutar
                        ' carries the line total computed above.
                        sor = sor & " " & pM_BRUTiSKK & " as a_isktut,"
                        sor = sor & " " & pM_SATtoplam & " as a_tutar,"
                        sor = sor & " N'" & NULA(Me.XGrid1, pSAY_i, "sack").Replace("'", "''") & "' as a_ack,"
                        sor = sor & " " & 0 & " as a_otv,"
                        sor = sor & " " & 0 & " as a_otvtut,"
                        sor = sor & " " & 0 & " as a_bloke,"
                        sor = sor & " " & 0 & " as a_kesin,"
                        sor = sor & " " & 0 & " as a_perid,"
                        ' a_fattur and a_fatid point back at the new note's own type and id.
                        sor = sor & " " & Val(pTUR) & " as a_fattur,"
                        sor = sor & " " & Val(pID) & " as a_fatid,"
                        sor = sor & " N'" & NULA(Me.XGrid1, pSAY_i, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sbrmcarp") & " as a_sbrmcrp,"
                        ' Open quantity expressed in the sales unit. For example, skalan 12 with
                        ' sbrmcarp 6 gives 2.
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "skalan") / NULD(Me.XGrid1, pSAY_i, "sbrmcarp") & " as a_sbrmmik,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sbrmfiy") & " as a_sbrmfiy,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "a_gsisko") & " as a_gsisko,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "a_gsiskt") & " as a_gsiskt,"
                        sor = sor & " " & Val(Me.CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
                        ' The order line's a_reftur value is carried over. It also decides the
                        ' SPK/DPK copy below.
                        sor = sor & " N'" & NULA(Me.XGrid1, pSAY_i, "a_reftur").Replace("'", "''") & "' as a_reftur"

                        ' Both follow-up steps run only if the line insert succeeded. Detay_Ekle
                        ' is called only for stock items whose a_reftip is "A", and receives the
                        ' order row's a_tur, a_id and sira together with the new note's type, id
                        ' and code.
                        If SQL_KOS(sor) = True Then
                            If VT_BILGI(KUL.tfrm + "stok", "a_id", "a_reftip", Me.XGrid1.X_NULN(pSAY_i, "sid")) = "A" Then
                                Detay_Ekle(Me.XGrid1.X_NULN(pSAY_i, "a_tur"), Me.XGrid1.X_NULN(pSAY_i, "a_id"), Me.XGrid1.X_NULN(pSAY_i, "sira"), Me.XGrid1.X_NULN(pSAY_i, "sira"), pTUR, pID, pKOD, Me.TextBox8.Text)
                            End If
                            ' For SPK and DPK lines, every sipdet row whose a_refsira equals this
                            ' line's sira is copied into the note's line table under the new note
                            ' type and id. Before the statement runs, every "tbl_001_01_" in it is
                            ' replaced with KUL.tper, so table names written here must keep
                            ' exactly that prefix.
                            If NULA(Me.XGrid1, pSAY_i, "a_reftur") = "SPK" Or NULA(Me.XGrid1, pSAY_i, "a_reftur") = "DPK" Then
                                '' 20220926 sipdet tablosunda bulunan ürünün kardex hareketleri ilgilendiren siparişin refür ve refsira bilgileri ile bir tabloya kayıt yapılmış bu tablodan siparişil geilgili kardex kayıtları gerçekleştirlmiştir.
                                sor = " INSERT INTO [dbo].[tbl_001_01_stkcdet]"
                                sor = sor & " ([a_tur],[a_id],[a_sira],[a_sirano],[a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],"
                                sor = sor & " [a_kdv],[a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_atar],[a_bloke],"
                                sor = sor & " [a_kesin],[a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5],[a_fattur],[a_fatid],[a_sbrm],"
                                sor = sor & " [a_sbrmcrp],[a_sbrmmik],[a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],"
                                sor = sor & " [a_barkod],[a_reftur])"
                                sor = sor & " "
                                ' Every column comes from the matching sipdet rows except the
                                ' type, the id, the date and a_fattur/a_fatid, which are set to
                                ' the new note and its date.
                                sor = sor & "      SELECT " & pTUR.ToString & "," & pID.ToString & ",a_sira,[a_sirano],N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as[a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],[a_kdv],"
                                sor = sor & "  [a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_atar],[a_bloke],[a_kesin],"
                                sor = sor & "  [a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5]," & pTUR.ToString & "," & pID.ToString & ",[a_sbrm],[a_sbrmcrp],[a_sbrmmik],"
                                sor = sor & "  [a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],[a_barkod],[a_reftur] "
                                ' Matches the rows of this order (fTUR.Tag and K_ID.Text) whose
                                ' a_refsira equals the current grid row's sira.
                                sor = sor & "  FROM tbl_001_01_sipdet where a_tur=" & CLng(Val(fTUR.Tag)).ToString & " and a_id=" & CLng(Val(K_ID.Text)).ToString & " and a_refsira=" & NULN(Me.XGrid1, pSAY_i, "sira").ToString
                                eyaz.eyazdll4.SQL_KOS(sor.Replace("tbl_001_01_", eyaz.eyazdll4.KUL.tper))
                            End If

                        End If

                        sor = ""
                        ' Links the order line to the note line. It runs whether or not the line
                        ' insert above succeeded. The same grid sira fills both a_sipsira and
                        ' a_fissira.
                        sor = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                        sor = sor & " VALUES "
                        sor = sor & " ( "
                        sor = sor & " " & Val(fTUR.Tag) & ", "
                        sor = sor & " " & Val(K_ID.Text) & ", "
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sira") & ", "
                        sor = sor & " " & Val(pTUR) & ", "
                        sor = sor & " " & Val(pID) & ", "
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sira") & " "
                        sor = sor & " ) "
                        SQL_KOS(sor, False)

                        sor = ""
                        sor = "Update " & KUL.tper & "sipdet"
                        ' Adds the shipped quantity to the order line's closed quantity. The key
                        ' is the order type, the order id and the row's sira.
                        sor = sor & " SET a_kapamik = a_kapamik + " & NULD(Me.XGrid1, pSAY_i, "skalan") & ""
                        sor = sor & " WHERE (a_tur = " & Val(fTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ") AND (a_sira = " & NULD(Me.XGrid1, pSAY_i, "sira") & ")"
                        SQL_KOS(sor, False)

                    End If
                Next
                sor = ""
                ' Replaces the header's zero totals with the sums from the loop. Other tax fields,
                ' including a_kdvyuv, which the insert did not list, are set to 0.
                sor = "Update " & KUL.tper & "stkcmas"
                sor = sor & " SET "
                sor = sor & " a_kdvyuv    = " & 0 & ", "
                sor = sor & " a_kdvtevora = " & 0 & ", "
                sor = sor & " a_kdvtevtut = " & 0 & ", "
                sor = sor & " a_otvtop    = " & 0 & ", "
                sor = sor & " a_giskonto = " & 0 & ", "
                sor = sor & " a_isktop = " & pM_iskt & ", "
                sor = sor & " a_kdvtop = " & pM_kdv & ", "
                sor = sor & " a_tuttop = " & pM_Dkurtop & " "
                sor = sor & " WHERE a_tur = " & Val(pTUR) & " AND a_id = " & Val(pID) & ""
                If SQL_KOS(sor) = True Then

                End If
                ' Runs once with the order's keys, after every line, link and closed-quantity
                ' update has been written.
                stok_fisi(CLng(Val(fTUR.Tag)), CLng(Val(Me.K_ID.Text)))

                ' Locks the order grid once the note exists. X_Belge_No_Duzelt then runs for the
                ' new note type.
                Me.XGrid1.GridView1.OptionsBehavior.Editable = False
                X_Belge_No_Duzelt(pTUR)
                ' The message wording depends on the note type: 41 is a wholesale sales note and
                ' 96 an advance sales note. Both ask the user to confirm the note from the sales
                ' notes screen.
                If pTUR = 41 Then
                    SORU("Dikkat!!!", " " & pBNO & Sozlukde_Bul(" Belge Nolu Toptan Satış İrsaliyesi oluşturuldu.Lütfen Satış İrsaliyelerinden belgeyi onaylayınız.", L_LISAN), "T")
                Else
                    SORU("Dikkat!!!", " " & pBNO & Sozlukde_Bul(" Belge Nolu Ön Satış İrsaliyesi oluşturuldu.Lütfen Satış İrsaliyelerinden belgeyi onaylayınız.", L_LISAN), "T")
                End If


                ' Opens the sales note form as an MDI child, restricts its type selector to pTUR,
                ' and looks up the note's code with the "c" lookup kind.
                Dim FF_FRM As New IRSALIYE_SAT
                FF_FRM.MdiParent = F_ANA
                FF_FRM.Show()
                FF_FRM.CbMs1.X_Temizle()
                FF_FRM.CbMs1.X_Sec(pTUR)
                Dim k As String = ID_TO_KOD("c", pTUR, pID)
                ' Only when a code comes back does it fill the code and a one-day date range from
                ' the note date, then press Button2 and Button4 in that order.
                If Trim(k) <> "" Then
                    FF_FRM.TextBox4.Text = k
                    FF_FRM.TextBox1.Text = Me.TB_FatIrsTar.TextBox1.Text
                    FF_FRM.TextBox2.Text = Me.TB_FatIrsTar.TextBox1.Text

                    FF_FRM.Button2.PerformClick()
                    FF_FRM.Button4.PerformClick()
                End If


            End If
        End If
        ' Purchase branch. It follows the same steps as the sales one, with the differences noted
        ' below.
        If pTUR = 43 Then
            ' Uses the purchase numbering call, again called twice and padded to 10 characters in
            ' the same way.
            pID = TSAY.MAX_FIS_SGIRS(pTUR, 1)
            pKOD = TSAY.MAX_FIS_SGIRS(pTUR, 1)
            If pKOD.Length < 10 Then
                pKOD = New String("0"c, 10 - pKOD.Length) & pKOD
            End If

            sor = ""
            sor = "INSERT INTO " & KUL.tper & "stkgmas"
            sor = sor & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, "
            sor = sor & " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, "
            sor = sor & "a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id, "
            sor = sor & " a_did, a_dkur)"
            sor = sor & " Select "
            sor = sor & " " & pTUR & " as a_tur,"
            sor = sor & " " & pID & " as a_id,"
            sor = sor & " N'" & pKOD & "' as a_kod,"
            ' The purchase header takes its a_bno from TextBox8 instead of the number read at the
            ' start, and this branch does not touch the tbl_user counter.
            sor = sor & " N'" & TextBox8.Text.Replace("'", "''") & "' as a_bno,"
            sor = sor & " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as a_tarih,"
            sor = sor & " " & Val(Me.TextBox19.Tag) & " as a_cari_id,"
            If Val(Me.TextBox13.Tag) <> 0 Then
                sor = sor & " " & Val(Me.TextBox13.Tag) & " as a_ambar_id,"
            Else
                sor = sor & " " & Val(Me.TextBox12.Tag) & " as a_ambar_id,"
            End If
            sor = sor & " " & 0 & " as a_giskonto,"
            sor = sor & " " & 0 & " as a_isktop,"
            sor = sor & " " & 0 & " as a_kdvtop,"
            sor = sor & " " & 0 & " as a_tuttop,"
            sor = sor & " " & KUL.KOD & " as a_cuser,"
            sor = sor & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            sor = sor & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            sor = sor & " " & KUL.KOD & " as a_muser,"
            sor = sor & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            sor = sor & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            sor = sor & " " & 0 & " as a_bloke,"
            sor = sor & " " & 0 & " as a_kesin,"
            sor = sor & " '" & TextBox27.Text.Replace("'", "''") & "' as a_fcari,"
            sor = sor & " '" & Me.TextBox26.Text.Replace("'", "''") & "' as a_fadres1,"
            sor = sor & " '" & Me.TextBox25.Text.Replace("'", "''") & "' as a_fadres2,"
            sor = sor & " '" & Me.TextBox24.Text.Replace("'", "''") & "' as a_fvno,"
            sor = sor & " '" & Me.TextBox23.Text.Replace("'", "''") & "' as a_fvda,"
            sor = sor & " 'A' as a_ka,"
            sor = sor & " N'" & Me.TextBox3.Text.Replace("'", "''") & "' as a_irsaliye,"
            sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as a_irsaliyetar,"
            sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsVTar.TextBox1.Text).Replace("'", "''") & "' as a_vadetarihi,"
            sor = sor & " " & 0 & " as a_fattur,"
            sor = sor & " " & 0 & " as a_katur,"
            sor = sor & " " & 0 & " as a_kayer,"
            sor = sor & " " & 0 & " as a_taksay,"
            sor = sor & " " & 0 & " as a_dkatur,"
            sor = sor & " " & 0 & " as a_dkayer,"
            sor = sor & " " & 0 & " as a_dtaksay,"
            sor = sor & " " & 0 & " as a_harpuan,"
            sor = sor & " " & 0 & " as a_kdvtevora,"
            sor = sor & " " & 0 & " as a_kdvtevtut,"
            sor = sor & " " & 0 & " as a_otvtop,"
            sor = sor & " " & Val(Me.CB_IS_SUBE.SelectedValue) & " as a_sube_id,"
            sor = sor & " " & Val(ComboBox23.SelectedValue) & " as a_did,"
            sor = sor & " " & Tsayi1.D_Deger & " as a_dkur  "
            ' As in the sales branch, no line, link or header total is written unless the header
            ' insert succeeds.
            If SQL_KOS(sor) = True Then

                For pSAY_i = 0 To Me.XGrid1.Rows.Count - 1
                    If NULD(Me.XGrid1, pSAY_i, "skalan") > 0 Then

                        pM_mik = NULD(Me.XGrid1, pSAY_i, "skalan")
                        ' Here the unit price is the row's sfiyat as it stands, with no division
                        ' by the quantity, so gross = skalan × sfiyat. The discount and VAT chain
                        ' that follows is the same as in the sales branch.
                        pM_GFiy = NULD(Me.XGrid1, pSAY_i, "sfiyat")

                        pM_iskt1 = NULD(Me.XGrid1, pSAY_i, "sisko")
                        pM_iskt11 = NULD(Me.XGrid1, pSAY_i, "sisko1")
                        pM_iskt22 = NULD(Me.XGrid1, pSAY_i, "sisko2")
                        pM_iskt33 = NULD(Me.XGrid1, pSAY_i, "sisko3")
                        pM_iskt44 = NULD(Me.XGrid1, pSAY_i, "sisko4")
                        pM_iskt55 = NULD(Me.XGrid1, pSAY_i, "sisko5")
                        pM_kdvo = NULD(Me.XGrid1, pSAY_i, "skdvo")
                        pM_GIskt = NULD(Me.XGrid1, pSAY_i, "a_gsiskt")
                        '######################### Iskonto Duzeltme

                        pM_Brut = pM_mik * pM_GFiy
                        pM_BrutO = pM_Brut
                        pM_Brut = kurus(pM_Brut)

                        pM_BRUTiSK = pM_Brut
                        pM_BRUTiSKK = pM_BRUTiSK / 100 * pM_iskt1
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt11)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt22)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt33)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt44)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK
                        pM_BRUTiSKK = pM_BRUTiSKK + (pM_BRUTiSK / 100 * pM_iskt55)
                        pM_BRUTiSKK = kurus(pM_BRUTiSKK)
                        pM_BRUTiSK = pM_Brut - pM_BRUTiSKK

                        ' Same VAT base as in the sales branch: the gross before kurus, less the
                        ' chained discount and a_gsiskt.
                        pM_kdvD = ((pM_BrutO - (pM_BRUTiSKK + pM_GIskt)) / 100) * pM_kdvo
                        pM_kdvD = kurus(pM_kdvD)

                        pM_SATtoplam = (((pM_Brut) + pM_kdvD) - (pM_BRUTiSKK + pM_GIskt))
                        pM_kdv = pM_kdv + pM_kdvD
                        pM_iskt = pM_iskt + pM_BRUTiSKK
                        pM_Dkurtop = pM_Dkurtop + pM_SATtoplam

                        sor = ""
                        sor = "INSERT INTO " & KUL.tper & "stkgdet"
                        sor = sor & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, "
                        sor = sor & " a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_did, a_dtut, a_dkur,"
                        sor = sor & "a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                        sor = sor & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_sube_id)"
                        sor = sor & " Select "
                        sor = sor & " " & Val(pTUR) & " as a_tur,"
                        sor = sor & " " & Val(pID) & " as a_id,"
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sira") & " as a_sira,"
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sirano") & " as a_sirano,"
                        sor = sor & " N'" & TTAR.TR2UK(Me.TB_FatIrsTar.TextBox1.Text).Replace("'", "''") & "' as a_tarih,"
                        sor = sor & " " & Val(Me.TextBox19.Tag) & " as a_cari_id,"
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sid") & " as a_stok_id,"

                        If Val(Me.TextBox13.Tag) <> 0 Then
                            sor = sor & " " & Val(Me.TextBox13.Tag) & " as a_ambar_id,"
                        Else
                            sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "depoid") & " as a_ambar_id,"
                        End If

                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "skalan") & " as a_mik,"
                        ' The stored unit price is the same sfiyat that fed the gross.
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sfiyat") & " as a_brmfiy,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "skdvo") & " as a_kdv,"
                        sor = sor & " " & pM_kdvD & " as a_kdvtut,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko") & " as a_isk,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko1") & " as a_isk1,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko2") & " as a_isk2,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko3") & " as a_isk3,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko4") & " as a_isk4,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sisko5") & " as a_isk5,"
                        sor = sor & " " & Me.XGrid1.X_NULD(pSAY_i, "sdovtur") & " as a_did,"
                        sor = sor & " " & Me.XGrid1.X_NULD(pSAY_i, "sdovtut") & " as a_dtut,"
                        ' The exchange rate is read straight from the row, because this branch
                        ' does not load pM_Dkur.
                        sor = sor & " " & Me.XGrid1.X_NULD(pSAY_i, "sdovkur") & " as a_dkur,"
                        sor = sor & " " & pM_BRUTiSKK & " as a_isktut,"
                        sor = sor & " " & pM_SATtoplam & " as a_tutar,"
                        sor = sor & " N'" & NULA(Me.XGrid1, pSAY_i, "sack").Replace("'", "''") & "' as a_ack,"
                        sor = sor & " " & 0 & " as a_otv,"
                        sor = sor & " " & 0 & " as a_otvtut,"
                        sor = sor & " " & 0 & " as a_bloke,"
                        sor = sor & " " & 0 & " as a_kesin,"
                        sor = sor & " " & 0 & " as a_perid,"
                        sor = sor & " " & Val(pTUR) & " as a_fattur,"
                        sor = sor & " " & Val(pID) & " as a_fatid,"
                        sor = sor & " N'" & NULA(Me.XGrid1, pSAY_i, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sbrmcarp") & " as a_sbrmcrp,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "skalan") / NULD(Me.XGrid1, pSAY_i, "sbrmcarp") & " as a_sbrmmik,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sbrmfiy") & " as a_sbrmfiy,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "a_gsisko") & " as a_gsisko,"
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "a_gsiskt") & " as a_gsiskt,"
                        ' The purchase line has no a_reftur column, and there is no SPK/DPK copy
                        ' of sipdet rows in this branch.
                        sor = sor & " " & Val(Me.CB_IS_SUBE.SelectedValue) & " as a_sube_id"

                        If SQL_KOS(sor) = True Then
                            If VT_BILGI(KUL.tfrm + "stok", "a_id", "a_reftip", Me.XGrid1.X_NULN(pSAY_i, "sid")) = "A" Then
                                Detay_Ekle(Me.XGrid1.X_NULN(pSAY_i, "a_tur"), Me.XGrid1.X_NULN(pSAY_i, "a_id"), Me.XGrid1.X_NULN(pSAY_i, "sira"), Me.XGrid1.X_NULN(pSAY_i, "sira"), pTUR, pID, pKOD, Me.TextBox8.Text)
                            End If

                        End If

                        ' Same order-to-note link and closed-quantity update as on the sales side,
                        ' using the purchase note's type and id.
                        sor = ""
                        sor = "INSERT INTO " & KUL.tper & "sipbag (a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira)"
                        sor = sor & " VALUES "
                        sor = sor & " ( "
                        sor = sor & " " & Val(fTUR.Tag) & ", "
                        sor = sor & " " & Val(K_ID.Text) & ", "
                        sor = sor & " " & NULD(Me.XGrid1, pSAY_i, "sira") & ", "
                        sor = sor & " " & Val(pTUR) & ", "
                        sor = sor & " " & Val(pID) & ", "
                        sor = sor & " " & NULN(Me.XGrid1, pSAY_i, "sira") & " "
                        sor = sor & " ) "
                        SQL_KOS(sor, False)

                        sor = ""
                        sor = "Update " & KUL.tper & "sipdet"
                        sor = sor & " SET a_kapamik = a_kapamik + " & NULD(Me.XGrid1, pSAY_i, "skalan") & ""
                        sor = sor & " WHERE (a_tur = " & Val(fTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ") AND (a_sira = " & NULD(Me.XGrid1, pSAY_i, "sira") & ")"
                        SQL_KOS(sor, False)

                    End If
                Next
                sor = ""
                ' Writes the loop sums into the purchase header, keyed by the new type and id.
                sor = "Update " & KUL.tper & "stkgmas"
                sor = sor & " SET "
                sor = sor & " a_kdvyuv    = " & 0 & ", "
                sor = sor & " a_kdvtevora = " & 0 & ", "
                sor = sor & " a_kdvtevtut = " & 0 & ", "
                sor = sor & " a_otvtop    = " & 0 & ", "
                sor = sor & " a_giskonto = " & 0 & ", "
                sor = sor & " a_isktop = " & pM_iskt & ", "
                sor = sor & " a_kdvtop = " & pM_kdv & ", "
                sor = sor & " a_tuttop = " & pM_Dkurtop & " "
                sor = sor & " WHERE a_tur = " & Val(pTUR) & " AND a_id = " & Val(pID) & ""
                If SQL_KOS(sor) = True Then

                End If
                stok_fisi(CLng(Val(fTUR.Tag)), CLng(Val(Me.K_ID.Text)))

                Me.XGrid1.GridView1.OptionsBehavior.Editable = False
                X_Belge_No_Duzelt(pTUR)

                ' The message quotes TextBox8, the number stored as a_bno, and asks the user to
                ' confirm the note from the purchase notes screen.
                SORU("Dikkat!!!", " " & TextBox8.Text & Sozlukde_Bul(" Belge Nolu Mal Alım İrsaliyesi oluşturuldu.Lütfen Alış İrsaliyelerinden belgeyi onaylayınız.", L_LISAN), "T")

                ' The code returned by the "g" lookup is held in a Long, and Trim turns it back
                ' into text for the blank test.
                Dim hhh As Long
                Dim FF_FRM As New IRSALIYE_AL
                FF_FRM.MdiParent = F_ANA
                FF_FRM.Show()
                FF_FRM.CbMs1.X_Temizle()
                FF_FRM.CbMs1.X_Sec(pTUR)
                hhh = ID_TO_KOD("g", pTUR, pID)
                If Trim(hhh) <> "" Then
                    ' The form is filled with the padded pKOD, not the looked-up value, and then
                    ' filtered to the note date.
                    FF_FRM.TextBox4.Text = pKOD
                    FF_FRM.TextBox1.Text = Me.TB_FatIrsTar.TextBox1.Text
                    FF_FRM.TextBox2.Text = Me.TB_FatIrsTar.TextBox1.Text
                    FF_FRM.Button2.PerformClick()
                    FF_FRM.Button4.PerformClick()
                End If
            End If
        End If
    End Sub

End Class
