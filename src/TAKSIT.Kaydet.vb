' Saves the installment plan shown in XGrid1 to the database when B_KAYIT is clicked. The handler
' first checks the TN_Pesin amount and its ComboBox2 source, rejects an empty grid or any row with
' a zero a_borcu, and asks for confirmation when the totals do not balance. It then upserts the
' caritaksit header and copies L_ORT_VTAR onto the master table that FTUR.Tag selects, and only
' after that rewrites the unpaid takdet rows. When L_Odeme_Top is nonzero it only renumbers unpaid
' rows after the kept paid ones and stops; otherwise it rebuilds the rows, creates or corrects the
' TVF- dekont for L_Vade_Farki, and replaces the TPK- dekont and its faturakapat links for
' TN_Pesin. Every record is keyed by FTUR.Tag and K_ID.Tag, and Label3.Tag or Label3.Text gives
' the cari.
Partial Public Class TAKSIT
    Inherits System.Windows.Forms.Form


    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click

        ' KOMUT is reused for every SQL statement. Each block builds it from scratch, either with
        ' an explicit reset or by a plain assignment on its first line.
        Dim KOMUT As String = ""
        ' TK is both the grid row index and, after the first loop, the proof that the grid had
        ' rows. Once the loop ends, TK equals XGrid1.RowCount.
        Dim TK As Integer = 0
        ' TSIRA is the a_sira value given to the next takdet row that is inserted.
        Dim TSIRA As Long = 0


        Dim TER As New eyaz.eyazdll4.TERS_ISLEM
        Dim DT As New DataTable
        Dim DT_TAKSIT_PLAN As New DataTable
        Dim DT_FAC As New DataTable
        ' E_B is not read anywhere in this handler.
        Dim E_B As Long = 0


        ' The TN_Pesin checks run only when an amount is entered. Index 0 means no source was
        ' picked, index 1 needs a kasa in L_BanKas.Tag and index 2 needs a banka there. Because of
        ' this guard, the later Case 0 branch never runs with a nonzero TN_Pesin.
        If TN_Pesin.D_Deger <> 0 Then
            Select Case ComboBox2.SelectedIndex
                Case 0
                    eyaz.eyazdll4.MKUTU("Peşinat Türü Belirtilmemiş", "T", "Uyarı")
                    ComboBox2.Focus()
                    Exit Sub
                Case 1
                    If Val(L_BanKas.Tag) = 0 Then
                        eyaz.eyazdll4.MKUTU("Peşinat Kasası Belirtilmemiş", "T", "Uyarı")
                        BT_Bul.Focus()
                        Exit Sub
                    End If
                Case 2
                    If Val(L_BanKas.Tag) = 0 Then
                        eyaz.eyazdll4.MKUTU("Peşinat Bankası Belirtilmemiş", "T", "Uyarı")
                        BT_Bul.Focus()
                        Exit Sub
                    End If
            End Select
        End If

        ' Any grid row whose a_borcu is 0 stops the save before anything is written. The user is
        ' sent back to TN_TakSay to rebuild the plan.
        For TK = 0 To XGrid1.RowCount - 1
            If XGrid1.X_NULD(TK, "a_borcu") = 0 Then
                eyaz.eyazdll4.SORU("Uyarı", "Taksit tutarı 0 olan satırlar var. Planı tekrar kontrol ediniz.", "T")
                TN_TakSay.Focus()
                Exit Sub
            End If
        Next

        ' After the loop, TK holds RowCount, so it is still 0 only when the grid has no rows at
        ' all. A grid with 4 valid rows leaves TK at 4 and passes this check.
        If TK = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Taksit Oluşturulmamış.Kayıt Yapılamaz.", "T")
            TN_TakSay.Focus()
            Exit Sub
        End If


        ' Checks that debt total minus TN_Pesin plus vade farkı equals the installment total. For
        ' example, 1000 - 200 + 50 = 850 must match L_Tak_Top. Each label's text goes through
        ' V_SIL before Val. A mismatch is only a warning: answering XL_Hayir aborts, and any other
        ' answer continues the save.
        If Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) - TN_Pesin.D_Deger + Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text)) <> Val(eyaz.eyazdll4.V_SIL(L_Tak_Top.Text)) Then
            If eyaz.eyazdll4.SORU("Dikkat", "Taksit Toplamı ile Toplamları dengesiz. Kaydı Bu şekilde Saklamak İstiyor musunuz ?", "HE") = eyaz.eyazdll4.XL_Hayir Then
                TN_TakSay.Focus()
                Exit Sub
            End If
        End If

        ' Forces the installment count text to "1" when L_Deger reads 0, before that count is used
        ' as the divisor for a_taktut below.
        If TN_TakSay.L_Deger() = 0 Then TN_TakSay.TextBox1.Text = "1"

        '*********************************************************************************************
        '**      CARITAKSIT TABLOSU KONTROL
        '*********************************************************************************************
        KOMUT = "SELECT   a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
        ' The caritaksit table lives under the KUL.tfrm prefix, while takdet, nakitgc and the
        ' master tables below use KUL.tper.
        KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tfrm & "caritaksit"
        KOMUT = KOMUT & " WHERE (a_cari_id = " & Val(Label3.Tag) & ") AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
        DT = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
        ' This is an upsert keyed on cari, FTUR.Tag and K_ID.Tag. With no matching row it inserts,
        ' otherwise it updates the same row, so saving again never creates a second header.
        If DT.Rows.Count = 0 Then
            'kayıt yeni yapılacaksa 
            KOMUT = ""
            KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "caritaksit (a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut)"
            KOMUT = KOMUT & " VALUES "
            KOMUT = KOMUT & " ( "
            KOMUT = KOMUT & " " & Val(Label3.Tag) & ", "
            KOMUT = KOMUT & " " & Val(FTUR.Tag) & ", "
            KOMUT = KOMUT & " " & Val(K_ID.Tag) & ", "
            KOMUT = KOMUT & " N'" & TbTarih1.TarihUk & "', "
            KOMUT = KOMUT & " " & Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) & ", "
            KOMUT = KOMUT & " " & TN_TakSay.L_Deger() & ", "
            ' a_taktut is the full L_BORC_TOPLAMI divided by the installment count, without
            ' subtracting TN_Pesin. For example, 1200 over 4 installments stores 300.
            KOMUT = KOMUT & " " & Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) / TN_TakSay.L_Deger() & " "
            KOMUT = KOMUT & " ) "
            eyaz.eyazdll4.SQL_KOS(KOMUT, False)
        Else
            'kayıt güncellenecekse 
            KOMUT = ""
            KOMUT = "UPDATE " & eyaz.eyazdll4.KUL.tfrm & "caritaksit "
            KOMUT = KOMUT & " SET "
            KOMUT = KOMUT & " a_tarih  = N'" & TbTarih1.TarihUk & "', "
            KOMUT = KOMUT & " a_tutar  = " & Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) & ", "
            KOMUT = KOMUT & " a_taksay = " & TN_TakSay.L_Deger() & ", "
            ' The update computes a_taktut the same way as the insert, so both paths store
            ' identical header values for the same form state.
            KOMUT = KOMUT & " a_taktut = " & Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) / TN_TakSay.L_Deger() & " "
            KOMUT = KOMUT & " WHERE "
            KOMUT = KOMUT & " a_cari_id = " & Val(Label3.Tag) & " "
            KOMUT = KOMUT & " and a_tur = " & Val(FTUR.Tag) & " "
            KOMUT = KOMUT & " and  a_id = " & Val(K_ID.Tag) & " "
            eyaz.eyazdll4.SQL_KOS(KOMUT, False)
        End If

        '*********************************************************************************************
        '**      FATURA VADE TARİHİ TAKSİT BAŞLANGICI İLE KONTROL VE KAYIT
        '*********************************************************************************************
        Dim gvuruntur As Double = 0
        ' The due date is copied only when L_ORT_VGUN is nonzero and L_ORT_VTAR holds a real date
        ' rather than the "../../...." placeholder.
        If Val(L_ORT_VGUN.Text) <> 0 Then
            If L_ORT_VTAR.Text <> "../../...." Then

                gvuruntur = Val(FTUR.Tag)
                ' FTUR.Tag picks the master table. 33 and 34 write sipmas.a_vadetarihi, 23 and 24
                ' write nakitgc.a_vtarih, and every other value writes a_vadetarihi in stkgmas,
                ' stkcmas and stkhmas.
                If gvuruntur = 33 Or gvuruntur = 34 Then
                    KOMUT = ""
                    KOMUT = "Update " & eyaz.eyazdll4.KUL.tper & "sipmas"
                    ' TTAR.Deger_Oku converts the displayed date text before it is concatenated
                    ' into the SET clause.
                    KOMUT = KOMUT & " SET a_vadetarihi = " & eyaz.eyazdll4.TTAR.Deger_Oku(L_ORT_VTAR.Text) & ""
                    KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)
                ElseIf gvuruntur = 23 Or gvuruntur = 24 Then
                    KOMUT = ""
                    KOMUT = "UPDATE " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                    KOMUT = KOMUT & " SET a_vtarih = " & eyaz.eyazdll4.TTAR.Deger_Oku(L_ORT_VTAR.Text) & ""
                    KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)
                Else
                    ' For the fallback types, all three stk tables are updated with the same
                    ' tur/id filter, so the same date lands in whichever of them holds the record.
                    KOMUT = ""
                    KOMUT = "Update " & eyaz.eyazdll4.KUL.tper & "stkgmas"
                    KOMUT = KOMUT & " SET a_vadetarihi = " & eyaz.eyazdll4.TTAR.Deger_Oku(L_ORT_VTAR.Text) & ""
                    KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)

                    KOMUT = ""
                    KOMUT = "Update " & eyaz.eyazdll4.KUL.tper & "stkcmas"
                    KOMUT = KOMUT & " SET a_vadetarihi = " & eyaz.eyazdll4.TTAR.Deger_Oku(L_ORT_VTAR.Text) & ""
                    KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)

                    KOMUT = ""
                    KOMUT = "Update " & eyaz.eyazdll4.KUL.tper & "stkhmas"
                    KOMUT = KOMUT & " SET a_vadetarihi = " & eyaz.eyazdll4.TTAR.Deger_Oku(L_ORT_VTAR.Text) & ""
                    KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)
                End If
            End If
        End If

        '*********************************************************************************************
        '**      DAHA ÖNCE TAKSİTLİ ÖDEME YAPILMİŞ BİR İŞLEM Mİ SORGULA
        '*********************************************************************************************
        If Val(eyaz.eyazdll4.V_SIL(L_Odeme_Top.Text)) <> 0 Then
            '*********************************************************************************************
            '**      ÖDEME YAPILMAMIŞ TAKSİTLER SİLİNİR, YERİNE YENİLERİ EKLENİR
            '*********************************************************************************************
            KOMUT = ""
            ' When payments already exist, only takdet rows with a_odenen = 0 are deleted. Paid
            ' installments and their a_sira values stay in place.
            KOMUT = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "takdet"
            KOMUT = KOMUT & " WHERE "
            KOMUT = KOMUT & " (a_tur = " & Val(FTUR.Tag) & ") AND "
            KOMUT = KOMUT & " (a_id = " & Val(K_ID.Tag) & ") AND "
            KOMUT = KOMUT & " (a_odenen = " & 0 & ")"
            eyaz.eyazdll4.SQL_KOS(KOMUT)

            KOMUT = ""
            KOMUT = "SELECT MAX(a_sira) AS EB"
            KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "takdet"
            KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
            DT_TAKSIT_PLAN = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
            ' Numbering continues after the highest a_sira left after the delete. For example, if
            ' paid rows 1 and 2 remain, the first new row gets 3, then 4, and so on, because TSIRA
            ' is incremented after each insert.
            TSIRA = eyaz.eyazdll4.NULN(DT_TAKSIT_PLAN, 0, "EB") + 1
            For TK = 0 To XGrid1.RowCount - 1
                ' Only grid rows with a_odenen = 0 are inserted. The paid rows are already stored,
                ' and inserting them again would duplicate them.
                If eyaz.eyazdll4.NULD(XGrid1, TK, "a_odenen") = 0 Then
                    KOMUT = ""
                    KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "takdet"
                    KOMUT = KOMUT & " (a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen, a_kalan, a_otarih, a_vadefark,a_sube_id)"
                    KOMUT = KOMUT & " VALUES("
                    KOMUT = KOMUT & Val(FTUR.Tag) & ", "
                    KOMUT = KOMUT & Val(K_ID.Tag) & ", "
                    KOMUT = KOMUT & TSIRA & ", "
                    KOMUT = KOMUT & Val(Label3.Tag) & ", "
                    ' a_tbtarih comes from TbTarih1 and is converted with TR2UK. Each row's
                    ' a_ttarih is converted the same way and also written as a_otarih.
                    KOMUT = KOMUT & "'" & eyaz.eyazdll4.TTAR.TR2UK(TbTarih1.TextBox1.Text) & "', "
                    KOMUT = KOMUT & Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) & ","
                    KOMUT = KOMUT & TN_Pesin.D_Deger() & ","
                    KOMUT = KOMUT & XGrid1.X_NULN(TK, "a_gun") & ","
                    KOMUT = KOMUT & "'" & eyaz.eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(TK, "a_ttarih")) & "',"
                    KOMUT = KOMUT & XGrid1.X_NULD(TK, "a_borcu") & ","
                    ' A new row starts with a_odenen = 0 and a_kalan equal to a_borcu, so the
                    ' whole installment is still open.
                    KOMUT = KOMUT & 0 & ","
                    KOMUT = KOMUT & XGrid1.X_NULD(TK, "a_borcu") & ","
                    KOMUT = KOMUT & "'" & eyaz.eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(TK, "a_ttarih")) & "',"
                    KOMUT = KOMUT & Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text)) & ","
                    ' When LBL_SUBEID evaluates to 0, a_sube_id is stored as NULL instead of 0.
                    If Val(LBL_SUBEID.Text) <> 0 Then
                        KOMUT = KOMUT & " " & Val(LBL_SUBEID.Text) & ")"
                    Else
                        KOMUT = KOMUT & " NULL)"
                    End If
                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)
                    TSIRA = TSIRA + 1
                End If
            Next
            ' The revision path ends here. The final success message, the vade farkı dekont and
            ' the TPK- dekont steps are all skipped when payments exist.
            eyaz.eyazdll4.SORU("Bilgi", "Eski Taksitli ödeme planı revize edildi", "T")
            TN_TakSay.Focus()
            Exit Sub
        End If


        '*********************************************************************************************
        '**      YENİ TAKSİT PLANI OLUŞTURMA
        '*********************************************************************************************
        KOMUT = ""
        ' This is the same unpaid-only delete as above. Rows with a_odenen nonzero survive even on
        ' this path, and the insert loop numbers after them.
        KOMUT = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "takdet"
        KOMUT = KOMUT & " WHERE "
        KOMUT = KOMUT & " (a_tur = " & Val(FTUR.Tag) & ") AND "
        KOMUT = KOMUT & " (a_id = " & Val(K_ID.Tag) & ") AND "
        KOMUT = KOMUT & " (a_odenen = " & 0 & ")"
        eyaz.eyazdll4.SQL_KOS(KOMUT)
        For TK = 0 To XGrid1.RowCount - 1
            'en yüksek hane bulma (sıra)
            KOMUT = ""
            ' Unlike the revision path, MAX(a_sira) is queried again for every row. This picks up
            ' the row inserted in the previous pass, so the numbers run on without gaps.
            KOMUT = "SELECT MAX(a_sira) AS EB"
            KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "takdet"
            KOMUT = KOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
            DT_TAKSIT_PLAN = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
            TSIRA = eyaz.eyazdll4.NULN(DT_TAKSIT_PLAN, 0, "EB") + 1
            KOMUT = ""
            KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "takdet"
            KOMUT = KOMUT & " (a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen, a_kalan, a_otarih, a_vadefark,a_sube_id)"
            KOMUT = KOMUT & " VALUES("
            KOMUT = KOMUT & Val(FTUR.Tag) & ", "
            KOMUT = KOMUT & Val(K_ID.Tag) & ", "
            KOMUT = KOMUT & TSIRA & ", "
            KOMUT = KOMUT & Val(Label3.Tag) & ", "
            KOMUT = KOMUT & "'" & eyaz.eyazdll4.TTAR.TR2UK(TbTarih1.TextBox1.Text) & "', "
            KOMUT = KOMUT & Val(eyaz.eyazdll4.V_SIL(L_BORC_TOPLAMI.Text)) & ","
            KOMUT = KOMUT & TN_Pesin.D_Deger() & ","
            KOMUT = KOMUT & XGrid1.X_NULN(TK, "a_gun") & ","
            KOMUT = KOMUT & "'" & eyaz.eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(TK, "a_ttarih")) & "',"
            KOMUT = KOMUT & XGrid1.X_NULD(TK, "a_borcu") & ","
            KOMUT = KOMUT & 0 & ","
            KOMUT = KOMUT & XGrid1.X_NULD(TK, "a_borcu") & ","
            KOMUT = KOMUT & "'" & eyaz.eyazdll4.TTAR.TR2UK(XGrid1.X_NULA(TK, "a_ttarih")) & "',"
            KOMUT = KOMUT & Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text)) & ","
            If Val(LBL_SUBEID.Text) <> 0 Then
                KOMUT = KOMUT & " " & Val(LBL_SUBEID.Text) & ")"
            Else
                KOMUT = KOMUT & " NULL)"
            End If
            eyaz.eyazdll4.SQL_KOS(KOMUT, False)
        Next


        '*********************************************************************************************
        '**     ESKİDEN BULUNAN, AMA O DA DÜZELTME İŞLEMİ GÖRMÜŞ MÜDÜR SORGULAMA
        '*********************************************************************************************
        If Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text)) <> 0 Or Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Tag & "")) <> 0 Then
            If Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text)) <> Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Tag & "")) Then
                '*********************************************************************************************
                '**     TABLOMUZDA BULUNAN VERİYİ SORGULAYIP GÖRÜYORUZ
                '*********************************************************************************************
                KOMUT = "SELECT     a_tur, a_id, a_yer, a_yertur, a_yerid"
                KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                ' The dekont is found by its a_yer key "TVF-<FTUR.Tag>/<K_ID.Tag>", for example
                ' "TVF-11/500", restricted to a_tur 24. This is the same string assigned to
                ' V08_IslemYeri below, which is what links the two.
                KOMUT = KOMUT & " WHERE (a_yer = N'TVF-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag) & "') AND (a_tur = 24)"
                DT_FAC = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
                'dekont oluşturma
                Dim FCB As New eyaz.XCari.XCari_Hesap_Dekontlari

                ' Dekont_Bul receives a_tur and a_id from the first matching nakitgc row. A hit
                ' leads to Dekont_Duzelt on that row, and a miss leads to Dekont_Ekle(24).
                If FCB.Dekont_Bul(eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur"), eyaz.eyazdll4.NULN(DT_FAC, 0, "a_id")) Then


                    ' The cari id is resolved by passing Label3.Text and the a_kod/a_id fields of
                    ' the KUL.tfrm cari table to VT_BILGI.
                    FCB.V01_Cari_Id = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm + "cari", "a_kod", "a_id", Label3.Text)
                    FCB.V02_IslemNosu = ""
                    FCB.V03_BelgeNosu = ""
                    FCB.V04_RefId = 0
                    FCB.V05_Tarihi = TbTarih1.TextBox1.Text
                    FCB.V06_Aciklama = Label3.Text & " Nolu Müşterinin," & K_ID.Text & " İşlem Nolu," & BELGENO & " Belge Nolu," & FTUR.Text & "nın Vade Farkı"
                    ' V07_Tutar and V13_Dovtut both receive the vade farkı amount, with V11_Dovid
                    ' 0 and V12_Dovkur 1. The local amount is therefore also used as the currency
                    ' amount.
                    FCB.V07_Tutar = Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text))
                    FCB.V08_IslemYeri = "TVF-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag)
                    FCB.V09_YerTur = 0
                    FCB.V10_YerId = 0
                    FCB.V11_Dovid = 0
                    FCB.V12_Dovkur = 1
                    FCB.V13_Dovtut = Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text))
                    FCB.V14_MasMer = 0
                    FCB.V14_MasYer = 0
                    FCB.V15_SubeId = eyaz.eyazdll4.KUL.ID_SUBE
                    FCB.V16_VadeTarihi = TbTarih1.TextBox1.Text
                    FCB.Dekont_Duzelt(eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur"), eyaz.eyazdll4.NULN(DT_FAC, 0, "a_id"))
                Else

                    ' The insert branch fills exactly the same fields as the correction branch.
                    ' Any change to one should be mirrored in the other.
                    FCB.V01_Cari_Id = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm + "cari", "a_kod", "a_id", Label3.Text)
                    FCB.V02_IslemNosu = ""
                    FCB.V03_BelgeNosu = ""
                    FCB.V04_RefId = 0
                    FCB.V05_Tarihi = TbTarih1.TextBox1.Text
                    FCB.V06_Aciklama = Label3.Text & " Nolu Müşterinin," & K_ID.Text & " İşlem Nolu," & BELGENO & " Belge Nolu," & FTUR.Text & "nın Vade Farkı"
                    FCB.V07_Tutar = Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text))
                    FCB.V08_IslemYeri = "TVF-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag)
                    FCB.V09_YerTur = 0
                    FCB.V10_YerId = 0
                    FCB.V11_Dovid = 0
                    FCB.V12_Dovkur = 1
                    FCB.V13_Dovtut = Val(eyaz.eyazdll4.V_SIL(L_Vade_Farki.Text))
                    FCB.V14_MasMer = 0
                    FCB.V14_MasYer = 0
                    FCB.V15_SubeId = eyaz.eyazdll4.KUL.ID_SUBE
                    FCB.V16_VadeTarihi = TbTarih1.TextBox1.Text
                    FCB.Dekont_Ekle(24)

                End If

                ' Records the posted amount so the next save compares against it. This line is
                ' reached only after one of the two dekont calls.
                L_Vade_Farki.Tag = L_Vade_Farki.Text
            End If
        End If

        '*********************************************************************************************
        '**     PEŞİNAT DEKONTU: ESKİ KAYIT SİLİNİR, YENİSİ OLUŞTURULUR
        '*********************************************************************************************
        If ComboBox2.Enabled Then

            KOMUT = "Select a_tur, a_id, a_tarih, a_kasa_id, a_banka_id"
            KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
            ' Finds an earlier TN_Pesin dekont by a_yer "TPK-<FTUR.Tag>/<K_ID.Tag>" with a_tur 29
            ' or 65. Only the first row returned is acted on.
            KOMUT = KOMUT & " WHERE (a_yer = N'TPK-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag) & "') AND (a_tur IN(29,65))"
            DT_FAC = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
            If DT_FAC.Rows.Count > 0 Then
                'eğer daha önce kayıt varsa
                If eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur") = 29 Then
                    Dim tkasa As New eyaz.XKasa_Dekontlari
                    tkasa.Dekont_Sil(eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur"), eyaz.eyazdll4.NULN(DT_FAC, 0, "a_id"))
                End If
                If eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur") = 65 Then
                    Dim tbanka As New eyaz.XBanka_Dekontlari
                    tbanka.Dekont_Sil(eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur"), eyaz.eyazdll4.NULN(DT_FAC, 0, "a_id"))
                End If

                'faturakapat tablosundaki varsa doğal ödeme kaydını da sil
                KOMUT = ""
                ' Removes faturakapat rows whose a_etur/a_eid point at the old dekont, so no link
                ' survives to a deleted dekont.
                KOMUT = "DELETE FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
                KOMUT = KOMUT & " WHERE (a_etur = " & eyaz.eyazdll4.NULN(DT_FAC, 0, "a_tur") & ") AND (a_eid = " & eyaz.eyazdll4.NULN(DT_FAC, 0, "a_id") & ") "
                eyaz.eyazdll4.SQL_KOS(KOMUT, False)

            End If

            ' A new dekont is created only when TN_Pesin is nonzero. A zero amount therefore just
            ' clears the old one.
            If TN_Pesin.D_Deger <> 0 Then
                Select Case ComboBox2.SelectedIndex
                    Case 0
                    Case 1  'kasadan tahsil edilirse
                        '-Kasa Dekontu Oluştur
                        Dim TYER1 As New eyaz.XKasa_Dekontlari
                        Dim DKN_NO As Long = 0

                        TYER1.V01_Cari_Id = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_kod", "a_id", Label3.Text)
                        TYER1.V01_Kasa_Id = Val(L_BanKas.Tag)
                        TYER1.V02_IslemNosu = ""
                        TYER1.V03_BelgeNosu = ""
                        TYER1.V04_RefId = 0
                        TYER1.V05_Tarihi = TbTarih2.TextBox1.Text
                        TYER1.V06_Aciklama = Label3.Text & " " & Label5.Text & " " & TbTarih2.TextBox1.Text & " Başlangıç Tarihli Taksidin Peşinat Ödemesi"
                        TYER1.V07_Tutar = TN_Pesin.D_Deger()
                        TYER1.V08_IslemYeri = "TPK-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag)
                        TYER1.V09_YerTur = 0
                        TYER1.V10_YerId = 0
                        TYER1.V11_Dovid = 0
                        TYER1.V12_Dovkur = 1
                        TYER1.V13_Dovtut = TN_Pesin.D_Deger()
                        TYER1.V14_MasMer = 0
                        TYER1.V14_MasYer = 0
                        TYER1.V15_SubeId = eyaz.eyazdll4.KUL.ID_SUBE
                        ' Dekont_Ekle(29) returns the new dekont number. A result of 0 is treated
                        ' as failure and skips the faturakapat link.
                        DKN_NO = TYER1.Dekont_Ekle(29)
                        If DKN_NO <> 0 Then

                            ' Only FTUR.Tag values 10, 11, 14, 15, 16, 70 and 75 get a faturakapat
                            ' row. Other types keep the dekont without a link.
                            Select Case Val(FTUR.Tag)
                                Case 10, 11, 14, 15, 16, 70, 75
                                    Dim DT_FF As New DataTable
                                    Dim FF_SIRA As Long


                                    KOMUT = ""
                                    KOMUT = "SELECT MAX(a_sira) AS EB"
                                    KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
                                    KOMUT = KOMUT & " WHERE(a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Tag) & ")"
                                    DT_FF = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
                                    ' The link's a_sira is the highest a_sira for this ftur/fid
                                    ' plus one, continuing the existing sequence.
                                    FF_SIRA = eyaz.eyazdll4.NULN(DT_FF, 0, "EB") + 1

                                    KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
                                    KOMUT = KOMUT & " VALUES "
                                    KOMUT = KOMUT & " ( "
                                    KOMUT = KOMUT & " " & Val(FTUR.Tag) & ", "
                                    KOMUT = KOMUT & " " & Val(K_ID.Tag) & ", "
                                    KOMUT = KOMUT & " " & FF_SIRA & ", "
                                    KOMUT = KOMUT & " N'Kasa Tahsil', "
                                    KOMUT = KOMUT & " " & Val(L_BanKas.Tag) & ", "
                                    KOMUT = KOMUT & " " & 29 & ", "
                                    KOMUT = KOMUT & " " & DKN_NO & ", "
                                    KOMUT = KOMUT & " '" & "', "
                                    KOMUT = KOMUT & " " & 0 & ", "
                                    KOMUT = KOMUT & " " & 0 & ", "
                                    KOMUT = KOMUT & " '" & TbTarih1.TarihUk() & "' , "
                                    ' Single quotes in the label and date text are doubled before
                                    ' being placed inside the N'...' literal, so they remain part
                                    ' of the description.
                                    KOMUT = KOMUT & " N'" & Replace(Label3.Text & " " & Label5.Text & " " & TbTarih2.TextBox1.Text, "'", "''") & " Başlangıç Tarihli Taksidin Peşinat Ödemesi', "
                                    KOMUT = KOMUT & " " & TN_Pesin.D_Deger & " "
                                    KOMUT = KOMUT & " ) "
                                    eyaz.eyazdll4.SQL_KOS(KOMUT, False)
                            End Select
                        End If

                    Case 2  'Bankadan tahsil edilirse ise
                        '-Banka Dekontu Oluştur
                        Dim TYER1 As New eyaz.XBanka_Dekontlari
                        Dim DKN_NO As Long = 0

                        TYER1.V01_Cari_Id = eyaz.eyazdll4.VT_BILGI(eyaz.eyazdll4.KUL.tfrm & "cari", "a_kod", "a_id", Label3.Text)
                        TYER1.V01_Banka_Id = Val(L_BanKas.Tag)
                        TYER1.V02_IslemNosu = ""
                        TYER1.V03_BelgeNosu = ""
                        ' The bank dekont sets V04_RefId to the cari id, whereas the kasa dekont
                        ' uses 0.
                        TYER1.V04_RefId = TYER1.V01_Cari_Id
                        TYER1.V05_Tarihi = TbTarih2.TextBox1.Text
                        TYER1.V06_Aciklama = Label3.Text & " " & Label5.Text & " " & TbTarih2.TextBox1.Text & " Başlangıç Tarihli Taksidin Peşinat Ödemesi"
                        TYER1.V07_Tutar = TN_Pesin.D_Deger()
                        TYER1.V08_IslemYeri = "TPK-" & Val(FTUR.Tag) & "/" & Val(K_ID.Tag)
                        TYER1.V09_YerTur = 0
                        TYER1.V10_YerId = 0
                        TYER1.V11_Dovid = 0
                        TYER1.V12_Dovkur = 1
                        TYER1.V13_Dovtut = TN_Pesin.D_Deger()
                        TYER1.V14_MasMer = 0
                        TYER1.V14_MasYer = 0
                        TYER1.V15_SubeId = eyaz.eyazdll4.KUL.ID_SUBE
                        ' Sets V16_Cekim_Turu to "Tek" and V17_Cekim_Taksit to 1. The same values
                        ' are written to a_cekimturu and a_cekimtaksit of each link below.
                        TYER1.V16_Cekim_Turu = "Tek"
                        TYER1.V17_Cekim_Taksit = 1
                        DKN_NO = TYER1.Dekont_Ekle(65)
                        If DKN_NO <> 0 Then


                            Select Case Val(FTUR.Tag)
                                Case 10, 11, 14, 15, 16, 70, 75
                                    Dim DT_FF As New DataTable
                                    Dim FF_SIRA As Long
                                    Dim DT_TARAF As New DataTable
                                    Dim TRF As Integer = 0


                                    KOMUT = ""     'Tarafını bulur
                                    KOMUT = "SELECT a_tur, a_id, a_mebla"
                                    KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                                    ' Collects the nakitgc rows of type 65 whose a_kkt_mas equals
                                    ' the new dekont number. Each one gets its own faturakapat
                                    ' link.
                                    KOMUT = KOMUT & " WHERE a_tur=65 AND a_kkt_mas=" & DKN_NO & ""
                                    DT_TARAF = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)


                                    ' MAX(a_sira) is queried inside the loop, so two matching rows
                                    ' get consecutive numbers such as 3 and 4.
                                    For TRF = 0 To DT_TARAF.Rows.Count - 1

                                        KOMUT = ""
                                        KOMUT = "SELECT MAX(a_sira) AS EB"
                                        KOMUT = KOMUT & " FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
                                        KOMUT = KOMUT & " WHERE(a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Tag) & ")"
                                        DT_FF = eyaz.eyazdll4.SQL_TABLO(KOMUT, "T", False, False, False)
                                        FF_SIRA = eyaz.eyazdll4.NULN(DT_FF, 0, "EB") + 1

                                        KOMUT = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit)"
                                        KOMUT = KOMUT & " VALUES "
                                        KOMUT = KOMUT & " ( "
                                        KOMUT = KOMUT & " " & Val(FTUR.Tag) & ", "
                                        KOMUT = KOMUT & " " & Val(K_ID.Tag) & ", "
                                        KOMUT = KOMUT & " " & FF_SIRA & ", "
                                        KOMUT = KOMUT & " N'Banka Tahsil', "
                                        KOMUT = KOMUT & " " & Val(L_BanKas.Tag) & ", "
                                        KOMUT = KOMUT & " " & 65 & ", "
                                        KOMUT = KOMUT & " " & eyaz.eyazdll4.NULN(DT_TARAF, TRF, "a_id") & ", "
                                        KOMUT = KOMUT & " '" & "', "
                                        KOMUT = KOMUT & " " & 0 & ", "
                                        KOMUT = KOMUT & " " & 0 & ", "
                                        KOMUT = KOMUT & " '" & TbTarih1.TarihUk() & "' , "
                                        KOMUT = KOMUT & " N'" & Replace(Label3.Text & " " & Label5.Text & " " & TbTarih2.TextBox1.Text, "'", "''") & " Başlangıç Tarihli Taksidin Peşinat Ödemesi', "
                                        ' Here the link amount is each nakitgc row's a_mebla, not
                                        ' TN_Pesin. a_eid is that row's a_id rather than DKN_NO,
                                        ' unlike the kasa case.
                                        KOMUT = KOMUT & " " & eyaz.eyazdll4.NULD(DT_TARAF, TRF, "a_mebla") & ", "
                                        KOMUT = KOMUT & " N'Tek', "
                                        KOMUT = KOMUT & " 1 "
                                        KOMUT = KOMUT & " ) "

                                        eyaz.eyazdll4.SQL_KOS(KOMUT, False)

                                    Next
                            End Select
                        End If

                End Select
            End If

        End If
        ' This success message is reached only on the new-plan path. The revision path exits
        ' earlier with its own message.
        eyaz.eyazdll4.SORU("Bilgi", "Taksitli ödeme planı kaydedildi", "T")
        TN_TakSay.Focus()
        Exit Sub

    End Sub

End Class
