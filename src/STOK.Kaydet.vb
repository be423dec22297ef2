' Saves a stock card from the form's fields into the stock table. It either inserts a new row or
' updates the row whose id is in K_ID, depending on whether KKON shows X_YENI_KAYIT or
' X_ESKI_KAYIT. Before anything is written, the click handler runs a chain of guards: required
' fields, a duplicate-name warning, VAT limits, barcode clashes inside the form and against the
' stock, lot and assortment tables, an optional barcode check, Stok_Zorunlu_Alanlar and a
' floor-price prompt. A failing guard shows a message and leaves through Exit Sub. After the
' guards, the user's add or edit right from tbl_user decides whether the statement is built and
' sent through SQL_KOS. Follow-up calls for ambar entries, barcode prices, sub-stocks and package
' definitions run after that.
Imports DevExpress.Utils.Extensions
Imports System.Runtime.CompilerServices.RuntimeHelpers
Imports Microsoft.VisualBasic.CompilerServices
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing.Imaging
Imports eyaz.eyazdll4

Partial Public Class STOK
    Inherits Form

    ''' <summary>
    ''' The in-form checks run before the database lookups. The tbl_user permission is read only
    ''' after every guard has passed, so a user without add or edit rights still sees validation
    ''' messages before the permission message. Nothing in the guard section writes to the database;
    ''' writing starts only inside the mode branches at the end.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click

        ' STR is reused for every SQL statement and also for the duplicate-name message text. Each
        ' block resets or overwrites it before use, so a leftover value from an earlier block
        ' never leaks into a later statement.
        Dim STR As String = ""    ' SQL satır icin
        ' TMPTBL is replaced by each SQL_TABLO call. The code reads only Rows.Count and, through
        ' NULA, columns of row 0. When several rows match, only the first one is named in a
        ' message.
        Dim TMPTBL As New DataTable
        Dim MSG As String = ""
        ' MXID holds the id returned by TSAY.MAX_Stok(1) for a new row. It is written as a_id and
        ' then passed to stok_ambar, so the stock row and its ambar entries share the same value.
        Dim MXID As Double
        ' ALANLAR holds the INSERT column list. Its order must match, one to one, the SELECT
        ' expressions built after it.
        Dim ALANLAR As String = ""

        ' Required fields are tested after Trim, so a value made only of spaces counts as empty.
        ' The first empty field, in the order code, name, type, main unit, gets focus and the
        ' handler stops.
        If Trim(TextBox1.Text) = "" Then
            Call SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        ElseIf Trim(TextBox2.Text) = "" Then
            Call SORU("Uyarı", "İsim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus()
            Exit Sub
        ElseIf Trim(ComboBox1.Text) = "" Then
            Call SORU("Uyarı", "Stok türü boş bırakamazssınız.", "T")
            ComboBox1.Focus()
            Exit Sub
        ElseIf Trim(TextBox3.Text) = "" Then
            Call SORU("Uyarı", "Stok Ana Birimi Boş Olamaz.", "T")
            TextBox3.Focus()
            Exit Sub
        End If

        STR = ""
        STR = "SELECT a_id, a_adi, a_kod"
        STR = STR & " FROM " & KUL.tfrm & "stok"
        ' The name check skips the row whose a_id equals Val(K_ID.Text), which stops an edited
        ' record from matching itself. For a new record K_ID is empty and Val gives 0, so only a
        ' row with a_id 0 is skipped. The match on a_adi is exact.
        STR = STR & " WHERE (a_id <> " & Val(K_ID.Text) & ") AND (a_adi = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox2.Text) & "')"
        TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
        ' A duplicate name is only a warning. The message shows the first matching stock's code.
        ' Unless SORU returns XL_Hayir, the save continues with focus left on the name box.
        If TMPTBL.Rows.Count > 0 Then
            STR = ""
            STR = STR & "Kodu : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & vbNewLine
            STR = STR & "Adı  : " & TextBox2.Text & vbNewLine & vbNewLine
            STR = STR + "Yukarıdaki stok ile isimleri aynı." & vbNewLine
            STR = STR + "Kayda devam edilsin mi ?"
            If SORU("Uyarı", STR, "HE") = XL_Hayir Then
                TextBox2.Focus()
                Exit Sub
            Else
                TextBox2.Focus()
            End If
        End If

        ' The purchase VAT rate must be numeric and below 100. Or evaluates both sides, which does
        ' no harm because Val returns 0 for non-numeric text. For example, "18" passes, while
        ' "100" and "abc" fail. A negative value such as "-5" passes, since only the upper bound
        ' is tested.
        If Not IsNumeric(TextBox10.Text) Or Val(TextBox10.Text) >= 100 Then
            MKUTU(" Alış Kdv 100 den küçük olmalıdır", "T", "Uyarı") : TextBox10.Focus() : Exit Sub
        End If
        ' The sales VAT rate in TextBox11 follows the same rule. It is checked only after the
        ' purchase rate has passed.
        If Not IsNumeric(TextBox11.Text) Or Val(TextBox11.Text) >= 100 Then
            MKUTU(" Satış Kdv 100 den küçük olmalıdır", "T", "Uyarı") : TextBox11.Focus() : Exit Sub
        End If

        ' stok barkodu ile ek barkodlar aynı seyleri içeremez
        ' asortiler ile ayakit barkod ayni stokta olamaz 

        If Not String.IsNullOrEmpty(TextBox41.Text) AndAlso Trim(TextBox41.Text) = Trim(Tmetin1.Metin.Text) Then
            SORU("Dikkat!!!", "Stok Kayıt Esnasında Barkod Tekrar Edemez!", "T")
            Tmetin1.Focus()
            Tmetin1.Metin.Focus()
            Exit Sub
        End If
        ' Compares the main barcode with the second-unit barcode, and moves focus to the
        ' second-unit field on a clash.
        If Not String.IsNullOrEmpty(TextBox41.Text) AndAlso Trim(TextBox41.Text) = Trim(Tmetin2.Metin.Text) Then
            SORU("Dikkat!!!", "Stok Kayıt Esnasında Barkod Tekrar Edemez!", "T")
            Tmetin2.Focus()
            Tmetin2.Metin.Focus()
            Exit Sub
        End If
        ' Compares the two unit barcodes with each other. On a clash, focus goes to the
        ' second-unit field, not the first.
        If Not String.IsNullOrEmpty(Tmetin1.Metin.Text) AndAlso Trim(Tmetin1.Metin.Text) = Trim(Tmetin2.Metin.Text) Then
            SORU("Dikkat!!!", "Stok Kayıt Esnasında Barkod Tekrar Edemez!", "T")
            Tmetin2.Focus()
            Tmetin2.Metin.Focus()
            Exit Sub
        End If

        ' The main barcode is looked up in three places in turn: other stock rows' a_barkod, lot
        ' names in stoklot joined to their stock, and barcodes in stok_asortimas. A hit in any of
        ' them stops the save. The stock lookup compares only the a_barkod column; the unit
        ' barcode columns are checked in the later blocks, each against its own column.
        If Trim(TextBox41.Text) <> "" Then

            STR = ""
            STR = "Select a_barkod, a_kod"
            STR = STR & " FROM " & KUL.tfrm & "stok"
            ' The row whose a_id equals Val(K_ID.Text) is excluded, so an edited stock can keep
            ' its own barcode. A new record's empty K_ID gives 0 here.
            STR = STR & " WHERE (a_barkod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox41.Text) & "') and a_id <> " & Val(K_ID.Text) & ""
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                ' The message is assembled from Sozlukde_Bul pieces, with L_LISAN around the
                ' clashing stock's code. Focus then returns to the main barcode box.
                SORU("Dikkat!!!", Sozlukde_Bul("Bu Barkod Numarası ", L_LISAN) & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & Sozlukde_Bul(" Nolu Stokta Kullanılıyor!!!Lütfen Başka Bir Barkod Veriniz!!!", L_LISAN), "T")
                TextBox41.Focus()
                Exit Sub
            End If

            ' The lot lookup has no a_id filter, so a lot name equal to the barcode blocks the
            ' save even when that lot belongs to the stock being edited. The message uses the code
            ' and name from the joined stock row. This exit leaves focus where it is.
            STR = ""
            STR = "SELECT " & KUL.tfrm & "stoklot.a_sid, " & KUL.tfrm & "stoklot.a_lotadi, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi"
            STR = STR + " FROM " & KUL.tfrm & "stoklot INNER JOIN"
            STR = STR + " " & KUL.tfrm & "stok ON " & KUL.tfrm & "stoklot.a_sid = " & KUL.tfrm & "stok.a_id"
            STR = STR + " WHERE (" & KUL.tfrm & "stoklot.a_lotadi = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox41.Text) & "')"
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.MKUTU("Kodu : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & vbNewLine & "Adi  : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_adi") & vbNewLine & "olan bir stok bu Ek barkodu kullanıyor.", "T", "Uyarı")
                Exit Sub
            End If

            ' The assortment lookup has no a_id filter either. Its message names the assortment's
            ' a_adi, not the stock's.
            STR = "SELECT a_id, a_kod, a_adi, a_barkod"
            STR = STR & " FROM " & KUL.tfrm & "stok_asortimas"
            STR = STR & " WHERE (a_barkod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox41.Text) & "')"
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.MKUTU("Asorti barkod çakışması Asorti : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_adi") & "", "T", "Uyarı")
                Exit Sub
            End If

        End If

        ' ek barkod kontrol  a_1brmbar  a_2brmbar

        If Trim(Tmetin1.Metin.Text) <> "" Then

            ' The first-unit barcode goes through the same three lookups as the main barcode. Here
            ' the stock lookup compares only a_1brmbar of other rows, again excluding
            ' Val(K_ID.Text).
            STR = ""
            STR = "Select a_1brmbar, a_kod"
            STR = STR & " FROM " & KUL.tfrm & "stok"
            STR = STR & " WHERE (a_1brmbar = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin1.Metin.Text) & "') and a_id <> " & Val(K_ID.Text) & ""
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                SORU("Dikkat!!!", Sozlukde_Bul("Bu Barkod Numarası ", L_LISAN) & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & Sozlukde_Bul(" Nolu Stokta Kullanılıyor!!!Lütfen Başka Bir Barkod Veriniz!!!", L_LISAN), "T")
                Tmetin1.Focus()
                Tmetin1.Metin.Focus()
                Exit Sub
            End If

            ' Lot names are matched against the first-unit barcode, with no a_id filter, as in the
            ' main-barcode block.
            STR = ""
            STR = "SELECT " & KUL.tfrm & "stoklot.a_sid, " & KUL.tfrm & "stoklot.a_lotadi, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi"
            STR = STR + " FROM " & KUL.tfrm & "stoklot INNER JOIN"
            STR = STR + " " & KUL.tfrm & "stok ON " & KUL.tfrm & "stoklot.a_sid = " & KUL.tfrm & "stok.a_id"
            STR = STR + " WHERE (" & KUL.tfrm & "stoklot.a_lotadi = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin1.Metin.Text) & "')"
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.MKUTU("Kodu : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & vbNewLine & "Adi  : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_adi") & vbNewLine & "olan bir stok bu Ek barkodu kullanıyor.", "T", "Uyarı")
                Exit Sub
            End If

            ' Checks the first-unit barcode against assortment barcodes. A match stops the save
            ' without moving focus.
            STR = "SELECT a_id, a_kod, a_adi, a_barkod"
            STR = STR & " FROM " & KUL.tfrm & "stok_asortimas"
            STR = STR & " WHERE (a_barkod = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin1.Metin.Text) & "')"
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.MKUTU("Asorti barkod çakışması Asorti : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_adi") & "", "T", "Uyarı")
                Exit Sub
            End If

        End If
        If Trim(Tmetin2.Metin.Text) <> "" Then

            ' The second-unit barcode repeats the same three lookups. The stock lookup compares
            ' only a_2brmbar of other rows and returns focus to Tmetin2 on a clash.
            STR = ""
            STR = "Select a_2brmbar, a_kod"
            STR = STR & " FROM " & KUL.tfrm & "stok"
            STR = STR & " WHERE (a_2brmbar = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin2.Metin.Text) & "') and a_id <> " & Val(K_ID.Text) & ""
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.SORU("Dikkat!!!", Sozlukde_Bul("Bu Barkod Numarası ", L_LISAN) & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & Sozlukde_Bul(" Nolu Stokta Kullanılıyor!!!Lütfen Başka Bir Barkod Veriniz!!!", L_LISAN), "T")
                Tmetin2.Focus()
                Tmetin2.Metin.Focus()
                Exit Sub
            End If

            ' Lot names are matched against the second-unit barcode, with no a_id filter.
            STR = ""
            STR = "SELECT " & KUL.tfrm & "stoklot.a_sid, " & KUL.tfrm & "stoklot.a_lotadi, " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_adi"
            STR = STR + " FROM " & KUL.tfrm & "stoklot INNER JOIN"
            STR = STR + " " & KUL.tfrm & "stok ON " & KUL.tfrm & "stoklot.a_sid = " & KUL.tfrm & "stok.a_id"
            STR = STR + " WHERE (" & KUL.tfrm & "stoklot.a_lotadi = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin2.Metin.Text) & "')"
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.MKUTU("Kodu : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_kod") & vbNewLine & "Adi  : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_adi") & vbNewLine & "olan bir stok bu Ek barkodu kullanıyor.", "T", "Uyarı")
                Exit Sub
            End If

            ' Checks the second-unit barcode against assortment barcodes, the last database
            ' barcode check before the optional barcodeKontrol step.
            STR = "SELECT a_id, a_kod, a_adi, a_barkod"
            STR = STR & " FROM " & KUL.tfrm & "stok_asortimas"
            STR = STR & " WHERE (a_barkod = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin2.Metin.Text) & "')"
            TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
            If TMPTBL.Rows.Count <> 0 Then
                eyaz.eyazdll4.MKUTU("Asorti barkod çakışması Asorti : " & eyaz.eyazdll4.NULA(TMPTBL, 0, "a_adi") & "", "T", "Uyarı")
                Exit Sub
            End If

        End If

        'Barkod kontrol 
        If Val(eyaz.eyazdll4.Parametre(-1, "084")) = 1 Then
            ' When Parametre(-1, "084") evaluates to 1, each barcode field is passed to
            ' barkodKontrol together with its own barcode type combo. The first False ends the
            ' handler, so later fields are not checked. Empty fields are passed as well, so how a
            ' blank is treated depends on barkodKontrol.
            If barkodKontrol(TextBox41, C_BARKOD) = False Then Exit Sub
            If barkodKontrol(Tmetin1.Metin, C_BARKOD1BRM) = False Then Exit Sub
            If barkodKontrol(Tmetin2.Metin, C_BARKOD2BRM) = False Then Exit Sub
        End If

        ' Stok_Zorunlu_Alanlar runs after every barcode check. A False result stops the save, and
        ' any message shown comes from that function.
        If Not Stok_Zorunlu_Alanlar() Then Exit Sub

        ' A zero or blank floor price skips this test, because Val gives 0. Otherwise a floor
        ' price below the purchase price asks for confirmation: for example, a floor of 8 against
        ' a purchase price of 10 prompts, and XL_Hayir stops the save. Only the purchase text
        ' passes through V_SIL before Val; the floor text goes straight to Val, both here and when
        ' it is written to a_dipfiyat.
        If Val(Txt_DipFiyat.Text) <> 0 Then
            If Val(Txt_DipFiyat.Text) < Val(V_SIL(TextBox17.Text)) Then
                If MKUTU("Dip Fiyat Alış Fiyatından Düşük Girilmiştir.Devam Edilsin Mi?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
        End If

        ' KKON.Text selects the mode. If it matches neither X_YENI_KAYIT nor X_ESKI_KAYIT, the
        ' handler ends after validation without writing anything.
        If KKON.Text = X_YENI_KAYIT Then
            ' The add right is read from the a_sekler column of the tbl_user row whose a_id is
            ' Val(KUL.KOD). Only XL_Evet lets the insert go ahead.
            If VT_BILGI("tbl_user", "a_id", "a_sekler", Val(KUL.KOD)) = XL_Evet Then

                STR = ""
                ' The long column list is fetched only to test whether any row already has this
                ' exact a_kod; Rows.Count is the only value read. No a_id filter is needed because
                ' the new row does not exist yet.
                STR = "SELECT  a_id, a_kod, a_adi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_1birim, " &
                      "a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor, a_acik, a_cuser, " &
                      "a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_giren, a_cikan, a_kalan, " &
                      "a_afiyat, a_sfiyat, a_flkul, a_afliste, a_sfliste, a_aisk, a_sisk, a_aadi, " &
                      "a_barkod, a_grup1, a_grup2, a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, " &
                      "a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, a_malim_iade, " &
                      "a_mdiger_giris, a_malim_indirim, a_msatis, a_msarf, a_mfire, a_msatis_iade, " &
                      "a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim, a_ofiyat1, " &
                      "a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, a_ofkurid1, a_ofkurid2, " &
                      "a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6, a_puan, a_tplu, a_ykasa, " &
                      "a_bartip, a_marka, a_model, a_raf, a_grup4, a_grup5, a_grup6, a_intpfiyat, a_intvfiyat, a_akpas, a_pesfkurid, a_vadfkurid, " &
                      "a_mailkgilkc, a_mailkgilkctar, a_masongilkc, a_masongilkctar, a_mayuragort, " &
                      "a_mayuragorttar, a_1brmbar, a_1brmfiy, a_1brmkurid, a_2brmbar, a_2brmfiy, " &
                      "a_2brmkurid, a_oivy, a_mauretim, a_mauretimtar, a_xen, a_xboy, a_xyuk, a_xagir, " &
                      "a_xrenk, a_xursur, a_selo, a_kdvdh, a_opsgun, a_boyid, a_kulrenk, a_kulbeden, " &
                      "a_kulkavala, a_renkid, a_renk, a_bedenid, a_beden, a_kavalaid, a_kavala, " &
                      "a_refstokid, a_reftip, a_renkadi, a_bilgi1, a_bilgi2, a_bilgi3, a_bilgi4, " &
                      "a_bilgi5, a_bilgi6, a_bilgi7, a_bilgi8, a_bilgi9, a_bilgi10, a_ofiyisk1, " &
                      "a_ofiyisk2, a_ofiyisk3, a_ofiyisk4, a_ofiyisk5, a_ofiyisk6, a_1brmbartip, " &
                      "a_2brmbartip, a_bilgi11, a_bilgi12, a_bilgi13, a_bilgi14, a_bilgi15, a_bilgi16, " &
                      "a_bilgi17, a_bilgi18, a_bilgi19, a_bilgi20, a_mafiyatfarki, a_msfiyatfarki, a_intpfisk, a_intvfisk, a_maagort, a_maagorttar, a_dipfiyat, a_dipdov, a_grup7, a_ykfiydeg, a_uretim, a_intyay, a_mydsatis, a_webyay, a_int_sfiyat, a_int_pfiyat, a_baskiyili, a_sayfa_sayisi, a_kagit_kalite , a_uretim_ekmaliyet "
                STR = STR & " FROM " & TABLO
                STR = STR & " WHERE a_kod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox1.Text) & "'"
                TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
                If TMPTBL.Rows.Count <> 0 Then
                    SORU("Uyarı", "Kod tekrarı ", "T") : TextBox1.Focus() : Exit Sub
                End If
                ' The id is taken after the duplicate-code check and before the insert, so a
                ' rejected code does not call TSAY.MAX_Stok.
                MXID = TSAY.MAX_Stok(1)

                ' INSERT ... SELECT maps columns by position, not by the "as" aliases. This list
                ' and the SELECT expressions that follow must therefore keep the same order and
                ' count; for example, a_mydsatis comes right after a_msatis in both. Table columns
                ' not named here, such as a_raf from the earlier SELECT, get whatever the table
                ' defines for missing columns.
                ALANLAR = "a_id, a_kod, a_adi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_1birim, a_1brmcar, a_2birim, a_2brmcar,a_alkdvor, "
                ALANLAR &= " a_sakdvor, a_acik, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, "
                ALANLAR &= " a_flkul, a_afliste, a_sfliste, a_aisk, a_sisk, a_aadi, a_barkod, a_grup1, a_grup2, a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, "
                ALANLAR &= " a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis, a_mydsatis, a_msarf, a_mfire, "
                ALANLAR &= " a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim, a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, "
                ALANLAR &= " a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6, a_puan, a_tplu, a_ykasa, a_bartip, a_marka, a_model,  a_grup4, a_grup5, a_grup6, "
                ALANLAR &= " a_intpfiyat, a_intvfiyat, a_akpas, a_pesfkurid, a_vadfkurid, "

                ALANLAR &= " a_1brmbar, a_1brmfiy, a_1brmkurid, a_2brmbar, a_2brmfiy, a_2brmkurid, a_oivy,  "
                ALANLAR &= " a_xen, a_xboy, a_xyuk, a_xagir, a_xrenk, a_xursur, a_selo, a_kdvdh, a_opsgun, a_boyid , "
                ALANLAR &= " a_kulrenk, a_kulbeden, a_kulkavala, a_renkid, a_renk, a_bedenid, a_beden, a_kavalaid, a_kavala, a_refstokid, a_reftip, a_renkadi, "
                ALANLAR &= " a_bilgi1, a_bilgi2, a_bilgi3, a_bilgi4, a_bilgi5, a_bilgi6, a_bilgi7, a_bilgi8, a_bilgi9, a_bilgi10, "
                ALANLAR &= " a_ofiyisk1, a_ofiyisk2, a_ofiyisk3, a_ofiyisk4, a_ofiyisk5, a_ofiyisk6, a_1brmbartip, a_2brmbartip, "
                ALANLAR &= " a_bilgi11, a_bilgi12, a_bilgi13, a_bilgi14, a_bilgi15, a_bilgi16, a_bilgi17, a_bilgi18, a_bilgi19, a_bilgi20, a_mafiyatfarki, "
                ALANLAR &= " a_msfiyatfarki, a_intpfisk, a_intvfisk, a_dipfiyat, a_dipdov, a_grup7, a_ykfiydeg, a_uretim, a_intyay, a_webyay, a_int_sfiyat, a_int_pfiyat, a_baskiyili, a_sayfa_sayisi, a_kagit_kalite,a_uretim_ekmaliyet"

                ' This step runs before the statement is built, so a stock saved with status
                ' XL_Pasif goes out with a_intyay and a_webyay false. The cleared check boxes also
                ' stay cleared on the form.
                If ComboBox21.Text = XL_Pasif Then Me.CheckBox_Int_Aktif.Checked = False : Me.CheckBox_WebAktif.Checked = False

                STR = ""
                STR = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
                ' The SELECT has no FROM, so it produces exactly one row of literal values, which
                ' becomes the new record with MXID as its id.
                STR = STR & " Select " & MXID & " as a_id, "
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox1.Text) & "' as a_kod,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox2.Text) & "' as a_adi,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox3.Text) & "' as a_birim,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox1.Text) & "' as a_tur,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox4.Text) & "' as a_ekod,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox12.Text) & "' as a_eadi,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox5.Text) & "' as a_okod,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox6.Text) & "' as a_1birim,"
                ' Numeric fields use Val, which reads leading digits and returns 0 for blank or
                ' non-numeric text. So "12kg" is stored as 12 and "" as 0.
                STR = STR & " " & Val(TextBox9.Text) & " as a_1brmcar,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox7.Text) & "' as a_2birim,"
                STR = STR & " " & Val(TextBox8.Text) & " as a_2brmcar,"

                STR = STR & " " & Val(TextBox10.Text) & " as a_alkdvor,"
                STR = STR & " " & Val(TextBox11.Text) & " as a_sakdvor,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox13.Text) & "' as a_acik,"
                ' The creating and modifying user are set to the same user code, and both get the
                ' same date and time from Date.Now. The date text passes through TTAR.TR2UK; the
                ' time is the short time string as it is.
                STR = STR & " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_cuser,"
                STR = STR & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                STR = STR & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                STR = STR & " N'" & eyaz.eyazdll4.KUL.KOD & "' as a_muser,"
                STR = STR & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                STR = STR & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                ' A new stock starts with zero quantity in, out and remaining. The update never
                ' sets these columns, so an edit keeps their stored values.
                STR += " 0 as a_giren,"
                STR += " 0 as a_cikan,"
                STR += " 0 as a_kalan,"
                ' Prices pass through V_SIL before Val, the same as the six price levels further
                ' down.
                STR = STR & " " & Val(V_SIL(TextBox17.Text)) & " as a_afiyat,"
                STR = STR & " " & Val(V_SIL(TextBox16.Text)) & " as a_sfiyat,"
                ' a_flkul is fixed at 'H' and both list fields at 0, both here and in the update.
                ' Whatever value these columns held before is overwritten on each save.
                STR += " 'H' as a_flkul,"
                STR += " 0 as a_afliste,"
                STR += " 0 as a_sfliste,"
                STR = STR & " " & Val(TextBox39.Text) & " as a_aisk,"
                STR = STR & " " & Val(TextBox38.Text) & " as a_sisk,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox40.Text) & "' as a_aadi,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox41.Text) & "' as a_barkod,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox3.Text) & "' as a_grup1,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox16.Text) & "' as a_grup2,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox17.Text) & "' as a_grup3,"
                ' SelectedIndex is stored as a number; WinForms gives -1 when nothing is selected,
                ' so -1 is saved. a_aon takes ComboBox5 and a_son takes ComboBox4, in both the
                ' insert and the update.
                STR = STR & "  " & ComboBox5.SelectedIndex & "  as a_aon,"
                STR = STR & "  " & ComboBox4.SelectedIndex & "  as a_son,"
                ' SelectedValue is concatenated without quotes, so each currency combo must carry
                ' a value for this slot of the statement to hold a number. The same holds for
                ' every other SelectedValue column below, including B_BOYGRUP and CB_DipDov.
                STR = STR & "  " & ComboBox7.SelectedValue & "  as a_afkurid," 'kur id
                STR = STR & "  " & ComboBox6.SelectedValue & "  as a_sfkurid," 'kur id
                STR = STR & "  " & Val(TextBox46.Text) & "  as a_fcarp,"
                ' The author and publisher ids come from the Tag of their text boxes, not from the
                ' visible text.
                STR = STR & "  " & Val(TextBox47.Tag) & "  as a_yazar,"
                STR = STR & "  " & Val(TextBox48.Tag) & "  as a_yayinevi,"
                ' Each accounting field passes through MuhPlnVarYok, and its result is stored as
                ' quoted text. a_mdiger_cikis, further down, gets a single space instead of a form
                ' value.
                STR = STR & "  N'" & MuhPlnVarYok(TextBox49.Text) & "'  as a_malim,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox50.Text) & "'  as a_muretim_giris,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox51.Text) & "'  as a_malim_iade,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox52.Text) & "'  as a_mdiger_giris,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox91.Text) & "'  as a_malim_indirim,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox54.Text) & "'  as a_msatis,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox93.Text) & "'  as a_mydsatis,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox55.Text) & "'  as a_msarf,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox56.Text) & "'  as a_mfire,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox57.Text) & "'  as a_msatis_iade,"
                STR = STR & "  N'" & MuhPlnVarYok(TextBox90.Text) & "'  as a_msatis_indirim,"
                STR += "  ' '  as a_mdiger_cikis,"
                ' The OTV id also comes from a Tag rather than from the box's text.
                STR = STR & "  " & Val(TextBox60.Tag) & "  as a_otvid,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox65.Text) & "'  as a_kresim,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox66.Text) & "'  as a_bresim,"
                ' The six price levels go through V_SIL and then Val. ComboBox8 to ComboBox13
                ' supply their currency ids in the same order.
                STR = STR & " " & Val(V_SIL(TextBox67.Text)) & " as a_ofiyat1,"
                STR = STR & " " & Val(V_SIL(TextBox68.Text)) & " as a_ofiyat2,"
                STR = STR & " " & Val(V_SIL(TextBox69.Text)) & " as a_ofiyat3,"
                STR = STR & " " & Val(V_SIL(TextBox70.Text)) & " as a_ofiyat4,"
                STR = STR & " " & Val(V_SIL(TextBox71.Text)) & " as a_ofiyat5,"
                STR = STR & " " & Val(V_SIL(TextBox72.Text)) & " as a_ofiyat6,"
                STR = STR & "  " & ComboBox8.SelectedValue & "  as a_ofkurid1," 'kur id
                STR = STR & "  " & ComboBox9.SelectedValue & "  as a_ofkurid2," 'kur id
                STR = STR & "  " & ComboBox10.SelectedValue & "  as a_ofkurid3," 'kur id
                STR = STR & "  " & ComboBox11.SelectedValue & "  as a_ofkurid4," 'kur id
                STR = STR & "  " & ComboBox12.SelectedValue & "  as a_ofkurid5," 'kur id
                STR = STR & "  " & ComboBox13.SelectedValue & "  as a_ofkurid6," 'kur id
                STR = STR & "  " & Val(TextBox73.Text) & "  as a_puan,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox75.Text) & "'  as a_tplu,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox76.Text) & "'  as a_ykasa,"
                ' The barcode types come from C_BARKOD, C_BARKOD1BRM and C_BARKOD2BRM, the same
                ' combos passed to barkodKontrol earlier.
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.C_BARKOD.Text) & "'  as a_bartip,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox18.Text) & "'  as a_marka,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox19.Text) & "'  as a_model,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox20.Text) & "'  as a_grup4,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox81.Text) & "'  as a_grup5,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox82.Text) & "'  as a_grup6,"
                STR = STR & " " & Val(V_SIL(TextBox43.Text)) & " as a_intpfiyat,"
                STR = STR & " " & Val(V_SIL(TextBox44.Text)) & " as a_intvfiyat,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.ComboBox21.Text) & "'  as a_akpas, "
                STR = STR & "  " & ComboBox22.SelectedValue & "  as a_pesfkurid," 'kur id
                STR = STR & "  " & ComboBox23.SelectedValue & "  as a_vadfkurid, " 'kur id
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin1.Metin.Text) & "'  as a_1brmbar,"
                ' Tsayi and TNsayi controls supply numbers through D_Deger or L_Deger, which are
                ' concatenated without quotes.
                STR = STR & "  " & Tsayi1.D_Deger() & " as a_1brmfiy, "
                STR = STR & "  " & ComboBox24.SelectedValue & "  as a_1brmkurid, " 'kur id
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin2.Metin.Text) & "'  as a_2brmbar,"
                STR = STR & "  " & Tsayi2.D_Deger() & "  as a_2brmfiy, "
                STR = STR & "  " & ComboBox25.SelectedValue & "  as a_2brmkurid, " 'kur id
                STR = STR & "  " & Val(TextBox59.Text) & "  as a_oivy ," 'oivy
                STR = STR & "  " & Tsayi3.D_Deger() & "  as a_xen ,"
                STR = STR & "  " & Tsayi4.D_Deger() & "  as a_xboy ,"
                STR = STR & "  " & Tsayi5.D_Deger() & "  as a_xyuk ,"
                STR = STR & "  " & Tsayi6.D_Deger() & "  as a_xagir ,"
                STR = STR & "  " & Tsayi7.L_Deger() & "  as a_xrenk ,"
                STR = STR & "  " & Tsayi8.L_Deger() & "  as a_xursur, "
                ' The check box is written as 1 or 0.
                If Me.CheckBox12.Checked Then STR = STR & "  " & 1 & "  as a_selo, " Else STR = STR & "  " & 0 & "  as a_selo, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.ComboBox27.Text) & "' as a_kdvdh, "
                STR = STR & "  " & TNsayi1.L_Deger() & " as a_opsgun, "
                STR = STR & "  " & Me.B_BOYGRUP.SelectedValue & " as a_boyid, "
                ' On insert the variant attribute columns start at 0 or empty text; only a_reftip
                ' and a_renkadi are taken from labels. On update these columns are written only
                ' when Label84 is not "T".
                STR = STR & "  " & 0 & "  as a_kulrenk, "
                STR = STR & "  " & 0 & "  as a_kulbeden, "
                STR = STR & "  " & 0 & "  as a_kulkavala, "
                STR = STR & "  " & 0 & "  as a_renkid, "
                STR = STR & "  " & 0 & "  as a_renk, "
                STR = STR & "  " & 0 & "  as a_bedenid, "
                STR += "  N'' as a_beden, "
                STR = STR & "  " & 0 & "  as a_kavalaid, "
                STR += "  N'' as a_kavala, "
                STR = STR & "  " & 0 & "  as a_refstokid, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.Label84.Text) & "' as a_reftip, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.Label60.Text) & "' as a_renkadi, "
                ' Tmetin3 to Tmetin12 fill a_bilgi1 to a_bilgi10. The later block maps Tmetin22
                ' down to Tmetin13 onto a_bilgi11 up to a_bilgi20, in reverse order, and the
                ' update keeps the same mapping.
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin3.Metin.Text) & "' as a_bilgi1, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin4.Metin.Text) & "' as a_bilgi2, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin5.Metin.Text) & "' as a_bilgi3, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin6.Metin.Text) & "' as a_bilgi4, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin7.Metin.Text) & "' as a_bilgi5, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin8.Metin.Text) & "' as a_bilgi6, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin9.Metin.Text) & "' as a_bilgi7, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin10.Metin.Text) & "' as a_bilgi8, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin11.Metin.Text) & "' as a_bilgi9, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin12.Metin.Text) & "' as a_bilgi10, "
                STR = STR & "  " & TNsayi2.D_Deger() & "  as a_ofiyisk1, "
                STR = STR & "  " & TNsayi3.D_Deger() & "  as a_ofiyisk2, "
                STR = STR & "  " & TNsayi4.D_Deger() & "  as a_ofiyisk3, "
                STR = STR & "  " & TNsayi5.D_Deger() & "  as a_ofiyisk4, "
                STR = STR & "  " & TNsayi6.D_Deger() & "  as a_ofiyisk5, "
                STR = STR & "  " & TNsayi7.D_Deger() & "  as a_ofiyisk6, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.C_BARKOD1BRM.Text) & "' as a_1brmbartip, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.C_BARKOD2BRM.Text) & "' as a_2brmbartip,  "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin22.Metin.Text) & "' as a_bilgi11 ,"
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin21.Metin.Text) & "' as a_bilgi12, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin20.Metin.Text) & "' as a_bilgi13, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin19.Metin.Text) & "' as a_bilgi14, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin18.Metin.Text) & "' as a_bilgi15, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin17.Metin.Text) & "' as a_bilgi16, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin16.Metin.Text) & "' as a_bilgi17, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin15.Metin.Text) & "' as a_bilgi18, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin14.Metin.Text) & "' as a_bilgi19, "
                STR = STR & "  N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin13.Metin.Text) & "' as a_bilgi20, "
                STR = STR & "  N'" & MuhPlnVarYok(TextBox80.Text) & "' as a_mafiyatfarki, "
                STR = STR & "  N'" & MuhPlnVarYok(TextBox78.Text) & "' as a_msfiyatfarki, "
                STR = STR & "  " & TNsayi8.D_Deger() & "  as a_intpfisk, "
                STR = STR & "  " & TNsayi9.D_Deger() & "  as a_intvfisk, "
                STR = STR & "  " & Val(Txt_DipFiyat.Text) & "  as a_dipfiyat, "
                STR = STR & "  " & Me.CB_DipDov.SelectedValue & "  as a_dipdov ,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(Txt_Grup7.Text) & "' as a_grup7, "
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.ComboBox29.Text) & "' as a_ykfiydeg,"
                STR = STR & "   " & Val(CB_Uretim.SelectedValue) & " as a_uretim,"
                ' The publishing flags are converted by DOGRU_YANLIS after the passive-status step
                ' above may already have cleared them.
                STR = STR & " " & DOGRU_YANLIS(CheckBox_Int_Aktif.Checked) & " as a_intyay,"
                STR = STR & " " & DOGRU_YANLIS(CheckBox_WebAktif.Checked) & " as a_webyay,"
                STR = STR & "  " & hf_7.D_Deger() & "  as a_int_sfiyat, "
                STR = STR & "  " & hf_8.D_Deger() & "  as a_int_pfiyat, "
                ' The print year comes from TbTarih1.TarihUk and is placed inside quotes without
                ' TIRNAK_TEM.
                STR = STR & "  N'" & Me.TbTarih1.TarihUk & "' as a_baskiyili, "
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox94.Text) & "' as a_sayfa_sayisi,"
                STR = STR & " N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox95.Text) & "' as a_kagit_kalite,"
                ' The last expression has no trailing comma. A column added after it needs a comma
                ' here and a matching entry at the end of ALANLAR.
                STR = STR & " " & Tsayi11.TText() & " as a_uretim_ekmaliyet"

                ' The follow-up steps run only when SQL_KOS reports success. In order: stok_ambar
                ' with the new id, then temizle if CheckBox2 is checked or B_BUL_Click with the
                ' original sender and e otherwise, then the confirmation message. The second
                ' argument is True here and False in the update path.
                If SQL_KOS(STR, True) Then
                    ' ambar girişleri
                    stok_ambar(MXID)
                    If CheckBox2.Checked Then temizle() Else B_BUL_Click(sender, e)
                    Call SORU("Bilgi", "Kayıt Eklendi", "T")
                Else
                    SORU("Uyarı", "Kayıt Eklenemedi", "T")
                End If

                ' Focus returns to the code field whether the insert succeeded or failed.
                TextBox1.Focus()

            Else
                ' Without the add right, neither the duplicate-code query nor the insert runs.
                SORU("Uyarı", "Stok kartı ekleme yetkiniz yok.", "T")
                TextBox1.Focus()
                Exit Sub
            End If
        ElseIf KKON.Text = X_ESKI_KAYIT Then
            ' The edit right is read from the a_sduzelt column of the current user's tbl_user row.
            If VT_BILGI("tbl_user", "a_id", "a_sduzelt", Val(KUL.KOD)) = XL_Evet Then
                STR = ""
                STR = "SELECT a_id, a_kod"
                STR = STR & " FROM " & TABLO
                ' The duplicate-code check excludes the record itself. K_ID.Text is placed as it
                ' is, without Val, so this branch relies on K_ID holding a plain number.
                STR = STR & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox1.Text) & "'"
                TMPTBL = eyaz.eyazdll4.SQL_TABLO(STR, "T", False, False, False)
                If TMPTBL.Rows.Count <> 0 Then
                    ' After the message, control falls through to the Exit Sub below without
                    ' moving focus.
                    SORU("Uyarı", "Kod tekrarı ", "T")
                Else
                    ' The passive-status rule of the insert applies here too, before the SET list
                    ' reads the check boxes.
                    If ComboBox21.Text = XL_Pasif Then Me.CheckBox_Int_Aktif.Checked = False : Me.CheckBox_WebAktif.Checked = False
                    STR = ""
                    ' Only the columns in this SET list change. The creating user, date and time,
                    ' the quantities and every other column not named here keep their stored
                    ' values. Unlike the insert, the order of the items here is free, but each
                    ' item except the last needs a trailing comma.
                    STR = "UPDATE " & TABLO & " SET "
                    STR = STR & " a_kod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox1.Text) & "',"
                    STR = STR & " a_adi = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox2.Text) & "', "
                    STR = STR & " a_aadi = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox40.Text) & "', "
                    STR = STR & " a_birim = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox3.Text) & "',"
                    STR = STR & " a_akpas = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.ComboBox21.Text) & "',"
                    STR = STR & " a_oivy  = " & Val(TextBox59.Text) & ","

                    STR = STR & "  a_bilgi1 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin3.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi2 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin4.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi3 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin5.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi4 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin6.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi5 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin7.Metin.Text) & "', "
                    STR = STR & "  a_bilgi6 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin8.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi7 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin9.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi8 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin10.Metin.Text) & "', "
                    STR = STR & "  a_bilgi9 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin11.Metin.Text) & "'  , "
                    STR = STR & "  a_bilgi10 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin12.Metin.Text) & "',  "
                    STR = STR & "  a_bilgi20 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin13.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi19 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin14.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi18 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin15.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi17 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin16.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi16 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin17.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi15 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin18.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi14 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin19.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi13 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin20.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi12 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin21.Metin.Text) & "' , "
                    STR = STR & "  a_bilgi11 = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin22.Metin.Text) & "' , "
                    STR = STR & "  a_ofiyisk1 = " & TNsayi2.D_Deger() & " , "
                    STR = STR & "  a_ofiyisk2 = " & TNsayi3.D_Deger() & " , "
                    STR = STR & "  a_ofiyisk3 = " & TNsayi4.D_Deger() & " , "
                    STR = STR & "  a_ofiyisk4 = " & TNsayi5.D_Deger() & " , "
                    STR = STR & "  a_ofiyisk5 = " & TNsayi6.D_Deger() & " , "
                    STR = STR & "  a_ofiyisk6 = " & TNsayi7.D_Deger() & " , "
                    STR = STR & "  a_intpfisk = " & TNsayi8.D_Deger() & " , "
                    STR = STR & "  a_intvfisk = " & TNsayi9.D_Deger() & " , "
                    STR = STR & "  a_int_sfiyat = " & hf_7.D_Deger() & " , "
                    STR = STR & "  a_int_pfiyat = " & hf_8.D_Deger() & " , "


                    STR = STR & " a_tur = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox1.Text) & "',"
                    STR = STR & " a_ekod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox4.Text) & "',"
                    STR = STR & " a_eadi = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox12.Text) & "',"
                    STR = STR & " a_okod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox5.Text) & "',"
                    STR = STR & " a_barkod = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox41.Text) & "',"
                    STR = STR & " a_1birim = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox6.Text) & "',"
                    STR = STR & " a_1brmcar = " & Val(TextBox9.Text) & ","
                    STR = STR & " a_2birim = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox7.Text) & "',"
                    STR = STR & " a_2brmcar = " & Val(TextBox8.Text) & ","
                    STR = STR & " a_alkdvor = " & Val(TextBox10.Text) & ","
                    STR = STR & " a_sakdvor = " & Val(TextBox11.Text) & ","
                    ' Only the modifying user, date and time are refreshed; the creation fields
                    ' stay as they are.
                    STR = STR & " a_muser = N'" & eyaz.eyazdll4.KUL.KOD & "',"
                    STR = STR & " a_mdate = N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "',"
                    STR = STR & " a_mtime = N'" & Date.Now.ToShortTimeString & "',"
                    STR = STR & " a_acik = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox13.Text) & "',"
                    STR = STR & " a_afiyat = " & Val(V_SIL(TextBox17.Text)) & "," '    Alış
                    STR = STR & " a_sfiyat = " & Val(V_SIL(TextBox16.Text)) & "," '    satış
                    STR += " a_flkul = N'H',"
                    STR += " a_afliste = 0," '    A liste
                    STR += " a_sfliste = 0," '   S liste
                    STR = STR & " a_sisk = " & Val(TextBox38.Text) & ","
                    STR = STR & " a_aisk = " & Val(TextBox39.Text) & ","
                    STR = STR & " a_grup1 = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox3.Text) & "',"
                    STR = STR & " a_grup2 = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox16.Text) & "',"
                    STR = STR & " a_grup3 = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox17.Text) & "',"
                    STR = STR & " a_afkurid =  " & ComboBox7.SelectedValue & " ,"
                    STR = STR & " a_sfkurid =  " & ComboBox6.SelectedValue & " ,"
                    STR = STR & " a_fcarp =  " & Val(TextBox46.Text) & " ,"
                    STR = STR & " a_ofiyat1 = " & Val(V_SIL(TextBox67.Text)) & " ,"
                    STR = STR & " a_ofiyat2 = " & Val(V_SIL(TextBox68.Text)) & " ,"
                    STR = STR & " a_ofiyat3 = " & Val(V_SIL(TextBox69.Text)) & " ,"
                    STR = STR & " a_ofiyat4 = " & Val(V_SIL(TextBox70.Text)) & " ,"
                    STR = STR & " a_ofiyat5 = " & Val(V_SIL(TextBox71.Text)) & " ,"
                    STR = STR & " a_ofiyat6 = " & Val(V_SIL(TextBox72.Text)) & " ,"
                    STR = STR & " a_ofkurid1 = " & ComboBox8.SelectedValue & " ,"
                    STR = STR & " a_ofkurid2 = " & ComboBox9.SelectedValue & " ,"
                    STR = STR & " a_ofkurid3 = " & ComboBox10.SelectedValue & " ,"
                    STR = STR & " a_ofkurid4 = " & ComboBox11.SelectedValue & " ,"
                    STR = STR & " a_ofkurid5 = " & ComboBox12.SelectedValue & " ,"
                    STR = STR & " a_ofkurid6 = " & ComboBox13.SelectedValue & " ,"
                    STR = STR & " a_pesfkurid = " & ComboBox22.SelectedValue & " ,"
                    STR = STR & " a_vadfkurid = " & ComboBox23.SelectedValue & " ,"
                    STR = STR & " a_yazar =  " & Val(TextBox47.Tag) & " ,"
                    STR = STR & " a_yayinevi =  " & Val(TextBox48.Tag) & " ,"
                    STR = STR & " a_malim          = N'" & MuhPlnVarYok(TextBox49.Text) & "',"
                    STR = STR & " a_muretim_giris  = N'" & MuhPlnVarYok(TextBox50.Text) & "',"
                    STR = STR & " a_malim_iade     = N'" & MuhPlnVarYok(TextBox51.Text) & "',"
                    STR = STR & " a_mdiger_giris   = N'" & MuhPlnVarYok(TextBox52.Text) & "',"
                    STR = STR & " a_malim_indirim  = N'" & MuhPlnVarYok(TextBox91.Text) & "',"
                    STR = STR & " a_msatis         = N'" & MuhPlnVarYok(TextBox54.Text) & "',"
                    STR = STR & " a_mydsatis       = N'" & MuhPlnVarYok(TextBox93.Text) & "',"
                    STR = STR & " a_msarf          = N'" & MuhPlnVarYok(TextBox55.Text) & "',"
                    STR = STR & " a_mfire          = N'" & MuhPlnVarYok(TextBox56.Text) & "',"
                    STR = STR & " a_msatis_iade    = N'" & MuhPlnVarYok(TextBox57.Text) & "',"
                    STR = STR & " a_msatis_indirim = N'" & MuhPlnVarYok(TextBox90.Text) & "',"
                    STR += " a_mdiger_cikis   = N' ',"
                    STR = STR & " a_otvid          =  " & Val(TextBox60.Tag) & ", "
                    STR = STR & " a_kresim         = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox65.Text) & "',"
                    STR = STR & " a_bresim         = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox66.Text) & "',"
                    STR = STR & " a_tplu           = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox75.Text) & "',"
                    STR = STR & " a_ykasa          = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox76.Text) & "',"
                    STR = STR & " a_bartip         = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.C_BARKOD.Text) & "',"
                    STR = STR & " a_marka          = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox18.Text) & "',"
                    STR = STR & " a_model          = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox19.Text) & "',"
                    STR = STR & " a_grup4          = N'" & eyaz.eyazdll4.TIRNAK_TEM(ComboBox20.Text) & "',"
                    STR = STR & " a_grup5          = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox81.Text) & "',"
                    STR = STR & " a_grup6          = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox82.Text) & "',"


                    STR = STR & " a_sayfa_sayisi   = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox94.Text) & "' ,"
                    STR = STR & " a_kagit_kalite   = N'" & eyaz.eyazdll4.TIRNAK_TEM(TextBox95.Text) & "' , "
                    STR = STR & " a_1brmbar        = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin1.Metin.Text) & "',"
                    STR = STR & " a_1brmfiy        =  " & Tsayi1.D_Deger() & ","
                    STR = STR & " a_1brmkurid      =  " & ComboBox24.SelectedValue & ","
                    STR = STR & " a_2brmbar        = N'" & eyaz.eyazdll4.TIRNAK_TEM(Tmetin2.Metin.Text) & "',"
                    STR = STR & " a_2brmfiy        =  " & Tsayi2.D_Deger() & ","
                    STR = STR & " a_2brmkurid      =  " & ComboBox25.SelectedValue & ","
                    STR = STR & " a_puan = " & Val(TextBox73.Text) & " ,"
                    STR = STR & " a_xen        =  " & Tsayi3.D_Deger() & ","
                    STR = STR & " a_xboy       =  " & Tsayi4.D_Deger() & ","
                    STR = STR & " a_xyuk       =  " & Tsayi5.D_Deger() & ","
                    STR = STR & " a_xagir      =  " & Tsayi6.D_Deger() & ","
                    STR = STR & " a_xrenk      =  " & Tsayi7.L_Deger() & ","
                    STR = STR & " a_xursur     =  " & Tsayi8.L_Deger() & ","
                    If Me.CheckBox12.Checked Then STR = STR & " a_selo   =  " & 1 & "," Else STR = STR & " a_selo   =  " & 0 & ","
                    STR = STR & " a_kdvdh      = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.ComboBox27.Text) & "',"
                    ' When Label84 is not "T", the columns from a_kulrenk to a_reftip are
                    ' rewritten from the check boxes, labels and label Tags; ids go through Val.
                    ' a_renk stores Label60.BackColor.ToArgb as a signed integer, so opaque pure
                    ' red gives -65536. When Label84 is "T", these columns keep their stored
                    ' values.
                    If Me.Label84.Text <> "T" Then
                        If CheckBox13.Checked Then STR = STR & " a_kulrenk   = " & 1 & " , " Else STR = STR & " a_kulrenk   = " & 0 & " , "
                        If CheckBox14.Checked Then STR = STR & " a_kulbeden  = " & 1 & " , " Else STR = STR & " a_kulbeden  = " & 0 & " , "
                        If CheckBox15.Checked Then STR = STR & " a_kulkavala = " & 1 & " , " Else STR = STR & " a_kulkavala = " & 0 & " , "
                        STR = STR & " a_renkid    = " & Val(Me.Label60.Tag) & " , "
                        STR = STR & " a_renk      = " & Me.Label60.BackColor.ToArgb & " , "
                        STR = STR & " a_renkadi   = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.Label60.Text) & "' , "
                        STR = STR & " a_bedenid   = " & Val(Me.Label74.Tag) & " , "
                        STR = STR & " a_beden     =  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.Label61.Text) & "' , "
                        STR = STR & " a_kavalaid  =  " & Val(Me.Label75.Tag) & " , "
                        STR = STR & " a_kavala    =  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.Label62.Text) & "' , "
                        STR = STR & " a_refstokid =  " & Val(Me.Label80.Tag) & " , "
                        STR = STR & " a_reftip    =  N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.Label84.Text) & "' , "
                    End If
                    ' ComboBox4 still feeds a_son and ComboBox5 feeds a_aon, matching the insert.
                    STR = STR & " a_son          =   " & ComboBox4.SelectedIndex & " ,"
                    STR = STR & " a_aon          =   " & ComboBox5.SelectedIndex & " ,"
                    STR = STR & " a_intpfiyat    =   " & Val(V_SIL(TextBox43.Text)) & " ,"
                    STR = STR & " a_intvfiyat    =   " & Val(V_SIL(TextBox44.Text)) & ", "
                    STR = STR & " a_opsgun       =   " & TNsayi1.L_Deger() & ", "
                    STR = STR & " a_boyid        =   " & Me.B_BOYGRUP.SelectedValue & ", "
                    STR = STR & " a_1brmbartip   = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.C_BARKOD1BRM.Text) & "', "
                    STR = STR & " a_2brmbartip   = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.C_BARKOD2BRM.Text) & "' ,"
                    STR = STR & " a_mafiyatfarki = N'" & MuhPlnVarYok(Me.TextBox80.Text) & "'  , "
                    STR = STR & " a_msfiyatfarki = N'" & MuhPlnVarYok(Me.TextBox78.Text) & "'  ,"
                    STR = STR & " a_dipfiyat     =   " & Val(Txt_DipFiyat.Text) & ", "
                    STR = STR & " a_dipdov       =   " & Me.CB_DipDov.SelectedValue & "  ,"
                    STR = STR & " a_grup7        = N'" & eyaz.eyazdll4.TIRNAK_TEM(Txt_Grup7.Text) & "',"
                    STR = STR & " a_ykfiydeg     = N'" & eyaz.eyazdll4.TIRNAK_TEM(Me.ComboBox29.Text) & "',"
                    STR = STR & " a_baskiyili    = N'" & Me.TbTarih1.TarihUk & "', "
                    STR = STR & " a_uretim       =   " & Val(Me.CB_Uretim.SelectedValue) & ","
                    STR = STR & " a_intyay       =   " & DOGRU_YANLIS(CheckBox_Int_Aktif.Checked) & ", "
                    STR = STR & " a_webyay       =   " & DOGRU_YANLIS(CheckBox_WebAktif.Checked) & ", "
                    ' This is the last SET item, so it has no comma before WHERE.
                    STR = STR & " a_uretim_ekmaliyet = " & Tsayi11.TText() & " "
                    ' The WHERE clause uses Val(K_ID.Text), while the duplicate-code check above
                    ' used the raw text.
                    STR = STR & " WHERE a_id=" & Val(K_ID.Text) & ""



                    ' The follow-up calls run only after the update succeeds, so a failed update
                    ' triggers none of them.
                    If SQL_KOS(STR, False) Then
                        ' When Parametre(-1, "110") evaluates to 1, the value held in
                        ' L_SAT_FIYAT.Tag is compared with the new sale price after V_SIL.
                        ' Barkod_Fiyat_Guncelle runs only if they differ. For example, with Tag 10
                        ' and a new price of 12, it is called with the id and 12; with a new price
                        ' of 10, it is skipped.
                        If Val(eyaz.eyazdll4.Parametre(-1, "110")) = 1 Then
                            If Val(L_SAT_FIYAT.Tag) <> Val(V_SIL(TextBox16.Text)) Then
                                Barkod_Fiyat_Guncelle(Val(K_ID.Text), Val(V_SIL(TextBox16.Text)))
                            End If
                        End If
                        ' Tali_Stok_Guncelle runs only when Label84 is "A", and only after the
                        ' main row has been written.
                        If Me.Label84.Text = "A" Then
                            Call Tali_Stok_Guncelle(Val(K_ID.Text))
                        End If
                        ' PaketTanimGuncelle is called after each successful update, whatever
                        ' Label84 holds; the insert path does not call it.
                        Call PaketTanimGuncelle()
                        SORU("Bilgi", "Kayıt Güncellendi", "T")
                        TextBox1.Focus()
                        ' With CheckBox2 checked, the form is cleared and the handler itself sets
                        ' KKON to X_YENI_KAYIT in green, so the next click inserts rather than
                        ' updates.
                        If CheckBox2.Checked Then
                            temizle()
                            KKON.Text = X_YENI_KAYIT
                            KKON.ForeColor = Color.Green
                        End If
                    Else
                        ' On failure the form stays in edit mode, with its fields unchanged.
                        SORU("Uyarı", "Kayıt Güncellenemedi", "T")
                    End If
                    TextBox1.Focus()
                    Exit Sub
                End If
                ' Reached after the duplicate-code message, ending the edit branch without an
                ' update.
                Exit Sub
            Else
                ' Without the edit right, neither the duplicate-code query nor the update runs.
                SORU("Uyarı", "Stok kartı düzelme yetkiniz yok.", "T")
                TextBox1.Focus()
                Exit Sub
            End If
        End If

    End Sub

End Class
