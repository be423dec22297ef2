' Turns the quotation shown on the TEKLIFLER form into a new purchase invoice or slip, sales
' invoice or slip, or received or given order when Button27 is clicked. The handler picks the
' target document type from FTUR.Tag and the text of ComboBox11, and rejects combinations it does
' not allow. It then builds one header INSERT ... SELECT from the form's fields, plus one detail
' INSERT for each XGrid1 row whose skalan is positive. Each statement runs through SQL_KOS, and
' detail rows are written only after the header insert returns True. Extra calls link the new rows
' back to the source: Detay_Ekle, Teklif_Baglanti_Ekle for orders, and a copy of matching
' teklifdet rows for SPK/DPK lines. stok_fisi is called with the same quotation type and id before
' the work starts and again after each successful branch.
Imports eyaz.eyazdll4

Partial Public Class TEKLIFLER
    Inherits Form


    ''' <summary>
    ''' One handler holds four nearly parallel branches, one per family of target tables:
    ''' stkgmas/stkgdet for types 17 and 71, stkcmas/stkcdet for 11 and 70, and sipmas/sipdet for 33
    ''' and 34. A column added to one branch usually needs the same change in its sibling branch,
    ''' because each branch lists its columns and values separately.
    ''' </summary>
    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click

        ' A record still marked as new has no stored id in K_ID, so nothing could be copied or
        ' linked. The check runs before any database work and returns focus to TextBox7.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeden fatura oluşturulamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' While the save button still shows the approve caption, the document counts as unapproved
        ' and conversion is refused. This check also runs before any database work.
        If BFis_Kaydet.Text = XL_ONAYLA Then
            SORU("Uyarı", "Onaylanmamış belgeden fatura oluşturulamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' Called here, before XGrid1 is read below, and called again with the same arguments after
        ' each successful branch. The grid is therefore read after this call has run.
        stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

        ' YENI_ID is the target document type, YENI_KOD its new numeric id, YENI_KODs that id
        ' padded to ten characters, and YENI_BNO the document number. YENI_ID starts at 0, and 0
        ' matches none of the branch tests below.
        Dim sqlst As String = ""
        Dim tablo1 As New DataTable
        Dim r1 As Integer = 0
        Dim YENI_ID As Long = 0
        Dim YENI_KOD As Long = 0
        Dim YENI_KODs As String = ""
        Dim YENI_BNO As String = ""
        Dim VADE_GUN As Long = 0
        Dim Vade_tarihi As Date
        Dim c2 As Double

        ' ComboBox11 is compared against Sozlukde_Bul results rather than fixed Turkish text, so
        ' the match works in whichever language L_LISAN selects. With tag 38 only the purchase
        ' invoice (17), purchase slip (71) and given order (34) are allowed. With tag 39 only the
        ' sales invoice (11), sales slip (70) and received order (33) are allowed. Any other tag
        ' or unmatched combo text leaves YENI_ID at 0, so no later branch runs and the handler
        ' ends without a message.
        Select Case Val(FTUR.Tag)
            Case 38
                Select Case ComboBox11.Text
                    Case Sozlukde_Bul("Alış Fat.", L_LISAN) : YENI_ID = 17
                    Case Sozlukde_Bul("Alış Fiş.", L_LISAN) : YENI_ID = 71
                    ' Unlike every other exit in this method, the refused choices use MKUTU rather
                    ' than SORU, and they do not move focus.
                    Case Sozlukde_Bul("Satış Fat.", L_LISAN) : MKUTU("Satış Faturası Oluşturulamaz", "T", "Uyarı") : Exit Sub
                    Case Sozlukde_Bul("Alınan Sip.", L_LISAN) : MKUTU("Alınan Sipariş Oluşturulamaz", "T", "Uyarı") : Exit Sub
                    Case Sozlukde_Bul("Verilen Sip.", L_LISAN) : YENI_ID = 34
                End Select
            Case 39
                Select Case ComboBox11.Text
                    Case Sozlukde_Bul("Alış Fat.", L_LISAN) : MKUTU("Alış Faturası Oluşturulamaz", "T", "Uyarı") : Exit Sub
                    Case Sozlukde_Bul("Satış Fat.", L_LISAN) : YENI_ID = 11
                    Case Sozlukde_Bul("Satış Fiş.", L_LISAN) : YENI_ID = 70
                    Case Sozlukde_Bul("Alınan Sip.", L_LISAN) : YENI_ID = 33
                    Case Sozlukde_Bul("Verilen Sip.", L_LISAN) : MKUTU("Verilen Sipariş Oluşturulamaz", "T", "Uyarı") : Exit Sub
                End Select
        End Select


        ' The lock check runs only after YENI_ID is known, because CariIslemKontrol receives the
        ' target document type together with the account id stored in TextBox19.Tag. A False
        ' result stops everything before any insert.
        If Val(Parametre(-1, "098")) = 1 Then
            '   098 - CARİ KART KİLİTLİ Mİ? 1 EVET 2 HAYIR
            If CariIslemKontrol(Val(TextBox19.Tag), YENI_ID) = False Then TextBox19.Focus() : Exit Sub
        End If

        ' c2 counts the grid rows that still have a positive skalan. Only those rows are copied
        ' later, since each detail loop skips rows with skalan <= 0. For rows with skalan 5, 0 and
        ' -2, c2 is 1, so the handler continues and only the first row is written. If every row is
        ' 0 or less, the handler stops with the already-linked message.
        c2 = 0
        For r1 = 0 To XGrid1.Rows.Count - 1
            If NULD(XGrid1, r1, "skalan") > 0 Then c2 += 1
        Next
        If c2 = 0 Then MKUTU("Bu Teklif Daha Önce Siparişe Bağlanmıştır.Tekrar Evrak Oluşturulamaz", "T", "Uyarı") : Exit Sub
        ' Purchase-side branch. It takes a new id from TSAY.MAX_FIS_SGFAT for the chosen type, and
        ' its header and details go to the stkgmas and stkgdet tables under the KUL.tper prefix.
        If YENI_ID = 17 Or YENI_ID = 71 Then 'A MAL ALIM FATURASI
            YENI_KOD = TSAY.MAX_FIS_SGFAT(YENI_ID, 1)
            ' The Long converts implicitly to text and is left-padded with zeros to ten
            ' characters. For id 123 the text "123" has length 3, so seven zeros are added, giving
            ' "0000000123". Ids of ten or more digits are kept unchanged.
            YENI_KODs = YENI_KOD
            If YENI_KODs.Length < 10 Then YENI_KODs = New String("0", 10 - YENI_KODs.Length) & YENI_KODs
            ' If X_Belge_No returns an empty string, the number typed in TextBox8 is used instead.
            ' The sales branch below has no such fallback.
            YENI_BNO = X_Belge_No(YENI_ID)
            If YENI_BNO = "" Then YENI_BNO = TextBox8.Text
            sqlst = ""
            ' INSERT ... SELECT with only literal values produces exactly one header row. Text
            ' values have single quotes doubled so the quote cannot end the literal early. Dates
            ' pass through TTAR.TR2UK before being embedded.
            sqlst = "INSERT INTO " & KUL.tper & "stkgmas"
            sqlst += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop,"
            sqlst += " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, "
            sqlst += " a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, "
            sqlst += " a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id, a_did, a_dtut, a_dkur) "
            sqlst += " Select "
            sqlst += " " & YENI_ID & " as a_tur,"
            sqlst += " " & YENI_KOD & " as a_id,"
            sqlst += " N'" & YENI_KODs & "' as a_kod,"
            sqlst += " N'" & YENI_BNO & "' as a_bno,"
            sqlst += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
            sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
            sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            ' Val reads only a leading number, using a period as the decimal point, and stops at
            ' the first character it cannot read. For example, Val("12abc") is 12. The label text
            ' therefore goes through V_SIL first, and the values written are whatever Val makes of
            ' its result.
            sqlst += " " & Val(V_SIL(L_GISKTOP.Text)) & " as a_giskonto,"
            sqlst += " " & Val(V_SIL(L_KISKTOP.Text)) & " as a_isktop,"
            sqlst += " " & Val(V_SIL(L_KDVTOP.Text)) & " as a_kdvtop,"
            sqlst += " " & Val(V_SIL(L_GNLTOP.Text)) & " as a_tuttop,"
            ' The creating and modifying user and timestamps are both set to the current user and
            ' the current moment, since the record is new.
            sqlst += " " & Val(KUL.KOD) & " as a_cuser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_cdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_ctime,"
            sqlst += " " & Val(KUL.KOD) & " as a_muser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_mdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_mtime,"
            ' A new document always starts with a_bloke and a_kesin at 0, in both header and
            ' detail rows, whatever the quotation's state.
            sqlst += " 0 as a_bloke,"
            sqlst += " 0 as a_kesin,"
            sqlst += " '" & TextBox25.Text.Replace("'", "''") & "' as a_fcari,"
            sqlst += " '" & TextBox24.Text.Replace("'", "''") & "' as a_fadres1,"
            sqlst += " '" & TextBox23.Text.Replace("'", "''") & "' as a_fadres2,"
            sqlst += " '" & TextBox22.Text.Replace("'", "''") & "' as a_fvno,"
            sqlst += " '" & TextBox13.Text.Replace("'", "''") & "' as a_fvda,"
            sqlst += " 'A' as a_ka,"
            sqlst += " N'" & 0 & "' as a_irsaliye,"
            sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_irsaliyetar,"
            ' The due-day count is read through VT_BILGI from the cari table, matching a_kod
            ' against TextBox19.Text and returning a_vguna. The sales branch reads a_vguns
            ' instead.
            VADE_GUN = Val(VT_BILGI(KUL.tfrm + "cari", "a_kod", "a_vguna", TextBox19.Text))
            ' A nonzero day count is added to the document date in TextBox5. For 30 days, the due
            ' date is 30 days after the document date. A count of 0, including an empty or
            ' unreadable lookup result, falls back to the fixed date written in the code.
            If Val(VADE_GUN) <> 0 Then
                Vade_tarihi = DateAdd(DateInterval.Day, Val(VADE_GUN), CDate(TextBox5.Text))
            Else
                Vade_tarihi = DateValue("01.01.1900")
            End If
            sqlst += " N'" & TTAR.TR2UK(Vade_tarihi) & "' as a_vadetarihi,"
            ' The invoice-linking, installment and tax-extra fields are all written as 0 for the
            ' new document.
            sqlst += " 0 as a_fattur,"
            sqlst += " 0 as a_katur,"
            sqlst += " 0 as a_kayer,"
            sqlst += " 0 as a_taksay,"
            sqlst += " 0 as a_dkatur,"
            sqlst += " 0 as a_dkayer,"
            sqlst += " 0 as a_dtaksay,"
            sqlst += " 0 as a_harpuan,"
            sqlst += " 0 as a_kdvtevora,"
            sqlst += " 0 as a_kdvtevtut,"
            sqlst += " 0 as a_otvtop,"
            ' Branch, currency type, currency amount and exchange rate come from CB_IS_SUBE,
            ' ComboBox23, Label70 and Tsayi1. Val of an empty SelectedValue gives 0.
            sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
            sqlst += " " & Val(ComboBox23.SelectedValue) & " as a_did , "
            sqlst += " " & Val(V_SIL(Label70.Text)) & "as  a_dtut, "
            sqlst += " " & Tsayi1.D_Deger & " as a_dkur "
            ' Details are written only when the header insert reports True. On False this If block
            ' ends, none of the later YENI_ID tests match, and the handler ends with no message
            ' and no second stok_fisi call.
            If SQL_KOS(sqlst) Then
                For r1 = 0 To XGrid1.Rows.Count - 1
                    ' The GoTo to the label just before Next works as a continue: rows with skalan
                    ' <= 0 are left out of the new document. The same rule was used to compute c2.
                    If NULD(XGrid1, r1, "skalan") <= 0 Then GoTo atla301
                    sqlst = ""
                    sqlst = "INSERT INTO " & KUL.tper & "stkgdet"
                    ' Each detail row copies the grid line's pricing, discount, tax, currency and
                    ' unit columns. It takes date, account, warehouse and branch from the form
                    ' header so they match the header row written above.
                    sqlst += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, "
                    sqlst += " a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_did, a_dtut, a_dkur,"
                    sqlst += "a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                    sqlst += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_gsisko,a_reftur)"
                    sqlst += " Select "
                    sqlst += " " & YENI_ID & " as a_tur,"
                    sqlst += " " & YENI_KOD & " as a_id,"
                    ' sira and sirano keep the quotation's line positions. The same sira is later
                    ' passed to Detay_Ekle and Teklif_Baglanti_Ekle and used as a_refsira, so it
                    ' is what ties a new line back to its source line.
                    sqlst += " " & XGrid1.X_NULN(r1, "sira") & " as a_sira,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sirano") & " as a_sirano,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sid") & " as a_stok_id,"
                    sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    ' The quantity written is skalan, the quantity still open on the line, not the
                    ' line's original quantity.
                    sqlst += " " & XGrid1.X_NULD(r1, "skalan") & " as a_mik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sfiyat") & " as a_brmfiy,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skdvo") & " as a_kdv,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_kdv") & " as a_kdvtut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko") & " as a_isk,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko1") & " as a_isk1,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko2") & " as a_isk2,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko3") & " as a_isk3,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko4") & " as a_isk4,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko5") & " as a_isk5,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sdovtur") & " as a_did,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sdovtut") & " as a_dtut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sdovkur") & " as a_dkur,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_isk") & " as a_isktut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_top") & " as a_tutar,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sack").Replace("'", "''") & "' as a_ack,"
                    sqlst += " 0 as a_otv,"
                    sqlst += " 0 as a_otvtut,"
                    sqlst += " 0 as a_bloke,"
                    sqlst += " 0 as a_kesin,"
                    sqlst += " 0 as a_perid,"
                    ' a_fattur and a_fatid on each detail row point at the new header's own type
                    ' and id.
                    sqlst += " " & YENI_ID & " as a_fattur,"
                    sqlst += " " & YENI_KOD & " as a_fatid,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmcarp") & " as a_sbrmcrp,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmmik") & " as a_sbrmmik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmfiy") & " as a_sbrmfiy,"
                    sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                    sqlst += " " & XGrid1.X_NULD(r1, "a_gsisko") & " as a_gsisko, "
                    sqlst += " N'" & XGrid1.X_NULA(r1, "a_reftur").Replace("'", "''") & "' as a_reftur"
                    ' Only after a detail insert succeeds, the stock record of that line is looked
                    ' up. When its a_reftip is "A", Detay_Ekle receives the grid row's source
                    ' a_tur, a_id and sira twice, plus the new type, id, padded id and document
                    ' number.
                    If SQL_KOS(sqlst) Then
                        If VT_BILGI(KUL.tfrm + "stok", "a_id", "a_reftip", XGrid1.X_NULN(r1, "sid")) = "A" Then
                            Detay_Ekle(XGrid1.X_NULN(r1, "a_tur"), XGrid1.X_NULN(r1, "a_id"), XGrid1.X_NULN(r1, "sira"), XGrid1.X_NULN(r1, "sira"), YENI_ID, YENI_KOD, YENI_KODs, YENI_BNO)
                        End If
                    End If
