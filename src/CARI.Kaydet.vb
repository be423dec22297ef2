' Saves the CARI form when B_KAYIT is clicked, either inserting a new row into TABLO or updating
' the row whose id is in K_ID, depending on whether KKON shows X_YENI_KAYIT or X_ESKI_KAYIT. Both
' paths first run the same checks: code and name must not be empty, a duplicate name needs
' confirmation, both due-date masks must be filled, CariZorunluAlanlar must pass, and any TC
' number must pass TCKimlikDogrulama. Each path then checks the user's permission column in
' tbl_user and looks for duplicate codes and TC numbers. It builds one SQL statement from the
' control values and runs it with SQL_KOS. Only if that succeeds does it call CARI_ISLEM, then
' kimlik_ekle or kimlik_gun, then Calisanlari_Kaydet, Ozel_Gun_Kaydet and Banka_Kaydet, in that
' order.
Imports MySql.Data.MySqlClient
Imports eyaz.eyazdll4
Imports ELisansExtensions


Partial Public Class CARI
    Inherits Form

    'Kayıt Düğmesi
    Private Sub B_KAYIT_Click(sender As System.Object, e As System.EventArgs) Handles B_KAYIT.Click

        Dim stext As String
        Dim dr As DataTable = New DataTable
        Dim mn_ As Double
        Dim kt As DataTable = New DataTable
        Dim krt As DataTable = New DataTable
        Dim strseri As String = ""
        Dim strunvan As String = ""
        ' KodTekim is a String used as a retry counter. VB converts it to a number for "+ 1" and
        ' "= 10", so "0" becomes 1, then 2, and so on, and is stored back as text each time.
        Dim KodTekim As String = 0
        Dim CDrm As Integer

        ' Trim makes a code of only spaces count as empty. Each early check moves focus to the
        ' control at fault and leaves before anything is written.
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "İsim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        'Cari İsim Kayıtlı Ise Uyar 
        '-------------------------------------------
        stext = ""
        ' Name check for the other records only. For a new record K_ID is empty and Val gives 0,
        ' so the a_id <> 0 filter lets every row with the same a_adi count as a duplicate.
        stext = "SELECT a_id,  a_adi"
        stext = stext & " FROM " & KUL.tfrm & "cari"
        stext = stext & " WHERE  (a_adi = N'" & TIRNAK_TEM(TextBox2.Text) & "') AND (a_id <> " & Val(K_ID.Text) & ")"
        krt = SQL_TABLO(stext)
        ' A duplicate name is only a warning. Any answer other than XL_Hayir lets the save go on,
        ' with focus still moved to the name box.
        If krt.Rows.Count > 0 Then
            If SORU("Uyarı", "Bu isme sahip başka cari hesap kayıtları mevcut. Devam edilsin mi ?", "EH") = XL_Hayir Then
                TextBox2.Focus()
                Exit Sub
            Else
                TextBox2.Focus()
            End If
        End If
        'Devir Borç Tarihi Girişi Kontrol Ediliyor
        If Ttextbox3.TextBox1.Text = "__.__.____" Then
            SORU("Uyarı", "Devir Borç Vade Tarihi Hatalı", "T")
            Ttextbox3.Focus()
            Exit Sub
        End If

        'Devir Alacak Tarihi Girişi Kontrol Ediliyor
        If Ttextbox4.TextBox1.Text = "__.__.____" Then
            SORU("Uyarı", "Devir Alacak Vade Tarihi Hatalı", "T")
            Ttextbox4.Focus()
            Exit Sub
        End If


        ' When CariZorunluAlanlar returns False, the save stops with no message from this method.
        If CariZorunluAlanlar() = False Then Exit Sub

        'TC Doğrulama
        If TextBox47.Text <> "" Then
            If TCKimlikDogrulama(TextBox47.Text) = False Then
                SORU("Uyarı", "TC Kimlik Numarası Doğrulanamıyor" & vbCrLf & "Kayıt Eklenemedi/Güncellenemedi", "T")
                TextBox47.Focus()
                Exit Sub
            End If
        End If
        'Cari Yetki Kontrol
        If KKON.Text = X_YENI_KAYIT Then
            ' Adding needs the user's a_cekler column in tbl_user, read by KUL.KOD, to equal
            ' XL_Evet. The edit branch checks a_cduzelt instead.
            If VT_BILGI("tbl_user", "a_id", "a_cekler", Val(KUL.KOD)) <> XL_Evet Then
                SORU("Uyarı", "Cari kartı ekleme yetkiniz yok.", "T")
                TextBox1.Focus() : Exit Sub
            End If
            If Trim(TextBox47.Text) <> "" Then
                stext = ""
                stext = "SELECT a_id, a_tur, a_tckimlik"
                stext = stext & " FROM " & KUL.tfrm & "kimlik"
                ' Only kimlik rows with a_tur = 2 are searched. This is the same type code this
                ' method passes to kimlik_ekle and kimlik_gun, so the check compares against
                ' identities saved from this form.
                stext = stext & " WHERE (a_tur = 2) AND (a_tckimlik = N'" & TIRNAK_TEM(Trim(TextBox47.Text)) & "')"
                ' CDrm comes from Parametre through Val and picks the duplicate-TC policy. 1 skips
                ' the lookup. 0 blocks the save on a match. Any other value asks and lets the user
                ' go on. For example, with CDrm = 2 and a match, MKUTU is shown, and any answer
                ' but XL_Hayir continues to the insert.
                CDrm = Val(Parametre("-1", "123"))
                If CDrm <> 1 Then
                    kt = SQL_TABLO(stext)
                    If kt.Rows.Count <> 0 Then
                        ' Only the first matching row is reported. Its a_id is used directly as a
                        ' cari a_id to fetch that record's code and name, which matches kimlik
                        ' rows being saved under the cari id.
                        strseri = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", NULN(kt, 0, "a_id"))
                        strunvan = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", NULN(kt, 0, "a_id"))
                        If CDrm = 0 Then
                            SORU("Uyarı", Sozlukde_Bul("TC kimlik nosu aynı olan başka bir cari hesap mevcut.", L_LISAN) & vbCrLf &
                                   Sozlukde_Bul(" KOD : ", L_LISAN) & strseri & vbCrLf &
                                   Sozlukde_Bul("ADI:", L_LISAN) & strunvan, "T")
                            TextBox1.Focus() : Exit Sub
                        Else
                            If MKUTU("TC kimlik nosu aynı olan başka bir cari hesap mevcut. Kayıt İşlemine Devam Edilsin Mi?", "HE", "Uyarı") = XL_Hayir Then
                                TextBox1.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
