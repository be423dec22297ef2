' Mirrors the stock effect of a document, identified by Ftur and FId, into paired stock vouchers.
' Each pair is a type 51 receipt (a_gc 'G') and a type 52 issue (a_gc 'C'), each made of one
' stkhmas header tagged a_yer 'BOYUT' and one stkhdet line. With Onay 1 and parameter 079 set,
' each document line in stkcdet whose child stock points at a parent stock with a_reftip 'S'
' yields one such pair, and BG.stok_miktar and BG.depo_stok_miktar raise the overall and
' per-warehouse counters after each line insert that succeeds. With Onay 0 the vouchers tagged
' with the same Ftur and FId are found, their line quantities are taken back through the same two
' BG calls with G- or C-, and their rows are deleted. Onay 1 inserts without looking for earlier
' vouchers, so repeating it for one document without an Onay 0 call first leaves a second set and
' raises the counters twice.
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT
    Inherits Form

    ''' <summary>
    ''' Onay picks the action: 0 reverses and removes earlier vouchers for this document, 1 creates
    ''' new ones, and any other value does nothing. Ftur and FId are written into a_yertur and
    ''' a_yerid of every header so that Onay 0 can find them again, and Ftur also decides which of
    ''' the parent and child stocks is received and which is issued.
    ''' </summary>
    Sub Boyut_Yansit(ByVal Onay As Long, ByVal Ftur As Long, ByVal FId As Long)

        Dim Param079 As Long = 0                                                'Boyutlu Stok Aktar
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim DT_YAVRU As New DataTable
        Dim ICKA As Long = 0
        Dim ICKY As Long = 0
        Dim MX As Long = 0
        Dim MX2 As Long = 0
        ' TUTAR holds the quantity booked by the line insert being built and is reassigned before
        ' each one; TUTAR2 holds the money amount shared by a receipt and issue pair.
        Dim TUTAR As Double = 0
        Dim TUTAR2 As Double = 0

        ' Val turns the parameter text into a number, so text that does not start with digits
        ' counts as 0 and switches voucher creation off.
        Param079 = Val(Parametre(-1, "079"))

        '--------------------BOYUT IS EMRI--------------------
        Select Case Onay

            ' Removal does not look at Param079, so vouchers created while the parameter was on
            ' are still reversed and deleted after it has been turned off.
            Case 0

                SQL = ""
                SQL = "SELECT a_gc, a_tur, a_id"
                SQL += " FROM " & KUL.tper & "stkhmas"
                ' The filter uses exactly the values Onay 1 writes ('BOYUT', this Ftur and FId,
                ' type 51 or 52), so type 51 and 52 vouchers with another a_yer or belonging to
                ' another document are left alone.
                SQL += " WHERE (a_yer = N'BOYUT') AND (a_yertur = " & Ftur & ") AND (a_yerid = " & FId & ") AND (a_tur IN (51, 52))"
                DT = SQL_TABLO(SQL, "T", False, False, False)

                ' Each header is handled on its own: its lines are reversed first and deleted
                ' afterwards, because the quantities to take back come from those very lines.
                For ICKA = 0 To DT.Rows.Count - 1

                    SQL = ""
                    SQL = "SELECT   a_tur, a_id, a_stok_id, a_ambar_id, a_mik"
                    SQL += " FROM " & KUL.tper & "stkhdet"
                    ' A line belongs to a header through the pair a_tur and a_id, the same pair
                    ' Onay 1 writes into both the header and its line.
                    SQL += " WHERE  (a_tur = " & NULN(DT, ICKA, "a_tur") & ") AND (a_id = " & NULN(DT, ICKA, "a_id") & ")"
                    DT_YAVRU = SQL_TABLO(SQL, "T", False, False, False)

                    For ICKY = 0 To DT_YAVRU.Rows.Count - 1

                        ' The sign comes from the header's a_gc, not from the line. A header with
                        ' any other a_gc leaves its lines' counters unchanged but is still deleted
                        ' below.
                        Select Case NULA(DT, ICKA, "a_gc")

                            Case "G"

                                ' The stored a_mik is the same figure Onay 1 passed to its G+
                                ' call, because that insert wrote TUTAR both as a_mik and as the
                                ' counter amount. Subtracting it from the overall and the
                                ' warehouse counters undoes the receipt.
                                BG.stok_miktar(NULN(DT_YAVRU, ICKY, "a_stok_id"), NULD(DT_YAVRU, ICKY, "a_mik"), "G-")
                                BG.depo_stok_miktar(NULN(DT_YAVRU, ICKY, "a_ambar_id"), NULN(DT_YAVRU, ICKY, "a_stok_id"), NULD(DT_YAVRU, ICKY, "a_mik"), "G-")

                            Case "C"

                                ' Issue lines are taken back with C-, the opposite of the C+
                                ' applied when they were created.
                                BG.stok_miktar(NULN(DT_YAVRU, ICKY, "a_stok_id"), NULD(DT_YAVRU, ICKY, "a_mik"), "C-")
                                BG.depo_stok_miktar(NULN(DT_YAVRU, ICKY, "a_ambar_id"), NULN(DT_YAVRU, ICKY, "a_stok_id"), NULD(DT_YAVRU, ICKY, "a_mik"), "C-")

                        End Select

                    Next

                    ' The result of SQL_KOS is not checked. The counters for these lines have
                    ' already been taken back, whatever the delete returns.
                    SQL = "DELETE "
                    SQL += " FROM " & KUL.tper & "stkhdet"
                    SQL += " WHERE  (a_tur = " & NULN(DT, ICKA, "a_tur") & ") AND (a_id = " & NULN(DT, ICKA, "a_id") & ")"
                    SQL_KOS(SQL)

                    ' The header is removed by the same a_tur and a_id pair once its lines are
                    ' gone; its values are still available from DT, which was read before any
                    ' delete.
                    SQL = "DELETE "
                    SQL += " FROM " & KUL.tper & "stkhmas"
                    SQL += " WHERE  (a_tur = " & NULN(DT, ICKA, "a_tur") & ") AND (a_id = " & NULN(DT, ICKA, "a_id") & ")"
                    SQL_KOS(SQL)

                Next

            ' Creation: every qualifying document line produces one receipt voucher and one issue
            ' voucher, each with its own new number.
            Case 1

                ' With parameter 079 at 0, no vouchers are created and no counters change.
                If Param079 = 0 Then Exit Sub

                ' For Ftur 12 and 13 the parent stock is received with the quantity computed from
                ' the child's a_xen, a_xboy and a_xyuk, and the child stock is issued with the
                ' plain document quantity. Every other Ftur takes the Else branch, which swaps the
                ' two: the child is received by document quantity and the parent is issued by the
                ' computed quantity.
                If Ftur = 12 Or Ftur = 13 Then

                    'Boyutlu Satışsa
                    SQL = "SELECT "
                    SQL += " DET.a_stok_id, "
                    SQL += " DET.a_ambar_id, "
                    SQL += " DET.a_mik, "
                    SQL += " DET.a_brmfiy, "
                    SQL += " STOK_YAVRU.a_kod, "
                    SQL += " STOK_YAVRU.a_adi, "
                    SQL += " STOK_YAVRU.a_birim, "
                    SQL += " STOK_YAVRU.a_reftip, "
                    SQL += " STOK_YAVRU.a_refstokid, "
                    SQL += " STOK_YAVRU.a_xen, "
                    SQL += " STOK_YAVRU.a_xboy, "
                    SQL += " STOK_YAVRU.a_xyuk, "
                    SQL += " STOK_ANA.a_id AS ANA_SID, "
                    SQL += " STOK_ANA.a_kod AS ANA_SKOD, "
                    SQL += " STOK_ANA.a_adi AS ANA_SAD, "
                    SQL += " STOK_ANA.a_birim AS ANA_SBRM, "
                    SQL += " STOK_ANA.a_afiyat AS ANA_SAFIY, "
                    SQL += " STOK_ANA.a_sfiyat AS ANA_SSFIY "
                    SQL += " FROM "
                    SQL += " " & KUL.tper & "stkcdet AS DET INNER JOIN"
                    SQL += " " & KUL.tfrm & "stok AS STOK_YAVRU ON DET.a_stok_id = STOK_YAVRU.a_id INNER JOIN"
                    SQL += " " & KUL.tfrm & "stok AS STOK_ANA ON STOK_YAVRU.a_refstokid = STOK_ANA.a_id"
                    ' Both joins are INNER, so a document line whose stock has no parent record
                    ' matching a_refstokid is skipped, and only child stocks with a_reftip 'S'
                    ' qualify. Of the two parent prices, only ANA_SAFIY is used below.
                    SQL += " WHERE  (DET.a_fattur = " & Ftur & ") AND (DET.a_fatid = " & FId & ") AND (STOK_YAVRU.a_reftip = N'S')"
                    DT = SQL_TABLO(SQL, "T", False, False, False)

                    ' One iteration per qualifying document line. MX and MX2 are fetched again on
                    ' each pass, so every line gets its own pair of vouchers, whatever its
                    ' quantity.
                    For ICKA = 0 To DT.Rows.Count - 1

                        '---------------------------1-BOYUT GİRİŞ - G+
                        MX = TSAY.MAX_FIS_SC(51, 1)

                        ' Receipt header: type 51, with MX used both as a_id and inside the code
                        ' 'BOY-' & MX. a_yertur and a_yerid point back at the document so that
                        ' Onay 0 can find the header. The header totals are written as 0 and are
                        ' not updated from the line.
                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhmas"
                        SQL += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        SQL += " Select "
                        SQL += " 'BOYUT' as a_yer,"
                        SQL += " " & Ftur & " as a_yertur,"
                        SQL += " " & FId & " as a_yerid,"
                        SQL += " 'G' as a_gc,"
                        SQL += " 51 as a_tur,"
                        SQL += " " & MX & " as a_id,"
                        SQL += " N'BOY-" & MX & "' as a_kod,"
                        SQL += " N'BOY-" & MX & "' as a_bno,"
                        SQL += " N'Boyutlu Satış Üretimden Giriş' as a_ack,"
                        ' The voucher date is the form's TextBox5 text passed through TTAR.TR2UK,
                        ' with quotes doubled so the text stays inside the N'...' literal. The
                        ' creation and modification stamps use the current date and time instead.
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " '' as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " 0 as a_isktop,"
                        SQL += " 0 as a_kdvtop,"
                        SQL += " 0 as a_tuttop,"
                        ' A branch selection whose Val is 0 stores NULL in a_sube_id rather than
                        ' 0. The same test is repeated for every header and line insert below.
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " " & KUL.KOD & " as a_cuser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_cdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_ctime,"
                        SQL += " " & KUL.KOD & " as a_muser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_mdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_mtime,"
                        SQL += " 0 as a_bloke,"
                        SQL += " 0 as a_kesin;"
                        ' The result of the header insert is not checked, so the line insert below
                        ' runs even if this one failed.
                        SQL_KOS(SQL)

                        ' Computed quantity: the product of a_xen, a_xboy and a_xyuk, divided by
                        ' 1,000,000, times the document quantity. For example, 2000 × 1000 × 20 =
                        ' 40,000,000, which divided by 1,000,000 gives 40, and with a_mik 3 TUTAR
                        ' becomes 120.
                        TUTAR = NULD(DT, ICKA, "a_xen") * NULD(DT, ICKA, "a_xboy") * NULD(DT, ICKA, "a_xyuk")
                        TUTAR = TUTAR / 1000000
                        TUTAR = TUTAR * NULD(DT, ICKA, "a_mik")

                        SQL = ""
                        ' The receipt line books the parent stock (ANA_SID) in the parent's unit
                        ' ANA_SBRM at price ANA_SAFIY. Its a_fattur and a_fatid point at the
                        ' voucher itself (51, MX), not at the document.
                        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                        SQL += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        SQL += " Select "
                        SQL += " 'G' as a_gc,"
                        SQL += " " & 51 & " as a_tur,"
                        SQL += " " & MX & " as a_id,"
                        SQL += " " & 51 & " as a_fattur,"
                        SQL += " " & MX & " as a_fatid,"
                        SQL += " " & 1 & " as a_sira,"
                        SQL += " " & TUTAR & " as a_sbrmmik, "
                        SQL += " '" & NULA(DT, ICKA, "ANA_SBRM").Replace("'", "''") & "' as a_sbrm, "
                        SQL += " " & 1 & " as a_sbrmcrp, "
                        SQL += " " & NULD(DT, ICKA, "ANA_SAFIY") & " as a_sbrmfiy, "
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " 0 as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "ANA_SID") & " as a_stok_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " " & TUTAR & " as a_mik,"
                        SQL += " " & NULD(DT, ICKA, "ANA_SAFIY") & " as a_brmfiy,"
                        SQL += " 0 as a_kdv,"
                        SQL += " 0 as a_kdvtut,"
                        SQL += " 0 as a_isk,"
                        SQL += " 0 as a_isktut,"
                        ' The line total is price times quantity: with ANA_SAFIY 5 and TUTAR 120
                        ' it is 600.
                        SQL += " " & NULD(DT, ICKA, "ANA_SAFIY") * TUTAR & "  as a_tutar,"
                        SQL += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
                        SQL += " 0 as a_bloke,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " 0 as a_kesin"
                        ' Counters move only when the line insert returns True. That keeps the
                        ' stored a_mik equal to the amount that was added, which is the amount
                        ' Onay 0 subtracts later.
                        If SQL_KOS(SQL) = True Then
                            BG.stok_miktar(NULN(DT, ICKA, "ANA_SID"), TUTAR, "G+")
                            BG.depo_stok_miktar(NULN(DT, ICKA, "a_ambar_id"), NULN(DT, ICKA, "ANA_SID"), TUTAR, "G+")
                        End If

                        ' TUTAR2 is the money amount of the same document line: the computed
                        ' quantity times the parent price. In the example, 120 × 5 = 600, matching
                        ' the receipt line's total.
                        TUTAR2 = NULD(DT, ICKA, "a_xen") * NULD(DT, ICKA, "a_xboy") * NULD(DT, ICKA, "a_xyuk")
                        TUTAR2 = TUTAR2 / 1000000
                        TUTAR2 = TUTAR2 * NULD(DT, ICKA, "a_mik")
                        TUTAR2 = TUTAR2 * NULD(DT, ICKA, "ANA_SAFIY")

                        '---------------------------2-BOYUT GİDİŞ - C+
                        MX2 = TSAY.MAX_FIS_SC(52, 1)

                        ' The issue header mirrors the receipt header with a_gc 'C', type 52 and
                        ' its own number MX2, taken from a separate TSAY.MAX_FIS_SC call.
                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhmas"
                        SQL += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        SQL += " Select "
                        SQL += " 'BOYUT' as a_yer,"
                        SQL += " " & Ftur & " as a_yertur,"
                        SQL += " " & FId & " as a_yerid,"
                        SQL += " 'C' as a_gc,"
                        SQL += " 52 as a_tur,"
                        SQL += " " & MX2 & " as a_id,"
                        SQL += " N'BOY-" & MX2 & "' as a_kod,"
                        SQL += " N'BOY-" & MX2 & "' as a_bno,"
                        SQL += " N'Boyutlu Satış Üretime Çıkış' as a_ack,"
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " '' as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " 0 as a_isktop,"
                        SQL += " 0 as a_kdvtop,"
                        SQL += " 0 as a_tuttop,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " " & KUL.KOD & " as a_cuser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_cdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_ctime,"
                        SQL += " " & KUL.KOD & " as a_muser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_mdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_mtime,"
                        SQL += " 0 as a_bloke,"
                        SQL += " 0 as a_kesin;"
                        SQL_KOS(SQL)

                        ' The issue moves the child stock by the plain document quantity, so TUTAR
                        ' now holds a_mik instead of the computed quantity.
                        TUTAR = NULD(DT, ICKA, "a_mik")

                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                        SQL += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        SQL += " Select "
                        SQL += " 'C' as a_gc,"
                        SQL += " " & 52 & " as a_tur,"
                        SQL += " " & MX2 & " as a_id,"
                        SQL += " " & 52 & " as a_fattur,"
                        SQL += " " & MX2 & " as a_fatid,"
                        SQL += " " & 1 & " as a_sira,"
                        SQL += " " & TUTAR & " as a_sbrmmik, "
                        ' The unit comes from the child stock's a_birim, while the receipt line
                        ' above used the parent's unit.
                        SQL += " '" & NULA(DT, ICKA, "a_birim").Replace("'", "''") & "' as a_sbrm, "
                        SQL += " " & 1 & " as a_sbrmcrp, "
                        ' When the parent has no price, 0 is written and no division by zero
                        ' occurs. Otherwise the value is TUTAR2 divided by ANA_SAFIY, which in the
                        ' example is 600 / 5 = 120.
                        If NULD(DT, ICKA, "ANA_SAFIY") = 0 Then
                            SQL += " " & 0 & " as a_sbrmfiy, "
                        Else
                            SQL += " " & TUTAR2 / NULD(DT, ICKA, "ANA_SAFIY") & " as a_sbrmfiy, "
                        End If
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " 0 as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "a_stok_id") & " as a_stok_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " " & TUTAR & " as a_mik,"
                        If NULD(DT, ICKA, "ANA_SAFIY") = 0 Then
                            SQL += " " & 0 & " as a_brmfiy,"
                        Else
                            SQL += " " & TUTAR2 / NULD(DT, ICKA, "ANA_SAFIY") & " as a_brmfiy,"
                        End If
                        SQL += " 0 as a_kdv,"
                        SQL += " 0 as a_kdvtut,"
                        SQL += " 0 as a_isk,"
                        SQL += " 0 as a_isktut,"
                        ' The issue's total is TUTAR2, so the receipt and the issue of one pair
                        ' carry the same amount: 600 in the example.
                        SQL += " " & TUTAR2 & "  as a_tutar,"
                        SQL += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
                        SQL += " 0 as a_bloke,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " 0 as a_kesin"
                        ' C+ is applied to the child stock and its warehouse with the document
                        ' quantity, again only after the line insert succeeded.
                        If SQL_KOS(SQL) = True Then
                            BG.stok_miktar(NULN(DT, ICKA, "a_stok_id"), TUTAR, "C+")
                            BG.depo_stok_miktar(NULN(DT, ICKA, "a_ambar_id"), NULN(DT, ICKA, "a_stok_id"), TUTAR, "C+")
                        End If

                    Next
                Else

                    'Boyutlu Stoklarsa
                    SQL = "SELECT "
                    ' This is the same query as the sales branch: the qualifying lines of this
                    ' document, joined to their child and parent stock records.
                    SQL += " DET.a_stok_id, "
                    SQL += " DET.a_ambar_id, "
                    SQL += " DET.a_mik, "
                    SQL += " DET.a_brmfiy, "
                    SQL += " STOK_YAVRU.a_kod, "
                    SQL += " STOK_YAVRU.a_adi, "
                    SQL += " STOK_YAVRU.a_birim, "
                    SQL += " STOK_YAVRU.a_reftip, "
                    SQL += " STOK_YAVRU.a_refstokid, "
                    SQL += " STOK_YAVRU.a_xen, "
                    SQL += " STOK_YAVRU.a_xboy, "
                    SQL += " STOK_YAVRU.a_xyuk, "
                    SQL += " STOK_ANA.a_id AS ANA_SID, "
                    SQL += " STOK_ANA.a_kod AS ANA_SKOD, "
                    SQL += " STOK_ANA.a_adi AS ANA_SAD, "
                    SQL += " STOK_ANA.a_birim AS ANA_SBRM, "
                    SQL += " STOK_ANA.a_afiyat AS ANA_SAFIY, "
                    SQL += " STOK_ANA.a_sfiyat AS ANA_SSFIY "
                    SQL += " FROM "
                    SQL += " " & KUL.tper & "stkcdet AS DET INNER JOIN"
                    SQL += " " & KUL.tfrm & "stok AS STOK_YAVRU ON DET.a_stok_id = STOK_YAVRU.a_id INNER JOIN"
                    SQL += " " & KUL.tfrm & "stok AS STOK_ANA ON STOK_YAVRU.a_refstokid = STOK_ANA.a_id"
                    SQL += " WHERE  (DET.a_fattur = " & Ftur & ") AND (DET.a_fatid = " & FId & ") AND (STOK_YAVRU.a_reftip = N'S')"
                    DT = SQL_TABLO(SQL, "T", False, False, False)

                    ' The vouchers have the same shape as in the sales branch, but the stocks are
                    ' swapped: the child is received and the parent is issued.
                    For ICKA = 0 To DT.Rows.Count - 1

                        ' TUTAR2 is computed first here because the receipt line below needs it:
                        ' the computed quantity times the parent price.
                        TUTAR2 = NULD(DT, ICKA, "a_xen") * NULD(DT, ICKA, "a_xboy") * NULD(DT, ICKA, "a_xyuk")
                        TUTAR2 = TUTAR2 / 1000000
                        TUTAR2 = TUTAR2 * NULD(DT, ICKA, "a_mik")
                        TUTAR2 = TUTAR2 * NULD(DT, ICKA, "ANA_SAFIY")

                        '---------------------------1-BOYUT GİRİŞ - G+
                        MX = TSAY.MAX_FIS_SC(51, 1)

                        ' The receipt header has the same shape as in the sales branch, including
                        ' the same a_ack text and the 'BOY-' & MX code.
                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhmas"
                        SQL += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        SQL += " Select "
                        SQL += " 'BOYUT' as a_yer,"
                        SQL += " " & Ftur & " as a_yertur,"
                        SQL += " " & FId & " as a_yerid,"
                        SQL += " 'G' as a_gc,"
                        SQL += " 51 as a_tur,"
                        SQL += " " & MX & " as a_id,"
                        SQL += " N'BOY-" & MX & "' as a_kod,"
                        SQL += " N'BOY-" & MX & "' as a_bno,"
                        SQL += " N'Boyutlu Satış Üretimden Giriş' as a_ack,"
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " '' as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " 0 as a_isktop,"
                        SQL += " 0 as a_kdvtop,"
                        SQL += " 0 as a_tuttop,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " " & KUL.KOD & " as a_cuser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_cdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_ctime,"
                        SQL += " " & KUL.KOD & " as a_muser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_mdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_mtime,"
                        SQL += " 0 as a_bloke,"
                        SQL += " 0 as a_kesin;"
                        SQL_KOS(SQL)

                        ' In this branch the receipt moves the child stock, by the document
                        ' quantity.
                        TUTAR = NULD(DT, ICKA, "a_mik")

                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                        SQL += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        SQL += " Select "
                        SQL += " 'G' as a_gc,"
                        SQL += " " & 51 & " as a_tur,"
                        SQL += " " & MX & " as a_id,"
                        SQL += " " & 51 & " as a_fattur,"
                        SQL += " " & MX & " as a_fatid,"
                        SQL += " " & 1 & " as a_sira,"
                        SQL += " " & TUTAR & " as a_sbrmmik, "
                        ' The receipt line uses the child's unit a_birim, because it books the
                        ' child stock.
                        SQL += " '" & NULA(DT, ICKA, "a_birim").Replace("'", "''") & "' as a_sbrm, "
                        SQL += " " & 1 & " as a_sbrmcrp, "
                        ' The zero guard is the same as in the sales branch. Otherwise the unit
                        ' price is TUTAR2 divided by ANA_SAFIY: 120 in the worked example.
                        If NULD(DT, ICKA, "ANA_SAFIY") = 0 Then
                            SQL += " " & 0 & " as a_sbrmfiy, "
                        Else
                            SQL += " " & TUTAR2 / NULD(DT, ICKA, "ANA_SAFIY") & " as a_sbrmfiy, "
                        End If
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " 0 as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "a_stok_id") & " as a_stok_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " " & TUTAR & " as a_mik,"
                        If NULD(DT, ICKA, "ANA_SAFIY") = 0 Then
                            SQL += " " & 0 & " as a_brmfiy,"
                        Else
                            SQL += " " & TUTAR2 / NULD(DT, ICKA, "ANA_SAFIY") & " as a_brmfiy,"
                        End If
                        SQL += " 0 as a_kdv,"
                        SQL += " 0 as a_kdvtut,"
                        SQL += " 0 as a_isk,"
                        SQL += " 0 as a_isktut,"
                        ' The receipt carries TUTAR2 as its total, the same amount the paired
                        ' issue line will carry.
                        SQL += " " & TUTAR2 & "  as a_tutar,"
                        SQL += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
                        SQL += " 0 as a_bloke,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " 0 as a_kesin"
                        ' G+ is applied to the child stock and its warehouse for the document
                        ' quantity, only if the line insert succeeded.
                        If SQL_KOS(SQL) = True Then
                            BG.stok_miktar(NULN(DT, ICKA, "a_stok_id"), TUTAR, "G+")
                            BG.depo_stok_miktar(NULN(DT, ICKA, "a_ambar_id"), NULN(DT, ICKA, "a_stok_id"), TUTAR, "G+")
                        End If

                        '---------------------------2-BOYUT GİDİŞ - C+
                        MX2 = TSAY.MAX_FIS_SC(52, 1)

                        ' The issue header is for the parent stock and is numbered by a fresh MX2.
                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhmas"
                        SQL += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        SQL += " Select "
                        SQL += " 'BOYUT' as a_yer,"
                        SQL += " " & Ftur & " as a_yertur,"
                        SQL += " " & FId & " as a_yerid,"
                        SQL += " 'C' as a_gc,"
                        SQL += " 52 as a_tur,"
                        SQL += " " & MX2 & " as a_id,"
                        SQL += " N'BOY-" & MX2 & "' as a_kod,"
                        SQL += " N'BOY-" & MX2 & "' as a_bno,"
                        ' This a_ack text is not identical to the one the sales branch writes.
                        ' Onay 0 selects by a_yer, a_yertur, a_yerid and a_tur only, so both
                        ' variants are found and removed.
                        SQL += " N'Boyutlu Satış Üretime Çıkışı' as a_ack,"
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " '' as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " 0 as a_isktop,"
                        SQL += " 0 as a_kdvtop,"
                        SQL += " 0 as a_tuttop,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " " & KUL.KOD & " as a_cuser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_cdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_ctime,"
                        SQL += " " & KUL.KOD & " as a_muser,"
                        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "' as a_mdate,"
                        SQL += " N'" & Date.Now.ToShortTimeString() & "' as a_mtime,"
                        SQL += " 0 as a_bloke,"
                        SQL += " 0 as a_kesin;"
                        SQL_KOS(SQL)

                        ' The issue quantity is the computed figure again, replacing the document
                        ' quantity that TUTAR held for the receipt line.
                        TUTAR = NULD(DT, ICKA, "a_xen") * NULD(DT, ICKA, "a_xboy") * NULD(DT, ICKA, "a_xyuk")
                        TUTAR = TUTAR / 1000000
                        TUTAR = TUTAR * NULD(DT, ICKA, "a_mik")

                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                        SQL += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        SQL += " Select "
                        SQL += " 'C' as a_gc,"
                        SQL += " " & 52 & " as a_tur,"
                        SQL += " " & MX2 & " as a_id,"
                        SQL += " " & 52 & " as a_fattur,"
                        SQL += " " & MX2 & " as a_fatid,"
                        SQL += " " & 1 & " as a_sira,"
                        SQL += " " & TUTAR & " as a_sbrmmik, "
                        ' The issue line is booked on the parent stock (ANA_SID) in the parent's
                        ' unit at price ANA_SAFIY.
                        SQL += " '" & NULA(DT, ICKA, "ANA_SBRM").Replace("'", "''") & "' as a_sbrm, "
                        SQL += " " & 1 & " as a_sbrmcrp, "
                        SQL += " " & NULD(DT, ICKA, "ANA_SAFIY") & " as a_sbrmfiy, "
                        SQL += " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
                        SQL += " 0 as a_cari_id,"
                        SQL += " " & NULN(DT, ICKA, "ANA_SID") & " as a_stok_id,"
                        SQL += " " & NULN(DT, ICKA, "a_ambar_id") & " as a_ambar_id,"
                        SQL += " " & TUTAR & " as a_mik,"
                        SQL += " " & NULD(DT, ICKA, "ANA_SAFIY") & " as a_brmfiy,"
                        SQL += " 0 as a_kdv,"
                        SQL += " 0 as a_kdvtut,"
                        SQL += " 0 as a_isk,"
                        SQL += " 0 as a_isktut,"
                        ' The total is the parent price times the computed quantity, which equals
                        ' TUTAR2, so both lines of the pair carry the same amount.
                        SQL += " " & NULD(DT, ICKA, "ANA_SAFIY") * TUTAR & "  as a_tutar,"
                        SQL += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
                        SQL += " 0 as a_bloke,"
                        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                            SQL += "  Null As a_sube_id, "
                        Else
                            SQL += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                        End If
                        SQL += " 0 as a_kesin"
                        ' C+ is applied to the parent stock and its warehouse for the computed
                        ' quantity, again only if the line insert succeeded. Onay 0 takes it back
                        ' with C- using the stored a_mik.
                        If SQL_KOS(SQL) = True Then
                            BG.stok_miktar(NULN(DT, ICKA, "ANA_SID"), TUTAR, "C+")
                            BG.depo_stok_miktar(NULN(DT, ICKA, "a_ambar_id"), NULN(DT, ICKA, "ANA_SID"), TUTAR, "C+")
                        End If

                    Next
                End If

        End Select

    End Sub


End Class