atla301:
                Next
                ' Runs once after all detail rows, with the new type and 0. It runs only in the
                ' two invoice branches; the order branches do not call it.
                X_Belge_No_Duzelt(YENI_ID, 0)
                ' The message shown depends on whether a purchase invoice (17) or purchase slip
                ' (71) was created. Both ask the user to approve the new document from the
                ' purchase invoices screen, because it was inserted with a_kesin 0.
                If YENI_ID = 17 Then SORU("Dikkat!!!", " " & YENI_BNO & Sozlukde_Bul(" Belge Nolu Mal Alım Faturası oluşturuldu.Lütfen Alış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                If YENI_ID = 71 Then SORU("Dikkat!!!", " " & YENI_BNO & Sozlukde_Bul(" Belge Nolu Alış Fişi oluşturuldu.Lütfen Alış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
                Exit Sub
            End If
        End If

        ' Sales-side branch. It takes its id from TSAY.MAX_FIS_SCFAT and writes to stkcmas and
        ' stkcdet. Its steps mirror the purchase branch, with three differences: the document
        ' number has no TextBox8 fallback, the tbl_user counter is updated, and SPK/DPK lines get
        ' an extra copy step.
        If YENI_ID = 11 Or YENI_ID = 70 Then 'D SATIŞ FATURASI
            YENI_KOD = TSAY.MAX_FIS_SCFAT(YENI_ID, 1)
            YENI_KODs = YENI_KOD
            If YENI_KODs.Length < 10 Then YENI_KODs = New String("0", 10 - YENI_KODs.Length) & YENI_KODs
            YENI_BNO = X_Belge_No(YENI_ID)

            sqlst = ""
            sqlst = "INSERT INTO " & KUL.tper & "stkcmas"
            sqlst += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id,"
            sqlst += " a_did, a_dtut, a_dkur) "
            sqlst += " Select "
            sqlst += " " & YENI_ID & " as a_tur,"
            sqlst += " " & YENI_KOD & " as a_id,"
            sqlst += " N'" & YENI_KODs & "' as a_kod,"
            sqlst += " N'" & YENI_BNO & "' as a_bno,"
            sqlst += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
            sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
            sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            sqlst += " " & Val(V_SIL(L_GISKTOP.Text)) & " as a_giskonto,"
            sqlst += " " & Val(V_SIL(L_KISKTOP.Text)) & " as a_isktop,"
            sqlst += " " & Val(V_SIL(L_KDVTOP.Text)) & " as a_kdvtop,"
            sqlst += " " & Val(V_SIL(L_GNLTOP.Text)) & " as a_tuttop,"
            sqlst += " " & Val(KUL.KOD) & " as a_cuser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_cdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_ctime,"
            sqlst += " " & Val(KUL.KOD) & " as a_muser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_mdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_mtime,"
            sqlst += " 0 as a_bloke,"
            sqlst += " 0 as a_kesin,"
            sqlst += " '" & TextBox25.Text.Replace("'", "''") & "' as a_fcari,"
            sqlst += " '" & TextBox24.Text.Replace("'", "''") & "' as a_fadres1,"
            sqlst += " '" & TextBox23.Text.Replace("'", "''") & "' as a_fadres2,"
            sqlst += " '" & TextBox22.Text.Replace("'", "''") & "' as a_fvno,"
            sqlst += " '" & TextBox13.Text.Replace("'", "''") & "' as a_fvda,"
            sqlst += " 'A' as a_ka,"
            sqlst += " N'" & 0 & "' as a_irsaliye,"
            sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_irsaliyetar,"
            ' The due-day count comes from a_vguns here, where the purchase branch uses a_vguna.
            ' Zero again falls back to the fixed date.
            VADE_GUN = Val(VT_BILGI(KUL.tfrm + "cari", "a_kod", "a_vguns", TextBox19.Text))
            If Val(VADE_GUN) <> 0 Then
                Vade_tarihi = DateAdd(DateInterval.Day, Val(VADE_GUN), CDate(TextBox5.Text))
            Else
                Vade_tarihi = DateValue("01.01.1900")
            End If
            sqlst += " N'" & TTAR.TR2UK(Vade_tarihi) & "' as a_vadetarihi,"
            sqlst += " 0 as a_fattur,"
            sqlst += " 0 as a_katur,"
            sqlst += " 0 as a_kayer,"
            sqlst += " 0 as a_taksay,"
            sqlst += " 0 as a_dkatur,"
            sqlst += " 0 as a_dkayer,"
            sqlst += " 0 as a_dtaksay,"
            sqlst += " 0 as a_harpuan,"
            sqlst += " 0 as a_kdvtevora,"
            sqlst += " 0 as a_kdvtevtut,"
            sqlst += " 0 as a_otvtop,"
            sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
            sqlst += " " & Val(ComboBox23.SelectedValue) & " as a_did , "
            sqlst += " " & Val(V_SIL(Label70.Text)) & "as  a_dtut, "
            sqlst += " " & Tsayi1.D_Deger & " as a_dkur "
            If SQL_KOS(sqlst) Then
                sqlst = ""
                ' After the header succeeds, the a_sfbno counter on the tbl_user row for
                ' KUL.PRM_belgeuser is read and written back one higher. For a stored 41 the
                ' update sets 42.
                sqlst = "SELECT a_id, a_sfbseri, a_sfbno, a_sibseri, a_sibno"
                sqlst = sqlst + " FROM tbl_user"
                sqlst = sqlst + " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                tablo1 = SQL_TABLO(sqlst, "T", False, False, False)
                sqlst = ""
                sqlst = "Update tbl_user"
                ' + binds tighter than &, so the number is incremented before being joined into
                ' the SQL text.
                sqlst = sqlst + " SET a_sfbno = " & NULD(tablo1, 0, "a_sfbno") + 1 & ""
                sqlst = sqlst + " WHERE(a_id = " & KUL.PRM_belgeuser & ")"
                SQL_KOS(sqlst, False)
                ' Same skip rule and detail shape as the purchase loop. Here the currency columns
                ' are read with NULD rather than X_NULD.
                For r1 = 0 To XGrid1.Rows.Count - 1
                    If NULD(XGrid1, r1, "skalan") <= 0 Then GoTo atla302
                    sqlst = ""
                    sqlst = "INSERT INTO " & KUL.tper & "stkcdet"
                    sqlst += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5,"
                    sqlst += " a_isktut, a_tutar, A_ACK, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
                    sqlst += " a_did, a_dtut, a_dkur,"
                    sqlst += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_gsisko,a_reftur)"
                    sqlst += " Select "
                    sqlst += " " & YENI_ID & " as a_tur,"
                    sqlst += " " & YENI_KOD & " as a_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sira") & " as a_sira,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sirano") & " as a_sirano,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sid") & " as a_stok_id,"
                    sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skalan") & " as a_mik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sfiyat") & " as a_brmfiy,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skdvo") & " as a_kdv,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_kdv") & " as a_kdvtut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko") & " as a_isk,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko1") & " as a_isk1,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko2") & " as a_isk2,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko3") & " as a_isk3,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko4") & " as a_isk4,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko5") & " as a_isk5,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_isk") & " as a_isktut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_top") & " as a_tutar,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sack").Replace("'", "''") & "' as a_ack,"
                    sqlst += " 0 as a_otv,"
                    sqlst += " 0 as a_otvtut,"
                    sqlst += " 0 as a_bloke,"
                    sqlst += " 0 as a_kesin,"
                    sqlst += " 0 as a_perid,"
                    sqlst += " " & YENI_ID & " as a_fattur,"
                    sqlst += " " & YENI_KOD & " as a_fatid,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovtur") & " as a_did,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovtut") & " as a_dtut,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovkur") & " as a_dkur,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmcarp") & " as a_sbrmcrp,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmmik") & " as a_sbrmmik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmfiy") & " as a_sbrmfiy,"
                    sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                    sqlst += " " & XGrid1.X_NULD(r1, "a_gsisko") & " as a_gsisko, "
                    sqlst += " N'" & XGrid1.X_NULA(r1, "a_reftur").Replace("'", "''") & "' as a_reftur"
                    ' An "A" stock line goes to Detay_Ekle. Otherwise, a line whose a_reftur is
                    ' SPK or DPK gets its own teklifdet rows copied into stkcdet under the new
                    ' type and id. It is one of the two branches, not both.
                    If SQL_KOS(sqlst) Then
                        If VT_BILGI(KUL.tfrm + "stok", "a_id", "a_reftip", XGrid1.X_NULN(r1, "sid")) = "A" Then
                            Detay_Ekle(XGrid1.X_NULN(r1, "a_tur"), XGrid1.X_NULN(r1, "a_id"), XGrid1.X_NULN(r1, "sira"), XGrid1.X_NULN(r1, "sira"), YENI_ID, YENI_KOD, YENI_KODs, YENI_BNO)
                        ElseIf NULA(XGrid1, r1, "a_reftur") = "SPK" Or NULA(XGrid1, r1, "a_reftur") = "DPK" Then
                            ' The table names are written with fixed prefixes, and the text after
                            ' them is copied from teklifdet rows whose a_tur and a_id are the
                            ' quotation's, and whose a_refsira equals this grid row's sira.
                            ' a_tarih is replaced by the form date, and a_fattur and a_fatid by
                            ' the new document's type and id.
                            sqlst = " INSERT INTO [dbo].[tbl_001_01_stkcdet]"
                            sqlst += " ([a_tur],[a_id],[a_sira],[a_sirano],[a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],"
                            sqlst += " [a_kdv],[a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_bloke],"
                            sqlst += " [a_kesin],[a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5],[a_fattur],[a_fatid],[a_sbrm],"
                            sqlst += " [a_sbrmcrp],[a_sbrmmik],[a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],"
                            sqlst += " [a_barkod],[a_reftur])"
                            sqlst += " "
                            sqlst += "      SELECT " & YENI_ID.ToString & "," & YENI_KOD.ToString & ",a_sira,[a_sirano],N'" & TTAR.TR2UK(TextBox5.Text) & " ' as [a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],[a_kdv],"
                            sqlst += "  [a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_bloke],[a_kesin],"
                            sqlst += "  [a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5]," & YENI_ID.ToString & "," & YENI_KOD.ToString & ",[a_sbrm],[a_sbrmcrp],[a_sbrmmik],"
                            sqlst += "  [a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],[a_barkod],[a_reftur] "
                            sqlst += "  FROM tbl_001_teklifdet where a_tur=" & FTUR.Tag.ToString & " and a_id=" & K_ID.Text & " and a_refsira=" & NULN(XGrid1, r1, "sira").ToString
                            ' The prefix replacements run in this order on purpose. "tbl_001_01_"
                            ' is swapped for KUL.tper first. If "tbl_001_" ran first, it would
                            ' also match the start of "tbl_001_01_stkcdet" and leave "01_stkcdet"
                            ' after KUL.tfrm.
                            SQL_KOS(sqlst.Replace("tbl_001_01_", KUL.tper).Replace("tbl_001_", KUL.tfrm))
                        End If
                    End If