' Retry point for code collisions. Control comes back here through GoTo until the code is free or
' ten collisions have happened.
Kod_Tekrari:
            '==============================
            'KOD TNO ÖNBELLEKTEN ALINIYOR
            '==============================
            stext = ""
            ' Only the row count of this query is used. The long column list does not affect the
            ' result.
            stext = "SELECT  a_id, a_kod, a_adi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fistel1, a_fistel2, a_fgsm2, a_fsehir, a_femail, a_fweb, " &
                    " a_vn, a_vd, a_htur, a_hgrp, a_risklim, a_risk, a_iskmeb, a_iskoran, a_ack, a_barkod, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bakiye, a_bakiyetur, a_bbakiye, a_abakiye, a_aadi, a_ack2," &
                    " a_grup1, a_grup2, a_grup3, a_issicno, a_issicaltar, a_hpid, a_hpidsat, a_vguna, a_vguns, a_puan , a_dborc, a_dalacak, a_perid, a_seviye, a_sevnot, a_dborcvadetar, a_dalacakvadetar, a_ayvadeor, a_akpas," &
                    " a_kef1_tck, a_kef1_adi, a_kef1_tlf, a_kef1_gsm, a_kef1_adr1, a_kef1_adr2, a_kef1_adr3, a_kef2_tck, a_kef2_adi, a_kef2_tlf, a_kef2_gsm, a_kef2_adr1, a_kef2_adr2, a_kef2_adr3," &
                    " a_kef1_baba ,a_kef1_ana, a_kef1_dyer, a_kef1_dtar, a_kef2_baba ,a_kef2_ana, a_kef2_dyer, a_kef2_dtar, a_aonk, a_aon, a_son, a_sonk," &
                    " a_ogrup1, a_ogrup2, a_ogrup3, a_ogrup4, a_fpkod, a_fulke, " &
                    " a_mahid, a_crisklim, a_crisk, a_srisklim, a_srisk," &
                    " a_subeid, a_csifre, a_toprisklim, a_tckimlik, a_serino, a_baba, a_ana, a_dogyer, a_dogtar, a_kangr, a_dini, a_uyruk, a_ili, a_ilce, a_mahalle, a_cilt, a_aile, a_cuzdan, a_veryer, a_versebeb, a_vertar, a_ref_cari_id,a_puancarp"
            stext = stext & " FROM " & TABLO
            stext = stext & " WHERE a_kod = N'" & TIRNAK_TEM(TextBox1.Text) & "'"
            dr = SQL_TABLO(stext)

            ' If the typed code already exists, TextBox1 is replaced with TSAY.MAX_Cari(0) without
            ' asking, and the lookup runs again. On the tenth collision KodTekim reaches 10, the
            ' warning is shown and the save stops.
            If dr.Rows.Count <> 0 Then
                TextBox1.Text = ""
                TextBox1.Text = TSAY.MAX_Cari(0)
                KodTekim = KodTekim + 1
                If KodTekim = 10 Then
                    SORU("Uyarı", "Kod tekrarı (X10)", "T")
                    TextBox1.Focus()
                    Exit Sub
                End If
                GoTo Kod_Tekrari
            End If
            '-------------------------------------------------------
            'a_id Tablolardan Onbellek Kullanılarak Okunuyor
            mn_ = TSAY.MAX_Cari(1)
            '-------------------------------------------------------
            'KAYIT KISMI
            '--------------
            stext = ""
            ' This is an INSERT ... SELECT of constants. Values bind to the column list by
            ' position, not by their "as" aliases. Any column added or moved must be changed at
            ' the same place in both lists.
            stext = "INSERT INTO " & TABLO & "( a_id, a_kod, a_adi, a_ilgili, a_unvan1, a_unvan2, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fistel1, a_fistel2, a_fgsm2, a_fsehir, a_femail, a_fweb, " &
                    " a_vn, a_vd, a_htur, a_hgrp, a_risklim, a_risk, a_iskmeb, a_iskoran, a_ack, a_barkod, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bakiye, a_bakiyetur, a_bbakiye, a_abakiye, a_aadi, a_ack2," &
                    " a_grup1, a_grup2, a_grup3, a_issicno, a_issicaltar, a_hpid, a_hpidsat, a_vguna, a_vguns, a_puan , a_dborc, a_dalacak, a_perid, a_seviye, a_sevnot, a_dborcvadetar, a_dalacakvadetar, a_ayvadeor, a_akpas," &
                    " a_kef1_tck, a_kef1_adi, a_kef1_tlf, a_kef1_gsm, a_kef1_adr1, a_kef1_adr2, a_kef1_adr3, a_kef2_tck, a_kef2_adi, a_kef2_tlf, a_kef2_gsm, a_kef2_adr1, a_kef2_adr2, a_kef2_adr3," &
                    " a_kef1_baba ,a_kef1_ana, a_kef1_dyer, a_kef1_dtar, a_kef2_baba ,a_kef2_ana, a_kef2_dyer, a_kef2_dtar, a_aonk, a_aon, a_son, a_sonk," &
                    " a_ogrup1, a_ogrup2, a_ogrup3, a_ogrup4, a_fpkod, a_fulke, " &
                    " a_mahid, a_crisklim, a_crisk, a_srisklim, a_srisk," &
                    " a_subeid, a_csifre, a_toprisklim, a_tckimlik, a_serino, a_baba, a_ana, a_dogyer, a_dogtar, a_kangr, a_dini, a_uyruk, a_ili, a_ilce, a_mahalle, a_cilt, a_aile, a_cuzdan, a_veryer, a_versebeb, a_vertar, a_ref_cari_id,a_puancarp)"


            ' The new a_id is the value taken from TSAY.MAX_Cari(1) just above, written explicitly
            ' rather than generated by the database.
            stext = stext & " Select " & mn_ & " as a_id,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox1.Text) & "' as a_kod,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox2.Text) & "' as a_adi,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox3.Text) & "' as a_ilgili,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox28.Text) & "' as a_unvan1,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox29.Text) & "' as a_unvan2,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox4.Text) & "' as a_fadres1,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox5.Text) & "' as a_fadres2,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox6.Text) & "' as a_fadres3,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox7.Text) & "' as a_ftel,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox8.Text) & "' as a_ffax,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox9.Text) & "' as a_fgsm,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox61.Text) & "' as a_fistel1,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox60.Text) & "' as a_fistel2,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox62.Text) & "' as a_fgsm2,"

            stext = stext & " N'" & TIRNAK_TEM(ComboBox1.Text) & "' as a_fsehir,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox10.Text) & "' as a_femail,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox11.Text) & "' as a_fweb,"

            stext = stext & " N'" & TIRNAK_TEM(TextBox19.Text) & "' as a_vn,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox18.Text) & "' as a_vd,"

            stext = stext & " N'" & TIRNAK_TEM(TextBox20.Text) & "' as a_htur,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox21.Text) & "' as a_hgrp,"

            ' Numeric fields go in unquoted through Val, which reads only the leading number.
            ' Val("12abc") gives 12 and Val("abc") gives 0, so bad input is saved as 0 instead of
            ' failing.
            stext = stext & "  " & Val(V_SIL(TextBox22.Text)) & "  as a_risklim,"
            ' SelectedIndex is stored as is, so a combo with no selection writes -1.
            stext = stext & "  " & ComboBox3.SelectedIndex & "  as a_risk,"
            stext = stext & "  " & Val(V_SIL(TextBox23.Text)) & "  as a_iskmeb,"
            stext = stext & "  " & Val(TextBox24.Text) & "  as a_iskoran,"

            stext = stext & " N'" & TIRNAK_TEM(TextBox27.Text) & "' as a_ack,"

            stext = stext & " N'" & TIRNAK_TEM(TextBox30.Text) & "' as a_barkod,"

            ' Creation and modification stamps both take KUL.KOD and the current date and time, so
            ' on insert the two pairs are identical. The time is ToShortTimeString text and
            ' follows the current culture.
            stext = stext & " N'" & KUL.KOD & "' as a_cuser,"
            stext = stext & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "' as a_cdate,"
            stext = stext & " N'" & Date.Now.ToShortTimeString.ToString & "' as a_ctime,"

            stext = stext & "  " & KUL.KOD & " as a_muser,"
            stext = stext & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "' as a_mdate,"
            stext = stext & " N'" & Date.Now.ToShortTimeString.ToString & "' as a_mtime,"

            ' New records start with zero balances and an empty a_bakiyetur. The opening amounts
            ' go into a_dborc and a_dalacak and are passed on to CARI_ISLEM.
            stext = stext & "  " & 0 & "  as a_bakiye,"
            stext = stext & "  N'" & "" & "' as a_bakiyetur,"
            stext = stext & "  " & 0 & "  as a_bbakiye,"
            stext = stext & "  " & 0 & "  as a_abakiye,"


            stext = stext & " N'" & TIRNAK_TEM(TextBox31.Text) & "' as a_aadi,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox51.Text) & "' as a_ack2,"

            stext = stext & " N'" & TIRNAK_TEM(TextBox54.Text) & "' as a_grup1,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox53.Text) & "' as a_grup2,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox52.Text) & "' as a_grup3,"

            stext = stext & " N'" & TIRNAK_TEM(TextBox32.Text) & "' as a_issicno,"
            ' This date text goes through TTAR.TR2UK before storage, as do the creation and
            ' modification dates.
            stext = stext & " N'" & TTAR.TR2UK(TextBox55.Text) & "' as a_issicaltar,"

            ' These two ids come from the Tag of their controls, not from the visible text.
            stext = stext & "  " & Val(MUH_TEXT.Tag) & "  as a_hpid,"
            stext = stext & "  " & Val(TextBox57.Tag) & "  as a_hpidsat,"
            stext = stext & "  " & Val(TextBox59.Text) & "  as a_vguna,"
            stext = stext & "  " & Val(TextBox58.Text) & "  as a_vguns,"
            stext = stext & "  " & Val(TextBox63.Text) & "  as a_puan,"

            stext = stext & "  " & Val(V_SIL(Tsayi1.TextBox1.Text)) & "  as a_dborc,"
            stext = stext & "  " & Val(V_SIL(Tsayi2.TextBox1.Text)) & "  as a_dalacak,"
            ' a_perid is read from the ComboBox6 text starting at character 201. For a
            ' 205-character item ending in "   42", Mid and Trim give "42" and Val gives 42. Text
            ' shorter than 201 characters gives "" and therefore 0.
            stext = stext & "  " & Val(Trim(Mid(ComboBox6.Text, 201, Len(ComboBox6.Text)))) & "  as a_perid, "
            stext = stext & "  " & ComboBox7.SelectedIndex & "  as a_seviye, " 'Cari Seviye eklendi
            stext = stext & " N'" & TIRNAK_TEM(TextBox64.Text) & "' as a_sevnot,"

            ' The due dates use TarihUk from the date controls. CARI_ISLEM later receives the raw
            ' masked TextBox1 text of the same controls.
            stext = stext & "  N'" & Ttextbox3.TarihUk & "'  as a_dborcvadetar,"
            stext = stext & "  N'" & Ttextbox4.TarihUk & "'  as a_dalacakvadetar,"
            stext = stext & "  " & Val(TextBox65.Text) & "  as a_ayvadeor,"

            stext = stext & "  N'" & TIRNAK_TEM(ComboBox21.Text) & "'  as a_akpas, "

            stext = stext & " N'" & TIRNAK_TEM(TextBox66.Text) & "' as a_kef1_tck,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox67.Text) & "' as a_kef1_adi,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox68.Text) & "' as a_kef1_tlf,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox69.Text) & "' as a_kef1_gsm,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox70.Text) & "' as a_kef1_adr1,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox71.Text) & "' as a_kef1_adr2,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox72.Text) & "' as a_kef1_adr3,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox73.Text) & "' as a_kef2_tck,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox74.Text) & "' as a_kef2_adi,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox75.Text) & "' as a_kef2_tlf,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox76.Text) & "' as a_kef2_gsm,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox77.Text) & "' as a_kef2_adr1,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox78.Text) & "' as a_kef2_adr2,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox79.Text) & "' as a_kef2_adr3,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox80.Text) & "' as a_kef1_baba,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox81.Text) & "' as a_kef1_ana,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox82.Text) & "' as a_kef1_dyer,"
            ' Deger_Oku is appended with no quotes added here, unlike the text fields, so its
            ' value enters the SQL as is. The same applies to the other TbTarih and D_Deger
            ' values.
            stext = stext & "  " & TbTarih3.Deger_Oku & " as a_kef1_dtar,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox83.Text) & "' as a_kef2_baba,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox84.Text) & "' as a_kef2_ana,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox85.Text) & "' as a_kef2_dyer,"
            stext = stext & " " & TbTarih4.Deger_Oku & " as a_kef2_dtar, "


            ' The checkbox states go through DOGRU_YANLIS and are written unquoted.
            stext = stext & " " & DOGRU_YANLIS(CheckBox13.Checked) & " as a_aonk, "
            stext = stext & " " & ComboBox9.SelectedIndex & " as a_aon, "
            stext = stext & " " & ComboBox8.SelectedIndex & " as a_son, "
            stext = stext & " " & DOGRU_YANLIS(CheckBox12.Checked) & " as a_sonk, "

            stext = stext & " N'" & TIRNAK_TEM(G1.Text) & "' as a_ogrup1,"
            stext = stext & " N'" & TIRNAK_TEM(G2.Text) & "' as a_ogrup2,"
            stext = stext & " N'" & TIRNAK_TEM(G3.Text) & "' as a_ogrup3,"
            stext = stext & " N'" & TIRNAK_TEM(G4.Text) & "' as a_ogrup4, "

            stext = stext & " N'" & TIRNAK_TEM(TextBox88.Text) & "' as a_fpkod, "
            ' The country is taken from ComboBox11.SelectedValue through Val.
            stext = stext & " " & Val(ComboBox11.SelectedValue) & " as a_fulke, "

            stext = stext & " " & Val(B_Tan_Adres.Tag) & " as a_mahid, "
            stext = stext & " " & TNsayi1.D_Deger & " as a_crisklim, "
            ' This SelectedIndex sits at the a_crisk position in the column list, so it is stored
            ' in a_crisk whatever the alias says.
            stext = stext & "  " & ComboBox13.SelectedIndex & "  as a_risk," '3 aşamanın hali hazırdaki risk durumu
            stext = stext & " " & TNsayi2.D_Deger & " as a_srisklim, "
            stext = stext & "  " & ComboBox14.SelectedIndex & "   as a_srisk ," '3 aşamanın hali hazırdaki risk durumu
            'Sadece kullanıcı şube numarasını okuyor
            stext = stext & "  " & ComboBox15.SelectedValue & "   as a_subeid ,"
            ' a_csifre is quoted without the N prefix that the other text fields use.
            stext = stext & "  " & "'" & TIRNAK_TEM(TextBox45.Text) & "'" & " as a_csifre,"

            stext = stext & "  " & TNsayi3.D_Deger & " as a_toprisklim,"


            stext = stext & " N'" & TIRNAK_TEM(TextBox47.Text) & "' as a_tckimlik,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox49.Text) & "' as a_serino,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox50.Text) & "' as a_baba,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox48.Text) & "' as a_ana,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox46.Text) & "' as a_dogyer,"
            stext = stext & "   " & TbTarih5.Deger_Oku & "  as a_dogtar,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox44.Text) & "' as a_kangr,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox43.Text) & "' as a_dini,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox42.Text) & "' as a_uyruk,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox39.Text) & "' as a_ili,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox40.Text) & "' as a_ilce,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox41.Text) & "' as a_mahalle,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox38.Text) & "' as a_cilt,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox37.Text) & "' as a_aile,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox36.Text) & "' as a_cuzdan,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox35.Text) & "' as a_veryer,"
            stext = stext & " N'" & TIRNAK_TEM(TextBox34.Text) & "' as a_versebeb,"
            stext = stext & " N'" & TTAR.TR2UK(TextBox33.Text) & "' as a_vertar,"
            ' The reference record id comes from the Tag of TextBox86.
            stext = stext & "  " & Val(TextBox86.Tag) & " as a_ref_cari_id,"
            stext = stext & "  " & Tsayi3.D_Deger & " as a_puancarp"

            ' SQL_KOS returns True on success. On failure its error text from X_SQL_HATASI is
            ' shown and nothing else is saved. On success CARI_ISLEM receives the new id, the
            ' opening debit amount and date, the opening credit amount and date, and two more date
            ' texts. kimlik_ekle then records the identity under the same id with type 2.
            If SQL_KOS(stext) = True Then
                CARI_ISLEM(mn_, Val(V_SIL(Tsayi1.TextBox1.Text)), Ttextbox3.TextBox1.Text, Val(V_SIL(Tsayi2.TextBox1.Text)), Ttextbox4.TextBox1.Text, TbTarih6.TextBox1.Text, TbTarih7.TextBox1.Text)
                kimlik_ekle(mn_, 2)
            Else
                SORU("Uyarı", "Kayıt Eklenemedi :" & vbCrLf & X_SQL_HATASI.Hata_Metni, "T")
                TextBox1.Focus()
                Exit Sub
            End If


            ' K_ID text and Tag hold the new id before the dependent saves run and before
            ' B_BUL_Click may reload the record.
            K_ID.Text = mn_ : K_ID.Tag = mn_
            ' The three dependent saves run only after the main row exists, in this fixed order.
            ' No result from them is checked here.
            Calisanlari_Kaydet()
            Ozel_Gun_Kaydet()
            Banka_Kaydet()
            SORU("Bilgi", "Kayıt Eklendi", "T")
            TextBox1.Focus()
            ' TextBox56 is compared with the number 1, so VB converts its text. When it holds 1
            ' the form is hidden right after saving and the following steps are skipped.
            If TextBox56.Text = 1 Then Me.Visible = False : Exit Sub
            ' If CheckBox1 is checked, the form is cleared for the next entry. Otherwise
            ' B_BUL_Click is called with the same sender and arguments to show the saved record
            ' again.
            If CheckBox1.Checked = True Then
                TextBox1.Text = "" : K_ID.Text = ""
                BOSALT() : TextBox1.Focus()
            Else
                B_BUL_Click(sender, e)
            End If
        ElseIf KKON.Text = X_ESKI_KAYIT Then
            ' Editing needs the user's a_cduzelt column in tbl_user to equal XL_Evet.
            If VT_BILGI("tbl_user", "a_id", "a_cduzelt", Val(KUL.KOD)) <> XL_Evet Then
                SORU("Uyarı", "Cari kartı düzeltme yetkiniz yok.", "T")
                TextBox1.Focus() : Exit Sub
            End If
            'Kod Tekrarı Kontrol
            stext = "SELECT a_id, a_kod"
            ' The code must be unique among the other records. Unlike the insert path, no new code
            ' is generated here and the save simply stops.
            stext = stext & " FROM " & TABLO
            stext = stext & " WHERE a_id <> " & Val(K_ID.Text) & " AND a_kod = N'" & TIRNAK_TEM(TextBox1.Text) & "'"
            dr = SQL_TABLO(stext)
            If dr.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                TextBox1.Focus()
                Exit Sub
            End If
            ' Apostrophes in the TC number are replaced with spaces in the control itself. That is
            ' why the lookup below puts the text in without TIRNAK_TEM, and the cleaned value is
            ' what the UPDATE stores.
            TextBox47.Text = TextBox47.Text.Replace("'", " ")
            If TextBox47.Text <> "" Then
                stext = ""
                stext = "SELECT a_id, a_tur, a_tckimlik"
                stext = stext & " FROM " & KUL.tfrm & "kimlik"
                ' In edit mode a duplicate TC always blocks the save, with no Parametre option.
                ' The current record is excluded by comparing kimlik a_id with K_ID.
                stext = stext & " WHERE (a_tur = 2) AND (a_tckimlik = N'" & TextBox47.Text & "') AND (a_id <> " & Val(K_ID.Text) & ")"
                kt = SQL_TABLO(stext)
                If kt.Rows.Count <> 0 Then
                    strseri = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", NULN(kt, 0, "a_id"))
                    strunvan = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", NULN(kt, 0, "a_id"))
                    SORU("Uyarı", Sozlukde_Bul("TC kimlik nosu aynı olan başka bir cari hesap mevcut.", L_LISAN) & vbCrLf &
                           Sozlukde_Bul(" KOD : ", L_LISAN) & strseri & vbCrLf &
                           Sozlukde_Bul("ADI:", L_LISAN) & strunvan, "T")
                    TextBox1.Focus() : Exit Sub
                End If
            End If
            'GÜNCELLEME KISMI
            '--------------
            stext = ""
            ' The UPDATE uses name = value pairs, so their order is free, unlike the insert. The
            ' creation stamp columns and the a_bakiye, a_bakiyetur, a_bbakiye and a_abakiye
            ' columns are not in the list, so editing keeps their stored values.
            stext = "UPDATE " & TABLO & " SET "
            stext = stext & " a_kod = N'" & TIRNAK_TEM(TextBox1.Text) & "',"
            stext = stext & " a_adi = N'" & TIRNAK_TEM(TextBox2.Text) & "',"
            stext = stext & " a_aadi = N'" & TIRNAK_TEM(TextBox31.Text) & "',"
            stext = stext & " a_ilgili = N'" & TIRNAK_TEM(TextBox3.Text) & "',"
            stext = stext & " a_unvan1 = N'" & TIRNAK_TEM(TextBox28.Text) & "',"
            stext = stext & " a_unvan2 = N'" & TIRNAK_TEM(TextBox29.Text) & "',"
            stext = stext & " a_fadres1 = N'" & TIRNAK_TEM(TextBox4.Text) & "',"
            stext = stext & " a_fadres2 = N'" & TIRNAK_TEM(TextBox5.Text) & "',"
            stext = stext & " a_fadres3 = N'" & TIRNAK_TEM(TextBox6.Text) & "',"
            stext = stext & " a_ftel = N'" & TIRNAK_TEM(TextBox7.Text) & "',"
            stext = stext & " a_ffax = N'" & TIRNAK_TEM(TextBox8.Text) & "',"
            stext = stext & " a_fgsm = N'" & TIRNAK_TEM(TextBox9.Text) & "',"
            stext = stext & " a_fistel1 = N'" & TIRNAK_TEM(TextBox61.Text) & "',"
            stext = stext & " a_fistel2 = N'" & TIRNAK_TEM(TextBox60.Text) & "',"
            stext = stext & " a_fgsm2 = N'" & TIRNAK_TEM(TextBox62.Text) & "',"
            stext = stext & " a_fsehir = N'" & TIRNAK_TEM(ComboBox1.Text) & "',"
            stext = stext & " a_femail = N'" & TIRNAK_TEM(TextBox10.Text) & "',"
            stext = stext & " a_fweb = N'" & TIRNAK_TEM(TextBox11.Text) & "',"
            stext = stext & " a_vn = N'" & TIRNAK_TEM(TextBox19.Text) & "',"
            stext = stext & " a_vd = N'" & TIRNAK_TEM(TextBox18.Text) & "',"
            stext = stext & " a_htur = N'" & TIRNAK_TEM(TextBox20.Text) & "',"
            stext = stext & " a_hgrp = N'" & TIRNAK_TEM(TextBox21.Text) & "',"
            stext = stext & " a_risklim =  " & Val(V_SIL(TextBox22.Text)) & " ,"
            stext = stext & " a_risk  =  " & ComboBox3.SelectedIndex & " ,"
            stext = stext & " a_crisklim =  " & TNsayi1.D_Deger & " ,"
            stext = stext & " a_crisk    =  " & ComboBox13.SelectedIndex & " ,"
            stext = stext & " a_srisklim =  " & TNsayi2.D_Deger & " ,"
            stext = stext & " a_srisk    =  " & ComboBox14.SelectedIndex & " ,"
            stext = stext & " a_akpas =  N'" & TIRNAK_TEM(ComboBox21.Text) & "' ,"
            stext = stext & " a_iskmeb =  " & Val(V_SIL(TextBox23.Text)) & " ,"
            stext = stext & " a_iskoran =  " & Val(TextBox24.Text) & " ,"
            stext = stext & " a_ack = N'" & TIRNAK_TEM(TextBox27.Text) & "',"
            stext = stext & " a_ack2 = N'" & TIRNAK_TEM(TextBox51.Text) & "',"
            stext = stext & " a_barkod = N'" & TIRNAK_TEM(TextBox30.Text) & "',"
            stext = stext & " a_grup1 = N'" & TIRNAK_TEM(TextBox54.Text) & "',"
            stext = stext & " a_grup2 = N'" & TIRNAK_TEM(TextBox53.Text) & "',"
            stext = stext & " a_grup3 = N'" & TIRNAK_TEM(TextBox52.Text) & "',"
            stext = stext & " a_hpid =  " & Val(MUH_TEXT.Tag) & " ,"
            stext = stext & " a_hpidsat =  " & Val(TextBox57.Tag) & " ,"
            stext = stext & " a_vguna =  " & Val(TextBox59.Text) & " ,"
            stext = stext & " a_vguns =  " & Val(TextBox58.Text) & " ,"
            stext = stext & " a_puan = " & Val(TextBox63.Text) & " ,"
            stext = stext & " a_dborc = " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ","
            stext = stext & " a_dalacak = " & Val(V_SIL(Tsayi2.TextBox1.Text)) & ", "
            stext = stext & " a_dborcvadetar = N'" & Ttextbox3.TarihUk & "' ,"
            stext = stext & " a_dalacakvadetar = N'" & Ttextbox4.TarihUk & "',"
            stext = stext & " a_ayvadeor = " & Val(TextBox65.Text) & ","
            stext = stext & " a_seviye = " & ComboBox7.SelectedIndex & ","
            stext = stext & " a_sevnot = N'" & TIRNAK_TEM(TextBox64.Text) & "',"
            stext = stext & " a_kef1_tck  = N'" & TIRNAK_TEM(TextBox66.Text) & "' ,"
            stext = stext & " a_kef1_adi  = N'" & TIRNAK_TEM(TextBox67.Text) & "' ,"
            stext = stext & " a_kef1_tlf  = N'" & TIRNAK_TEM(TextBox68.Text) & "' ,"
            stext = stext & " a_kef1_gsm  = N'" & TIRNAK_TEM(TextBox69.Text) & "' ,"
            stext = stext & " a_kef1_adr1 = N'" & TIRNAK_TEM(TextBox70.Text) & "' ,"
            stext = stext & " a_kef1_adr2 = N'" & TIRNAK_TEM(TextBox71.Text) & "' ,"
            stext = stext & " a_kef1_adr3 = N'" & TIRNAK_TEM(TextBox72.Text) & "' ,"
            stext = stext & " a_kef2_tck  = N'" & TIRNAK_TEM(TextBox73.Text) & "' ,"
            stext = stext & " a_kef2_adi  = N'" & TIRNAK_TEM(TextBox74.Text) & "' ,"
            stext = stext & " a_kef2_tlf  = N'" & TIRNAK_TEM(TextBox75.Text) & "' ,"
            stext = stext & " a_kef2_gsm  = N'" & TIRNAK_TEM(TextBox76.Text) & "' ,"
            stext = stext & " a_kef2_adr1 = N'" & TIRNAK_TEM(TextBox77.Text) & "' ,"
            stext = stext & " a_kef2_adr2 = N'" & TIRNAK_TEM(TextBox78.Text) & "' ,"
            stext = stext & " a_kef2_adr3 = N'" & TIRNAK_TEM(TextBox79.Text) & "' ,"
            stext = stext & " a_kef1_baba = N'" & TIRNAK_TEM(TextBox80.Text) & "' ,"
            stext = stext & " a_kef1_ana  = N'" & TIRNAK_TEM(TextBox81.Text) & "' ,"
            stext = stext & " a_kef1_dyer = N'" & TIRNAK_TEM(TextBox82.Text) & "' ,"
            stext = stext & " a_kef1_dtar =  " & TbTarih3.Deger_Oku & " ,"
            stext = stext & " a_kef2_baba = N'" & TIRNAK_TEM(TextBox83.Text) & "' ,"
            stext = stext & " a_kef2_ana  = N'" & TIRNAK_TEM(TextBox84.Text) & "' ,"
            stext = stext & " a_kef2_dyer = N'" & TIRNAK_TEM(TextBox85.Text) & "' ,"
            stext = stext & " a_kef2_dtar =  " & TbTarih4.Deger_Oku & " , "
            stext = stext & " a_ogrup1 = N'" & TIRNAK_TEM(G1.Text) & "' ,"
            stext = stext & " a_ogrup2 = N'" & TIRNAK_TEM(G2.Text) & "' ,"
            stext = stext & " a_ogrup3 = N'" & TIRNAK_TEM(G3.Text) & "' ,"
            stext = stext & " a_ogrup4 = N'" & TIRNAK_TEM(G4.Text) & "' ,"
            stext = stext & " a_fpkod = N'" & TIRNAK_TEM(TextBox88.Text) & "' ,"
            stext = stext & " a_fulke =  " & Val(ComboBox11.SelectedValue) & " ,"
            ' Only the modification user, date and time are refreshed, with the same formats the
            ' insert uses.
            stext = stext & " a_muser = N'" & KUL.KOD & "',"
            stext = stext & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString.ToString) & "',"
            stext = stext & " a_mtime = N'" & Date.Now.ToShortTimeString.ToString & "',"
            stext = stext & " a_issicno = N'" & TIRNAK_TEM(TextBox32.Text) & "',"
            stext = stext & " a_issicaltar = N'" & TTAR.TR2UK(TextBox55.Text) & "',"
            ' The same character-201 extraction as the insert, so both paths store the same
            ' a_perid for the same combo text.
            stext = stext & " a_perid  = " & Val(Trim(Mid(ComboBox6.Text, 201, Len(ComboBox6.Text)))) & ","
            stext = stext & " a_aonk   = " & DOGRU_YANLIS(CheckBox13.Checked) & ", "
            stext = stext & " a_aon    = " & ComboBox9.SelectedIndex & ", "
            stext = stext & " a_son    = " & ComboBox8.SelectedIndex & ", "
            stext = stext & " a_sonk   = " & DOGRU_YANLIS(CheckBox12.Checked) & ", "
            stext = stext & " a_subeid = " & ComboBox15.SelectedValue & ", "
            stext = stext & " a_mahid  = " & Val(B_Tan_Adres.Tag) & ", "
            stext = stext & " a_csifre = '" & TIRNAK_TEM(TextBox45.Text) & "' ,"
            stext = stext & " a_toprisklim=  " & TNsayi3.D_Deger & " ,"
            stext = stext & " a_tckimlik  = N'" & TIRNAK_TEM(TextBox47.Text) & "' ,"
            stext = stext & " a_serino    = N'" & TIRNAK_TEM(TextBox49.Text) & "',"
            stext = stext & " a_baba      = N'" & TIRNAK_TEM(TextBox50.Text) & "'  ,"
            stext = stext & " a_ana       = N'" & TIRNAK_TEM(TextBox48.Text) & "'  ,"
            stext = stext & " a_dogyer    = N'" & TIRNAK_TEM(TextBox46.Text) & "' ,"
            stext = stext & " a_dogtar    =   " & TbTarih5.Deger_Oku & "  ,"
            stext = stext & " a_kangr     = N'" & TIRNAK_TEM(TextBox44.Text) & "' ,"
            stext = stext & " a_dini      = N'" & TIRNAK_TEM(TextBox43.Text) & "' ,"
            stext = stext & " a_uyruk     = N'" & TIRNAK_TEM(TextBox42.Text) & "' ,"
            stext = stext & " a_ili       = N'" & TIRNAK_TEM(TextBox39.Text) & "' ,"
            stext = stext & " a_ilce      = N'" & TIRNAK_TEM(TextBox40.Text) & "' ,"
            stext = stext & " a_mahalle   = N'" & TIRNAK_TEM(TextBox41.Text) & "', "
            stext = stext & " a_cilt      = N'" & TIRNAK_TEM(TextBox38.Text) & "' ,"
            stext = stext & " a_aile      = N'" & TIRNAK_TEM(TextBox37.Text) & "' ,"
            stext = stext & " a_cuzdan    = N'" & TIRNAK_TEM(TextBox36.Text) & "' ,"
            stext = stext & " a_veryer    = N'" & TIRNAK_TEM(TextBox35.Text) & "' ,"
            stext = stext & " a_versebeb  = N'" & TIRNAK_TEM(TextBox34.Text) & "' ,"
            stext = stext & " a_vertar    = N'" & TTAR.TR2UK(TextBox33.Text) & "' ,"
            stext = stext & " a_puancarp  =   " & Tsayi3.D_Deger & " ,"
            stext = stext & " a_ref_cari_id = " & Val(TextBox86.Tag) & " "
            ' The target row is Val(K_ID.Text). An empty K_ID gives 0, so the statement then
            ' targets a_id = 0.
            stext = stext & " Where a_id = " & Val(K_ID.Text) & ""

            ' On success CARI_ISLEM runs for the existing id with the same arguments as the insert
            ' path. kimlik_gun receives K_ID.Text as text, not the Val result.
            If SQL_KOS(stext) = True Then
                CARI_ISLEM(Val(K_ID.Text), Val(V_SIL(Tsayi1.TextBox1.Text)), Ttextbox3.TextBox1.Text, Val(V_SIL(Tsayi2.TextBox1.Text)), Ttextbox4.TextBox1.Text, TbTarih6.TextBox1.Text, TbTarih7.TextBox1.Text)
                kimlik_gun(K_ID.Text, 2)
            Else
                SORU("Uyarı", "Kayıt Güncellenemedi :" & vbCrLf & X_SQL_HATASI.Hata_Metni, "T")
                TextBox1.Focus()
                Exit Sub
            End If

            ' The dependent saves run after the main update, in the same order as the insert path.
            Calisanlari_Kaydet()
            Ozel_Gun_Kaydet()
            Banka_Kaydet()
            SORU("Bilgi", "Kayıt Güncellendi", "T")
            TextBox1.Focus()
            ' Same hide rule as the insert path. The form is hidden and the method ends when
            ' TextBox56 holds 1.
            If TextBox56.Text = 1 Then Me.Visible = False : Exit Sub
            ' Here a checked CheckBox1 also sets the form back to new-record mode by setting KKON
            ' to X_YENI_KAYIT in green. When it is unchecked, the edited record stays on screen
            ' without reloading.
            If CheckBox1.Checked = True Then
                TextBox1.Text = ""
                BOSALT()
                K_ID.Text = ""
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
            End If
            TextBox1.Focus()
        End If
    End Sub

End Class