atla302:
                Next
                ' The sales invoice branch finishes the same way as the purchase one: adjust the
                ' document number, tell the user which document to approve, call stok_fisi again,
                ' and return.
                X_Belge_No_Duzelt(YENI_ID, 0)
                If YENI_ID = 11 Then SORU("Dikkat!!!", " " & YENI_BNO & Sozlukde_Bul(" Belge Nolu Toptan Satış Faturası oluşturuldu.Lütfen Satış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                If YENI_ID = 70 Then SORU("Dikkat!!!", " " & YENI_BNO & Sozlukde_Bul(" Belge Nolu Satış Fişi oluşturuldu.Lütfen Satış Faturalarından belgeyi onaylayınız.", L_LISAN), "T")
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
                Exit Sub
            End If
        End If

        ' Received-order branch. The id comes from TSAY.MAX_FIS_SIP, and rows go to sipmas and
        ' sipdet. No document number is allocated, so a_bno is taken straight from TextBox8.
        If YENI_ID = 33 Then 'E ALINAN SİPARİŞ
            YENI_KOD = TSAY.MAX_FIS_SIP(YENI_ID, 1, "")
            YENI_KODs = YENI_KOD
            If YENI_KODs.Length < 10 Then YENI_KODs = New String("0", 10 - YENI_KODs.Length) & YENI_KODs
            sqlst = ""
            sqlst = "INSERT INTO " & KUL.tper & "sipmas"
            sqlst += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
            sqlst += " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_is_odesek, a_is_sevsek, a_is_ambsek, a_is_naksek, "
            sqlst += " a_cyansit, a_syansit, a_sube_id, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_did, a_dtut, a_dkur) "
            sqlst += " Select "
            sqlst += " " & YENI_ID & " as a_tur,"
            sqlst += " " & YENI_KOD & " as a_id,"
            sqlst += " N'" & YENI_KODs & "' as a_kod,"
            sqlst += " N'" & TextBox8.Text.Replace("'", "''") & "' as a_bno,"
            sqlst += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
            ' Orders also carry a_teslim, read from TextBox3 through TTAR.TR2UK, in the header and
            ' in every detail row.
            sqlst += " N'" & TTAR.TR2UK(TextBox3.Text) & "' as a_teslim,"
            sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
            sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            sqlst += " " & Val(V_SIL(L_GISKTOP.Text)) & " as a_giskonto,"
            sqlst += " " & Val(V_SIL(L_KISKTOP.Text)) & " as a_isktop,"
            sqlst += " " & Val(V_SIL(L_KDVTOP.Text)) & " as a_kdvtop,"
            sqlst += " " & Val(V_SIL(L_GNLTOP.Text)) & " as a_tuttop,"
            sqlst += " " & Val(KUL.KOD) & " as a_cuser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_cdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_ctime,"
            sqlst += " " & Val(KUL.KOD) & " as a_muser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_mdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_mtime,"
            sqlst += " 0 as a_bloke,"
            sqlst += " 0 as a_kesin,"
            ' In these four text fields a single quote is replaced by a space instead of being
            ' doubled, so a typed quote does not survive into the stored value.
            sqlst += " N'" & TextBox16.Text.Replace("'", " ") & "' as a_is_odesek,"
            sqlst += " N'" & TextBox17.Text.Replace("'", " ") & "' as a_is_sevsek,"
            sqlst += " N'" & TextBox18.Text.Replace("'", " ") & "' as a_is_ambsek,"
            sqlst += " N'" & TextBox21.Text.Replace("'", " ") & "' as a_is_naksek, "
            ' Both a_cyansit and a_syansit start as "H" on a new order.
            sqlst += " N'" & "H" & "' as a_cyansit, "
            sqlst += " N'" & "H" & "' as a_syansit, "
            sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
            sqlst += " N'" & TextBox25.Text.Replace("'", "''") & "' as a_fcari,"
            sqlst += " N'" & TextBox24.Text.Replace("'", "''") & "' as a_fadres1,"
            sqlst += " N'" & TextBox23.Text.Replace("'", "''") & "' as a_fadres2,"
            sqlst += " N'" & TextBox22.Text.Replace("'", "''") & "' as a_fvno,"
            sqlst += " N'" & TextBox13.Text.Replace("'", "''") & "' as a_fvda,"
            sqlst += " " & Val(ComboBox23.SelectedValue) & " as a_did , "
            sqlst += " " & Val(V_SIL(Label70.Text)) & "as  a_dtut, "
            sqlst += " " & Tsayi1.D_Deger & " as a_dkur "
            ' SQL_KOS is called here with a second argument of False, unlike the single-argument
            ' calls in the invoice branches.
            If SQL_KOS(sqlst, False) = True Then
                For r1 = 0 To XGrid1.Rows.Count - 1
                    If NULD(XGrid1, r1, "skalan") <= 0 Then GoTo atla303
                    sqlst = ""
                    sqlst = "INSERT INTO " & KUL.tper & "sipdet"
                    sqlst += " ("
                    sqlst += " a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, "
                    sqlst += " a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, A_ACK, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                    sqlst += " a_did, a_dtut, a_dkur,"
                    sqlst += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id , a_gsisko, a_reftur"
                    sqlst += " ) "
                    sqlst += " Select "
                    sqlst += " " & YENI_ID & " as a_tur,"
                    sqlst += " " & YENI_KOD & " as a_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sira") & " as a_sira,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sirano") & " as a_sirano,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox3.Text) & "' as a_teslim,"
                    sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sid") & " as a_stok_id,"
                    sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skalan") & " as a_mik,"
                    ' A new order line starts with a_kapamik 0. a_tel is written as an empty
                    ' string, a_atar as the document date and a_durum as a single space.
                    sqlst += " " & 0 & " as a_kapamik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sfiyat") & " as a_brmfiy,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skdvo") & " as a_kdv,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_kdv") & " as a_kdvtut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko") & " as a_isk,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko1") & " as a_isk1,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko2") & " as a_isk2,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko3") & " as a_isk3,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko4") & " as a_isk4,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko5") & " as a_isk5,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_isk") & " as a_isktut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_top") & " as a_tutar,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sack").Replace("'", "''") & "' as a_ack,"
                    sqlst += " N'" & "" & "' as a_tel,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_atar,"
                    sqlst += " N'" & " " & "' as a_durum,"
                    sqlst += " 0 as a_bloke,"
                    sqlst += " 0 as a_kesin,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovtur") & " as a_did,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovtut") & " as a_dtut,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovkur") & " as a_dkur,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmcarp") & " as a_sbrmcrp,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmmik") & " as a_sbrmmik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmfiy") & " as a_sbrmfiy, "
                    sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                    sqlst += " " & XGrid1.X_NULD(r1, "a_gsisko") & " as a_gsisko, "
                    sqlst += " N'" & XGrid1.X_NULA(r1, "a_reftur").Replace("'", "''") & "' as a_reftur"
                    If SQL_KOS(sqlst, False) = True Then
                        ' Only orders record a link back to the quotation line. The call receives
                        ' the quotation's type and id, the line's sira as both the source and the
                        ' new line number, the new order's type and id, and the skalan quantity
                        ' just written.
                        Teklif_Baglanti_Ekle(Val(FTUR.Tag), Val(K_ID.Text), NULN(XGrid1, r1, "sira"), YENI_ID, YENI_KOD, NULN(XGrid1, r1, "sira"), XGrid1.X_NULD(r1, "skalan"))
                        If VT_BILGI(KUL.tfrm + "stok", "a_id", "a_reftip", XGrid1.X_NULN(r1, "sid")) = "A" Then
                            ' For orders, Detay_Ekle receives TextBox8.Text as the document
                            ' number, because this branch never sets YENI_BNO.
                            Detay_Ekle(XGrid1.X_NULN(r1, "a_tur"), XGrid1.X_NULN(r1, "a_id"), XGrid1.X_NULN(r1, "sira"), XGrid1.X_NULN(r1, "sira"), YENI_ID, YENI_KOD, YENI_KODs, TextBox8.Text)
                        ElseIf NULA(XGrid1, r1, "a_reftur") = "SPK" Or NULA(XGrid1, r1, "a_reftur") = "DPK" Then
                            ' SPK/DPK lines are copied from teklifdet into sipdet, matched on
                            ' a_refsira. This column list has no a_fattur or a_fatid. The same
                            ' prefix replacement order applies as in the sales branch.
                            sqlst = " INSERT INTO [dbo].[tbl_001_01_sipdet]"
                            sqlst += " ([a_tur],[a_id],[a_sira],[a_sirano],[a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],"
                            sqlst += " [a_kdv],[a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_bloke],"
                            sqlst += " [a_kesin],[a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5],[a_sbrm],"
                            sqlst += " [a_sbrmcrp],[a_sbrmmik],[a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],"
                            sqlst += " [a_barkod],[a_reftur])"
                            sqlst += " "
                            sqlst += "      SELECT " & YENI_ID.ToString & "," & YENI_KOD.ToString & ",a_sira,[a_sirano],N'" & TTAR.TR2UK(TextBox5.Text) & " ' as [a_tarih],[a_cari_id],[a_stok_id],[a_ambar_id],[a_mik],[a_brmfiy],[a_kdv],"
                            sqlst += "  [a_kdvtut],[a_isk],[a_isk1],[a_isk2],[a_isktut],[a_tutar],[a_ack],[a_durum],[a_perid],[a_bloke],[a_kesin],"
                            sqlst += "  [a_did],[a_dtut],[a_dkur],[a_indirim],[a_isk3],[a_isk4],[a_isk5],[a_sbrm],[a_sbrmcrp],[a_sbrmmik],"
                            sqlst += "  [a_sbrmfiy],[a_gsisko],[a_gsiskt],[a_refsira],[a_sube_id],[a_asorti_id],[a_asorti_mik],[a_barkod],[a_reftur] "
                            sqlst += "  FROM tbl_001_teklifdet where a_tur=" & FTUR.Tag.ToString & " and a_id=" & K_ID.Text & " and a_refsira=" & NULN(XGrid1, r1, "sira").ToString
                            SQL_KOS(sqlst.Replace("tbl_001_01_", KUL.tper).Replace("tbl_001_", KUL.tfrm))
                        End If
                    End If
atla303:
                Next
                ' The message shows the padded id YENI_KODs because no document number was
                ' allocated. X_Belge_No_Duzelt is not called in the order branches.
                SORU("Dikkat!!!", " " & YENI_KODs & Sozlukde_Bul(" İşlem Nolu Alınan Sipariş oluşturuldu. Lütfen Sipariş Ekranında belgeyi onaylayınız.", L_LISAN), "T")
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
                Exit Sub
            End If
        End If

        ' Given-order branch. Its header and detail statements match the received-order branch,
        ' with two differences: YENI_ID is 34, and there is no SPK/DPK copy step. Only "A" stock
        ' lines get Detay_Ekle after Teklif_Baglanti_Ekle.
        If YENI_ID = 34 Then 'B VERİLEN SİPARİŞ
            YENI_KOD = TSAY.MAX_FIS_SIP(YENI_ID, 1, "")
            YENI_KODs = YENI_KOD
            If YENI_KODs.Length < 10 Then YENI_KODs = New String("0", 10 - YENI_KODs.Length) & YENI_KODs
            sqlst = ""
            sqlst = "INSERT INTO " & KUL.tper & "sipmas"
            sqlst += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
            sqlst += " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_is_odesek, a_is_sevsek, a_is_ambsek, a_is_naksek,"
            sqlst += " a_cyansit, a_syansit, a_sube_id, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_did, a_dtut, a_dkur ) "
            sqlst += " Select "
            sqlst += " " & YENI_ID & " as a_tur,"
            sqlst += " " & YENI_KOD & " as a_id,"
            sqlst += " N'" & YENI_KODs & "' as a_kod,"
            sqlst += " N'" & TextBox8.Text.Replace("'", "''") & "' as a_bno,"
            sqlst += " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
            sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
            sqlst += " N'" & TTAR.TR2UK(TextBox3.Text) & "' as a_teslim,"
            sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
            sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
            sqlst += " " & Val(V_SIL(L_GISKTOP.Text)) & " as a_giskonto,"
            sqlst += " " & Val(V_SIL(L_KISKTOP.Text)) & " as a_isktop,"
            sqlst += " " & Val(V_SIL(L_KDVTOP.Text)) & " as a_kdvtop,"
            sqlst += " " & Val(V_SIL(L_GNLTOP.Text)) & " as a_tuttop,"
            sqlst += " " & Val(KUL.KOD) & " as a_cuser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_cdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_ctime,"
            sqlst += " " & Val(KUL.KOD) & " as a_muser,"
            sqlst += " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_mdate,"
            sqlst += " N'" & Now.ToShortTimeString & "' as a_mtime,"
            sqlst += " 0 as a_bloke,"
            sqlst += " 0 as a_kesin,"
            sqlst += " N'" & TextBox16.Text.Replace("'", " ") & "' as a_is_odesek,"
            sqlst += " N'" & TextBox17.Text.Replace("'", " ") & "' as a_is_sevsek,"
            sqlst += " N'" & TextBox18.Text.Replace("'", " ") & "' as a_is_ambsek,"
            sqlst += " N'" & TextBox21.Text.Replace("'", " ") & "' as a_is_naksek, "
            sqlst += " N'" & "H" & "' as a_cyansit, "
            sqlst += " N'" & "H" & "' as a_syansit, "
            sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
            sqlst += " N'" & TextBox25.Text.Replace("'", "''") & "' as a_fcari,"
            sqlst += " N'" & TextBox24.Text.Replace("'", "''") & "' as a_fadres1,"
            sqlst += " N'" & TextBox23.Text.Replace("'", "''") & "' as a_fadres2,"
            sqlst += " N'" & TextBox22.Text.Replace("'", "''") & "' as a_fvno,"
            sqlst += " N'" & TextBox13.Text.Replace("'", "''") & "' as a_fvda,"
            sqlst += " " & Val(ComboBox23.SelectedValue) & " as a_did , "
            sqlst += " " & Val(V_SIL(Label70.Text)) & "as  a_dtut, "
            sqlst += " " & Tsayi1.D_Deger & " as a_dkur "
            ' As in the other branches, a header insert that does not return True skips the whole
            ' detail loop and the final message.
            If SQL_KOS(sqlst, False) = True Then
                For r1 = 0 To XGrid1.Rows.Count - 1
                    If NULD(XGrid1, r1, "skalan") <= 0 Then GoTo atla304
                    sqlst = ""
                    sqlst = "INSERT INTO " & KUL.tper & "sipdet"
                    sqlst += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, "
                    sqlst += " a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, A_ACK, a_tel, a_atar, a_durum, a_bloke, a_kesin, "
                    sqlst += " a_did, a_dtut, a_dkur,"
                    sqlst += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id , a_gsisko,a_reftur"
                    sqlst += " )"
                    sqlst += " Select "
                    sqlst += " " & YENI_ID & " as a_tur,"
                    sqlst += " " & YENI_KOD & " as a_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sira") & " as a_sira,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sirano") & " as a_sirano,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox3.Text) & "' as a_teslim,"
                    sqlst += " " & Val(TextBox19.Tag) & " as a_cari_id,"
                    sqlst += " " & XGrid1.X_NULN(r1, "sid") & " as a_stok_id,"
                    sqlst += " " & Val(TextBox12.Tag) & " as a_ambar_id,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skalan") & " as a_mik,"
                    sqlst += " " & 0 & " as a_kapamik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sfiyat") & " as a_brmfiy,"
                    sqlst += " " & XGrid1.X_NULD(r1, "skdvo") & " as a_kdv,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_kdv") & " as a_kdvtut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko") & " as a_isk,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko1") & " as a_isk1,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko2") & " as a_isk2,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko3") & " as a_isk3,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko4") & " as a_isk4,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sisko5") & " as a_isk5,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_isk") & " as a_isktut,"
                    sqlst += " " & XGrid1.X_NULD(r1, "tut_top") & " as a_tutar,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sack").Replace("'", "''") & "' as a_ack,"
                    sqlst += " N'" & "" & "' as a_tel,"
                    sqlst += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_atar,"
                    sqlst += " N'" & " " & "' as a_durum,"
                    sqlst += " 0 as a_bloke,"
                    sqlst += " 0 as a_kesin,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovtur") & " as a_did,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovtut") & " as a_dtut,"
                    sqlst += " " & NULD(XGrid1, r1, "sdovkur") & " as a_dkur,"
                    sqlst += " N'" & XGrid1.X_NULA(r1, "sabirim").Replace("'", "''") & "' as a_sbrm,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmcarp") & " as a_sbrmcrp,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmmik") & " as a_sbrmmik,"
                    sqlst += " " & XGrid1.X_NULD(r1, "sbrmfiy") & " as a_sbrmfiy, "
                    sqlst += " " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id ,"
                    sqlst += " " & XGrid1.X_NULD(r1, "a_gsisko") & " as a_gsisko, "
                    sqlst += " N'" & XGrid1.X_NULA(r1, "a_reftur").Replace("'", "''") & "' as a_reftur"
                    If SQL_KOS(sqlst, False) = True Then
                        ' Each successfully inserted order line is linked back to its quotation
                        ' line with the quantity that was still open.
                        Teklif_Baglanti_Ekle(Val(FTUR.Tag), Val(K_ID.Text), NULN(XGrid1, r1, "sira"), YENI_ID, YENI_KOD, NULN(XGrid1, r1, "sira"), XGrid1.X_NULD(r1, "skalan"))
                        If VT_BILGI(KUL.tfrm + "stok", "a_id", "a_reftip", XGrid1.X_NULN(r1, "sid")) = "A" Then
                            Detay_Ekle(XGrid1.X_NULN(r1, "a_tur"), XGrid1.X_NULN(r1, "a_id"), XGrid1.X_NULN(r1, "sira"), XGrid1.X_NULN(r1, "sira"), YENI_ID, YENI_KOD, YENI_KODs, TextBox8.Text)
                        End If
                    End If
atla304:
                Next
                ' After the loop the user is asked to approve the order from the order screen, and
                ' stok_fisi is called again with the quotation's type and id before returning.
                SORU("Dikkat!!!", " " & YENI_KODs & Sozlukde_Bul(" İşlem Nolu Verilen Sipariş oluşturuldu. Lütfen Sipariş Ekranında belgeyi onaylayınız.", L_LISAN), "T")
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
                Exit Sub
            Else
            End If
        Else
        End If
    End Sub


End Class
