' Saves the bank transaction shown on the BANKA_ISLEM form, as a new record when KKON shows
' X_YENI_KAYIT or as an edit of the loaded record when it shows X_ESKI_KAYIT. A chain of checks
' runs first; each one warns, moves focus and exits on failure. Types 65 and 66 are then written
' through XBanka_Dekontlari, and the remaining types are written straight to the nakitgc table,
' mirrored through TERS_ISLEM and posted to bank, cash or customer balances through BG. Tag
' properties on the form carry the last saved values, which an edit uses to reverse the old
' postings before applying the new ones.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class BANKA_ISLEM
    Inherits Form


    ''' <summary>
    ''' Save handler. Validation comes first, then one of four write paths: insert or update, each
    ''' split into type 65, type 66 and a generic path. The 65 and 66 paths show their own message,
    ''' refresh the form with Yenile("Button11") and exit. Only the generic paths go on to the
    ''' CheckBox1 reset at the end.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click

        Dim S00_SQL_Sorgu As String = ""
        Dim dttemp As New DataTable
        ' Bank id, read from Txt_BnkKod.Tag rather than from the code typed in the box. Val gives
        ' 0 when the tag is empty, which the check further down rejects.
        Dim tut As Long = 0
        Dim Nakit_IslemTur As Long = 0
        ' Direction code read from the type's a_gc column. The balance postings only act on "G"
        ' and "C", and each of the two gives the bank and the counter account opposite letter
        ' flags.
        Dim Nakit_IslemGc As String = ""
        ' The bank's a_isldov value. When it is not -1, the form's currency (dtur.Tag) must match
        ' it.
        Dim NakitGc_Id As Long = 0
        Dim DovModu As Long = 0
        ' Id of the counter account (customer, cash box or other bank), resolved from the code in
        ' TextBox6. Which table it comes from depends on Label12.
        Dim Hesap_Id As Long = 0
        Dim dttemp2 As New DataTable
        ' Set to 1 only for types 65 and 66 on a bank whose a_hesgun is above 0. While it is 1,
        ' the bank's own balance postings are skipped.
        Dim bloke As Long = 0
        Dim hata_msg As String = ""

        ' A transaction type must be selected. With no SelectedValue the save stops with a
        ' warning.
        If ComboBox4.SelectedValue Is Nothing Then
            SORU("Uyarı", "Lütfen İşlem Türü Seçiniz.", "T")
            ComboBox4.Focus()
            Exit Sub
        End If
        ' Val turns a non-numeric SelectedValue into 0, so an unknown type becomes type 0 here
        ' instead of raising an error.
        Nakit_IslemTur = Val(Trim(ComboBox4.SelectedValue.ToString))
        Nakit_IslemGc = Trim(eyaz.VT_BILGI(KUL.tper & "maxid", "a_id", "a_gc", Nakit_IslemTur))
        tut = Val(Txt_BnkKod.Tag)


        ' For an existing record, MuhasebeKontrol returning True blocks the save. The message it
        ' fills into hata_msg is what the user sees.
        If KKON.Text = X_ESKI_KAYIT Then
            'MUHASEBE ENTEGRASYON KONTROLÜ
            If genel.MuhasebeKontrol("nakitgc", Nakit_IslemTur, Val(K_ID.Text), hata_msg, Sozlukde_Bul("Evrak Düzeltilemez", L_LISAN)) = True Then
                MKUTU(hata_msg, "T", "Uyarı")
                Exit Sub
            End If
        End If

        If tut = 0 Then
            SORU("Uyarı", "Hatalı Banka kodu", "T")
            Txt_BnkKod.Focus()
            Exit Sub
        End If

        ' TextBox12.Tag holds the account-plan id. An account whose a_tur is "A" is refused,
        ' because the message asks for a sub-account instead.
        If VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_tur", Val(TextBox12.Tag)) = "A" Then
            SORU("Uyarı", "Lütfen Bir Tali Hesap Seçiniz.", "T")
            TextBox12.Focus()
            Exit Sub
        End If

        ' Types 85, 86 and 97 can never be saved from this form, whether new or existing. They are
        ' rejected before any further checks run.
        If Nakit_IslemTur = 85 Or Nakit_IslemTur = 86 Then
            SORU("Uyarı", "Banka Kredi İşlemeri Eklenemez / Güncellenemez.", "T")
            Exit Sub
        End If

        If Nakit_IslemTur = 97 Then
            SORU("Uyarı", "Visa Tahsil Fişi Eklenemez / Güncellenemez.", "T")
            Exit Sub
        End If
        ' An existing type 65 record whose Label28.Tag is 0 (shown as collected after a save)
        ' cannot be changed here.
        If Nakit_IslemTur = 65 And Val(Label28.Tag) = 0 Then
            SORU("Uyarı", "Visa Tahsil Belgesi ile Tahsil Edilmiş Belge Güncellenemez.", "T")
            Exit Sub
        End If

        bloke = 0

        ' Only types 65 and 66 take the blocked state from the bank, and only they pass the due
        ' date through Vade_Tahsil_TarihiKontrol. For example, a bank with a_hesgun = 3 gives
        ' bloke = 1, while a_hesgun = 0 gives bloke = 0.
        If (Nakit_IslemTur = 65) Or (Nakit_IslemTur = 66) Then
            If Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_hesgun", tut)) > 0 Then
                bloke = 1
            Else
                bloke = 0
            End If
            TbTarih2.TextBox1.Text = Vade_Tahsil_TarihiKontrol(TbTarih2.TextBox1.Text)
        Else
            bloke = 0
        End If

        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "Banka işlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub

        End If

        ' Label12 decides what kind of account TextBox6 refers to. It is compared against
        ' dictionary texts from Sozlukde_Bul in the current language, so these checks work
        ' whatever language the UI uses. An empty Label13 means the typed code did not resolve to
        ' a name. Type 66 may have no customer at all.
        If Trim(Label13.Text) = "" And Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
            If Not (Nakit_IslemTur = 66) Then
                SORU("Uyarı", "Cari hesap hatalı", "T")
                TextBox6.Focus()
                Exit Sub
            End If
        End If

        If Trim(Label13.Text) = "" And Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then
            SORU("Uyarı", "Kasa hesabı hatalı", "T")
            TextBox6.Focus()
            Exit Sub
        End If

        If Trim(Label13.Text) = "" And Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
            SORU("Uyarı", "Banka hesabı hatalı", "T")
            TextBox6.Focus()
            Exit Sub
        End If

        ' D_Deger returns the numeric amount. Zero is refused, but the sign is not checked here.
        If TNsayi1.D_Deger() = 0 Then
            SORU("Uyarı", "Tutar sıfır olamaz.", "T")
            TNsayi1.Focus()
            Exit Sub
        End If

        ' An empty Label12 means the transaction has no counter account, so Hesap_Id stays 0 and
        ' no cash, customer or second-bank posting happens later.
        If Label12.Text = "" Then
            Hesap_Id = 0
        End If

        If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
            Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox6.Text)))
        End If

        If Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then
            Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", TextBox6.Text)))
            DovModu = Val(VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_isldov", Hesap_Id))
        End If

        If Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
            Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "banka", "a_kod", "a_id", TextBox6.Text)))
            DovModu = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_isldov", Hesap_Id))
        End If

        ' NakitGc_Id is read from the bank selected in Txt_BnkKod (tut), not from the counter
        ' account.
        NakitGc_Id = Val(VT_BILGI(KUL.tfrm & "banka", "a_id", "a_isldov", tut))


        ' A zero Hesap_Id means the code lookup found nothing. Each account kind gets its own
        ' message. Any other non-empty Label12 value also exits, without a message, unless the
        ' type is 66.
        If Hesap_Id = 0 Then

            If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
                If Not (Nakit_IslemTur = 66) Then
                    SORU("Uyarı", "Hatalı Cari kodu", "T")
                    TextBox6.Focus()
                    Exit Sub
                End If
            End If
            If Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then
                SORU("Uyarı", "Hatalı Kasa kodu", "T")
                TextBox6.Focus()
                Exit Sub
            End If
            If Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
                SORU("Uyarı", "Hatalı Banka kodu", "T")
                TextBox6.Focus()
                Exit Sub
            End If
            If Not Label12.Text = "" Then
                If Not (Nakit_IslemTur = 66) Then
                    TextBox6.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' Confirms that a bank row with id tut actually exists before anything is written. A tag
        ' left over from a deleted bank is stopped here.
        S00_SQL_Sorgu = ""
        S00_SQL_Sorgu = "SELECT TOP 1 a_id"
        S00_SQL_Sorgu += " FROM " & KUL.tfrm & "banka"
        S00_SQL_Sorgu += " WHERE(a_id = " & tut & ")"
        dttemp2 = SQL_TABLO(S00_SQL_Sorgu)

        If Not dttemp2.Rows.Count > 0 Then
            SORU("Uyarı", "Banka Kaydı Bulunamadı", "T")
            Txt_BnkKod.Focus()
            Exit Sub
        End If

        ' For a bank-to-bank transfer, the counter bank must differ from the source bank.
        ' Otherwise the same balance would be credited and debited.
        If Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
            If Hesap_Id = tut Then
                SORU("Uyarı", "Virman İşleminde iki farklı banka seçilmelidir.", "T")
                TextBox6.Focus()
                Exit Sub
            End If
        End If

        ' When parameter "098" is 1, CariIslemKontrol gets a veto over types 27, 28, 65, 66 and
        ' 74. The check runs even when Hesap_Id is not a customer.
        If Val(Parametre(-1, "098")) = 1 Then
            If Nakit_IslemTur = 27 Or Nakit_IslemTur = 28 Or Nakit_IslemTur = 65 Or Nakit_IslemTur = 66 Or Nakit_IslemTur = 74 Then
                If Not CariIslemKontrol(Hesap_Id, Nakit_IslemTur) Then
                    TextBox6.Focus()
                    Exit Sub
                End If
            End If
        End If

        ' Types 25 and 26 need the cash-box permission check on the counter account. After that,
        ' Kasa_Islem_Kontrol is called differently for new and existing records: a new record
        ' passes the cash-box id with zeros, and an existing record passes 0 with its own id and
        ' type.
        If Nakit_IslemTur = 25 Or Nakit_IslemTur = 26 Then
            If genel.KasaBanka_Yetki_Kontrol("Kasa", Hesap_Id) = False Then
                Exit Sub
            End If
        End If

        If KKON.Text = X_YENI_KAYIT Then
            If (Nakit_IslemTur = 25 Or Nakit_IslemTur = 26) Then
                If genel.Kasa_Islem_Kontrol(Hesap_Id, 0, 0, KKON.Text, TbTarih5.TextBox1.Text) = False Then
                    Exit Sub
                End If
            End If
        Else
            If (Nakit_IslemTur = 25 Or Nakit_IslemTur = 26) Then
                If genel.Kasa_Islem_Kontrol(0, Val(K_ID.Text), Nakit_IslemTur, KKON.Text, TbTarih5.TextBox1.Text) = False Then
                    Exit Sub
                End If
            End If
        End If


        ' When MaliDonemKontrolPrm is 1, the transaction date in TbTarih5 must pass
        ' MaliDonemKontrol, or the save stops.
        If genel.MaliDonemKontrolPrm = 1 Then
            If genel.MaliDonemKontrol(TbTarih5.TextBox1.Text) = False Then
                Exit Sub
            End If
        End If

        ' New-record path. Type 65 and type 66 are handed to XBanka_Dekontlari, and all other
        ' types are inserted here with a number from MAX_FIS_BANKA.
        If KKON.Text = X_YENI_KAYIT Then

            If Nakit_IslemTur = 85 Or
                Nakit_IslemTur = 86 Then
                If VT_BILGI(KUL.tfrm & "banka", "a_id", "a_tur", tut) <> LX_BANKAKREDI Then
                    SORU("Uyarı", "Seçilen Bankanın Türü [Kredi Hesabı] Olmalı", "T")
                    TextBox8.Focus()
                    Exit Sub
                End If
            End If

            ' Currency check for a new record. For example, with NakitGc_Id = 2, the save only
            ' proceeds when dtur.Tag is also 2. A value of -1 skips the check.
            If Not NakitGc_Id = -1 Then
                If (Not Val(dtur.Tag) = NakitGc_Id) Then
                    SORU("Uyarı", "Seçilen Bankanın İşlem Döviz Cinsi Uygun Değil.", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If
            End If


10:         '  'Islem no işlemci tarafından girilirse, buna gore yeni islem no üret.
            ' If another record of the same type already uses this transaction number,
            ' IslemNoGetir(1) is called and the check repeats. The loop ends only when no row
            ' matches, so it depends on IslemNoGetir changing the number held in TextBox7.
            S00_SQL_Sorgu = "SELECT a_tur, a_islemno"
            S00_SQL_Sorgu += " FROM " & KUL.tper & "nakitgc"
            ' Single quotes in the number are doubled so the text stays inside its N'...' literal.
            S00_SQL_Sorgu += " WHERE a_tur=" & Nakit_IslemTur & " AND a_islemno=N" & "'" & Replace(TextBox7.Text, "'", "''") & "';"
            dttemp = SQL_TABLO(S00_SQL_Sorgu, "T", False, False, False)

            If Not dttemp.Rows.Count = 0 Then
                IslemNoGetir(1)
                GoTo 10
            End If


            ' Type 65 (named "Kredi Kartı Satış" in the dekont) is always stored as blocked
            ' (V18_Bloke = 1), whatever bloke was set to above. Installments come from ComboBox6
            ' only when ComboBox5 index 1 is chosen; any other index gives 1.
            If Nakit_IslemTur = 65 Then

                Dim BankaDekont As New XBanka_Dekontlari
                BankaDekont.V00_id = 0
                BankaDekont.V00_tur = 65
                BankaDekont.V00_TurAdi = "Kredi Kartı Satış"
                BankaDekont.V01_Banka_Id = tut
                BankaDekont.V01_Cari_Id = Hesap_Id
                BankaDekont.V01_Kasa_Id = 0
                BankaDekont.V01_VBanka_Id = 0
                BankaDekont.V02_IslemNosu = TextBox7.Text
                BankaDekont.V03_BelgeNosu = TextBox8.Text
                BankaDekont.V04_RefId = Hesap_Id
                BankaDekont.V05_TahsilTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V05_Tarihi = TbTarih5.TextBox1.Text
                BankaDekont.V05_VadeTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V06_Aciklama = TextBox9.Text
                BankaDekont.V07_Tutar = TNsayi1.D_Deger()
                BankaDekont.V08_IslemYeri = "BANKA"
                BankaDekont.V09_YerTur = 0
                BankaDekont.V10_YerId = 0
                BankaDekont.V11_Dovid = Val(dtur.Tag)
                BankaDekont.V12_Dovkur = Val(dkur.Text)
                BankaDekont.V13_Dovtut = Val(dtut.Text)
                BankaDekont.V14_MasMer = Val(ComboBox8.SelectedValue)
                BankaDekont.V14_MasYer = Val(ComboBox7.SelectedValue)
                BankaDekont.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                BankaDekont.V16_Cekim_Tur = ComboBox5.SelectedIndex
                BankaDekont.V16_Cekim_Turu = ComboBox5.Text
                If ComboBox5.SelectedIndex = 1 Then
                    BankaDekont.V17_Cekim_Taksit = Val(ComboBox6.Text)
                Else
                    BankaDekont.V17_Cekim_Taksit = 1
                End If
                BankaDekont.V18_Bloke = 1
                BankaDekont.V19_VardiyaId = 0
                BankaDekont.V20_HesapPlanID = 0
                ' Dekont_Ekle does the writing for this type. The handler itself posts no balances
                ' for it, and it exits before the CheckBox1 reset.
                BankaDekont.Dekont_Ekle(65)

                SORU("Bilgi", "Banka İşlemi Kaydedildi.", "T")
                KKON.Text = X_ESKI_KAYIT
                Yenile("Button11")
                Exit Sub
            ElseIf Nakit_IslemTur = 66 Then

                ' Type 66 (named "Banka Komisyon Kesintisi") is stored unblocked. Its exchange
                ' rate and currency amount first pass through V_SIL before Val.
                Dim BankaDekont As New XBanka_Dekontlari
                BankaDekont.V00_tur = 66
                BankaDekont.V00_TurAdi = "Banka Komisyon Kesintisi"
                BankaDekont.V01_Banka_Id = tut
                BankaDekont.V01_Cari_Id = Hesap_Id
                BankaDekont.V02_IslemNosu = TextBox7.Text
                BankaDekont.V03_BelgeNosu = TextBox8.Text
                BankaDekont.V04_RefId = Hesap_Id
                BankaDekont.V05_Tarihi = TbTarih5.TextBox1.Text
                BankaDekont.V05_TahsilTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V05_VadeTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V06_Aciklama = TextBox9.Text
                BankaDekont.V07_Tutar = TNsayi1.D_Deger()
                BankaDekont.V08_IslemYeri = "BANKA"
                BankaDekont.V09_YerTur = 0
                BankaDekont.V10_YerId = 0
                BankaDekont.V11_Dovid = Val(dtur.Tag)
                BankaDekont.V12_Dovkur = Val(V_SIL(dkur.Text))
                BankaDekont.V13_Dovtut = Val(V_SIL(dtut.Text))
                BankaDekont.V14_MasMer = Val(ComboBox8.SelectedValue)
                BankaDekont.V14_MasYer = Val(ComboBox7.SelectedValue)
                BankaDekont.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                BankaDekont.V16_Cekim_Turu = ComboBox5.Text

                ' Indexes 0 and 2 mean a single payment. Index 1, and any other index including
                ' -1, read the count from ComboBox6; for example, index 1 with "6" gives 6
                ' installments.
                Select Case ComboBox5.SelectedIndex
                    Case 0
                        BankaDekont.V17_Cekim_Taksit = 1
                    Case 1
                        BankaDekont.V17_Cekim_Taksit = Val(ComboBox6.Text)
                    Case 2
                        BankaDekont.V17_Cekim_Taksit = 1
                    Case Else
                        BankaDekont.V17_Cekim_Taksit = Val(ComboBox6.Text)
                End Select

                BankaDekont.V18_Bloke = 0
                BankaDekont.Dekont_Ekle(66)

                SORU("Bilgi", "Banka İşlemi Kaydedildi.", "T")
                KKON.Text = X_ESKI_KAYIT
                Yenile("Button11")
                Exit Sub

            Else

                'ISLEM TARIHINI TEKRAR KONTROL EDIYORUZ.


14:             If Not Nakit_IslemTur = 65 Or Not Nakit_IslemTur = 66 Or Not Nakit_IslemTur = 97 Then
                    ' In this branch, the due-date box takes the transaction date before it is
                    ' written to a_vtarih and a_ttarih below.
                    TbTarih2.TextBox1.Text = TbTarih5.TextBox1.Text
                End If

                ' The new id is placed in K_ID before the INSERT. That one value fills a_id and
                ' a_yerid, and later the mirror record's T11_YER_ID.
                K_ID.Text = TSAY.MAX_FIS_BANKA(Nakit_IslemTur, 1)

                S00_SQL_Sorgu = ""
                ' INSERT ... SELECT with literal columns and no FROM clause inserts exactly one
                ' row. Since types 65 and 66 have already left, bloke is 0 on this path.
                S00_SQL_Sorgu = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_bloke, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_did, a_dtut, a_dkur, a_masmer, a_masyer, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_hplan_id, a_vtarih, a_ttarih)"
                S00_SQL_Sorgu += " SELECT "
                S00_SQL_Sorgu += " " & Nakit_IslemTur & " AS a_tur, "
                S00_SQL_Sorgu += " " & K_ID.Text & " AS a_id, "
                S00_SQL_Sorgu += " N" & "'" & Nakit_IslemGc & "'" & " AS a_gc, "
                S00_SQL_Sorgu += " " & tut & " AS a_banka_id, "
                S00_SQL_Sorgu += " " & bloke & " AS a_bloke, "

                S00_SQL_Sorgu += " N" & "'" & Replace(TextBox7.Text, "'", "''") & "'" & " AS a_islemno, "
                S00_SQL_Sorgu += " N" & "'" & Replace(TextBox8.Text, "'", "''") & "'" & " AS a_belgeno, "

                S00_SQL_Sorgu += "  " & Hesap_Id & "  AS a_ref_id, "
                S00_SQL_Sorgu += " N" & "'" & TbTarih5.TarihUk() & "'" & " AS a_tarih, "
                S00_SQL_Sorgu += " N" & "'" & TIRNAK_TEM(TextBox9.Text) & "'" & " AS a_ack, "
                S00_SQL_Sorgu += " " & TNsayi1.D_Deger() & " AS a_mebla, "
                S00_SQL_Sorgu += " 'BANKA' AS a_yer, "
                S00_SQL_Sorgu += " " & Nakit_IslemTur & " AS a_yertur, "
                S00_SQL_Sorgu += " " & K_ID.Text & " AS a_yerid, "
                S00_SQL_Sorgu += " " & Val(dtur.Tag) & " AS a_did, "
                S00_SQL_Sorgu += " " & Val(dtut.Text) & " AS a_dtut, "
                S00_SQL_Sorgu += " " & Val(dkur.Text) & " AS a_dkur, "
                S00_SQL_Sorgu += " " & Val(ComboBox8.SelectedValue) & " AS a_masmer, "
                S00_SQL_Sorgu += " " & Val(ComboBox7.SelectedValue) & " AS a_masyer, "
                ' A branch value of 0 is stored as NULL instead of 0.
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    S00_SQL_Sorgu += "  Null As a_sube_id, "
                Else
                    S00_SQL_Sorgu += "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
                End If
                S00_SQL_Sorgu += " N" & "'" & KUL.KOD & "'" & " AS a_cuser, "
                ' Creation and modification stamps are the same at insert time. The date passes
                ' through TTAR.TR2UK, while the time string uses the current culture's short
                ' format.
                S00_SQL_Sorgu += " N" & "'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_cdate, "
                S00_SQL_Sorgu += " N" & "'" & Date.Now.ToShortTimeString & "'" & " AS a_ctime, "
                S00_SQL_Sorgu += " N" & "'" & KUL.KOD & "'" & " AS a_muser, "
                S00_SQL_Sorgu += " N" & "'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & " AS a_mdate, "
                S00_SQL_Sorgu += " N" & "'" & Date.Now.ToShortTimeString & "'" & " AS a_mtime,"
                S00_SQL_Sorgu += " " & Val(TextBox12.Tag) & " AS a_hplan_id ,"
                S00_SQL_Sorgu += " " & TbTarih2.Deger_Oku() & " AS a_vtarih, "
                S00_SQL_Sorgu += " " & TbTarih2.Deger_Oku() & " AS a_ttarih "

                ' Everything below runs only if SQL_KOS reports success. The mirror record is
                ' added first, and balances are posted only if TERS_ISLEM.EKLE returns True.
                If SQL_KOS(S00_SQL_Sorgu) Then

                    Dim Terstemp As New TERS_ISLEM
                    Terstemp.T03_T_ID = Hesap_Id
                    Terstemp.T04_ISLEM_NO = TextBox7.Text
                    Terstemp.T05_BELGE_NO = TextBox8.Text
                    Terstemp.T06_REF_ID = Hesap_Id
                    Terstemp.T07_TARIH = TbTarih5.TextBox1.Text
                    Terstemp.T14_VTARIH = TbTarih2.TextBox1.Text
                    ' The mirror record's note is prefixed with the bank name shown on the form.
                    Terstemp.T08_ACK = Lbl_BnkAdi.Text & " " & TIRNAK_TEM(TextBox9.Text)
                    Terstemp.T09_MEBLA = TNsayi1.D_Deger()
                    Terstemp.T10_YER = "BANKA"
                    Terstemp.T11_YER_ID = K_ID.Text
                    Terstemp.T12_YER_TUR = Nakit_IslemTur
                    Terstemp.T15_D_ID = Val(dtur.Tag)
                    Terstemp.T16_D_TUT = Val(dtut.Text)
                    Terstemp.T17_D_KUR = Val(dkur.Text)
                    Terstemp.T18_SUBE_ID = Val(CB_IS_SUBE.SelectedValue)

                    If Terstemp.EKLE(Nakit_IslemTur) = True Then

                        ' Balance posting for a new record, chosen by account kind and direction.
                        ' For "G", the bank gets "B+" and the cash box or customer gets "A+"; for
                        ' "C", the flags swap. For example, a "G" amount of 100 with a cash
                        ' counter account calls banka_guncelle(tut,100,"B+") and
                        ' kasa_guncelle(Hesap_Id,100,"A+").
                        If Label12.Text = "" Then

                            If Nakit_IslemGc = "G" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "B+")
                                End If
                            End If

                            If Nakit_IslemGc = "C" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                End If
                            End If

                        End If

                        If Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then

                            If Nakit_IslemGc = "G" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "B+")
                                End If
                                BG.kasa_guncelle(Hesap_Id, TNsayi1.D_Deger(), "A+")
                            End If

                            If Nakit_IslemGc = "C" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                End If
                                BG.kasa_guncelle(Hesap_Id, TNsayi1.D_Deger(), "B+")
                            End If

                        End If

                        If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then

                            If Nakit_IslemGc = "G" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "B+")
                                End If
                                BG.cari_guncelle(Hesap_Id, TNsayi1.D_Deger(), "A+")
                            End If

                            If Nakit_IslemGc = "C" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                End If
                                BG.cari_guncelle(Hesap_Id, TNsayi1.D_Deger(), "B+")
                            End If

                        End If

                        ' A bank-to-bank transfer is posted only for direction "C": the source
                        ' bank takes "A+" and the counter bank takes "B+".
                        If Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
                            If Nakit_IslemGc = "C" Then
                                If bloke = 0 Then
                                    BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                End If
                                If bloke = 0 Then
                                    BG.banka_guncelle(Hesap_Id, TNsayi1.D_Deger(), "B+")
                                End If
                            End If
                        End If


                    End If

                    ' These Tags keep the saved counter code, bank name, amount and collection
                    ' flag. A later edit of this record reads TextBox6.Tag and TNsayi1.Tag to
                    ' reverse exactly what was posted here.
                    ComboBox4.Tag = ComboBox4.Text
                    TextBox6.Tag = TextBox6.Text
                    Lbl_BnkAdi.Tag = Lbl_BnkAdi.Text
                    TNsayi1.Tag = TNsayi1.D_Deger()
                    ' Label28.Tag 0 is shown as collected and 1 as not collected. The update path
                    ' writes it back as a_bloke and uses it to decide whether bank balances move.
                    If bloke = 0 Then
                        Label28.Text = "Tahsil Edilmiş"
                        Label28.Tag = 0
                    Else
                        Label28.Text = "Tahsil Edilmemiş"
                        Label28.Tag = 1
                    End If

                    ' The record is now shown as existing. Bank, type and counter-account inputs
                    ' are locked, so an edit keeps them fixed.
                    KKON.Text = X_ESKI_KAYIT
                    KKON.ForeColor = Color.Red

                    Txt_BnkKod.Enabled = False
                    Btn_BnkY.Enabled = False
                    ComboBox4.Enabled = False
                    TextBox6.Enabled = False
                    Button7.Enabled = False

                    GroupBox1.Visible = True
                    GroupBox2.Visible = False

                    TextBox8.Focus()

                End If

            End If

        Else


            ' Update path. It repeats the currency check against the bank before any write.
            If Not NakitGc_Id = -1 Then
                If (Not Val(dtur.Tag) = NakitGc_Id) Then
                    SORU("Uyarı", "Seçilen Bankanın İşlem Döviz Cinsi Uygun Değil.", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If
            End If


            ' Editing a type 65 record is a delete followed by a re-add. The customer dekont of
            ' type 23 and every nakitgc type 65 row sharing a_kkt_mas are removed, then a fresh
            ' dekont is created with id 0, so the record does not keep its old K_ID.
            If Nakit_IslemTur = 65 Then

                Dim esks As New XCari.XCari_Hesap_Dekontlari
                esks.Dekont_Sil(23, Val(a_kkt_mas.Text))
                'dekont tablosundan sil
                S00_SQL_Sorgu = ""
                S00_SQL_Sorgu = "DELETE "
                S00_SQL_Sorgu += " FROM " & KUL.tper & "nakitgc "
                S00_SQL_Sorgu += " WHERE a_tur= 65 AND a_kkt_mas=" & Val(a_kkt_mas.Text) & ""
                ' The result of the delete is not checked; the re-add runs either way.
                If SQL_KOS(S00_SQL_Sorgu) Then
                End If

                Dim BankaDekont As New XBanka_Dekontlari
                BankaDekont.V00_id = 0
                BankaDekont.V00_tur = 65
                BankaDekont.V00_TurAdi = "Kredi Kartı Satış"
                BankaDekont.V01_Banka_Id = tut
                BankaDekont.V01_Cari_Id = Hesap_Id
                BankaDekont.V01_Kasa_Id = 0
                BankaDekont.V01_VBanka_Id = 0
                BankaDekont.V02_IslemNosu = TextBox7.Text
                BankaDekont.V03_BelgeNosu = TextBox8.Text
                BankaDekont.V04_RefId = Hesap_Id
                BankaDekont.V05_TahsilTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V05_Tarihi = TbTarih5.TextBox1.Text
                BankaDekont.V05_VadeTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V06_Aciklama = TextBox9.Text
                BankaDekont.V07_Tutar = TNsayi1.D_Deger()
                BankaDekont.V08_IslemYeri = "BANKA"
                BankaDekont.V09_YerTur = 0
                BankaDekont.V10_YerId = 0
                BankaDekont.V11_Dovid = Val(dtur.Tag)
                BankaDekont.V12_Dovkur = Val(dkur.Text)
                BankaDekont.V13_Dovtut = Val(dtut.Text)
                BankaDekont.V14_MasMer = Val(ComboBox8.SelectedValue)
                BankaDekont.V14_MasYer = Val(ComboBox7.SelectedValue)
                BankaDekont.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                BankaDekont.V16_Cekim_Tur = ComboBox5.SelectedIndex
                BankaDekont.V16_Cekim_Turu = ComboBox5.Text
                If ComboBox5.SelectedIndex = 1 Then
                    BankaDekont.V17_Cekim_Taksit = Val(ComboBox6.Text)
                Else
                    BankaDekont.V17_Cekim_Taksit = 1
                End If
                BankaDekont.V18_Bloke = 1
                BankaDekont.V19_VardiyaId = 0
                BankaDekont.V20_HesapPlanID = 0
                BankaDekont.Dekont_Ekle(65)


                SORU("Bilgi", "Banka İşlemi Kaydedildi.", "T")
                KKON.Text = X_ESKI_KAYIT
                Yenile("Button11")
                Exit Sub
            ElseIf Nakit_IslemTur = 66 Then

                ' Editing a type 66 record keeps its id. Dekont_Bul loads the stored record first,
                ' so any field not set below keeps its stored value, and Dekont_Duzelt writes the
                ' record back under K_ID.
                Dim BankaDekont As New XBanka_Dekontlari
                BankaDekont.Dekont_Bul(66, Val(K_ID.Text))
                BankaDekont.V00_tur = 66
                BankaDekont.V00_id = Val(K_ID.Text)
                BankaDekont.V00_TurAdi = "Banka Komisyon Kesintisi"
                BankaDekont.V01_Banka_Id = tut
                BankaDekont.V01_Cari_Id = Hesap_Id
                BankaDekont.V02_IslemNosu = TextBox7.Text
                BankaDekont.V03_BelgeNosu = TextBox8.Text
                BankaDekont.V04_RefId = Hesap_Id
                BankaDekont.V05_Tarihi = TbTarih5.TextBox1.Text
                BankaDekont.V05_TahsilTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V05_VadeTarihi = TbTarih2.TextBox1.Text
                BankaDekont.V06_Aciklama = TextBox9.Text
                BankaDekont.V07_Tutar = TNsayi1.D_Deger()
                BankaDekont.V11_Dovid = Val(dtur.Tag)
                BankaDekont.V12_Dovkur = Val(V_SIL(dkur.Text))
                BankaDekont.V13_Dovtut = Val(V_SIL(dtut.Text))
                BankaDekont.V14_MasMer = Val(ComboBox8.SelectedValue)
                BankaDekont.V14_MasYer = Val(ComboBox7.SelectedValue)
                BankaDekont.V15_SubeId = Val(CB_IS_SUBE.SelectedValue)
                BankaDekont.V16_Cekim_Turu = ComboBox5.Text

                Select Case ComboBox5.SelectedIndex
                    Case 0
                        BankaDekont.V17_Cekim_Taksit = 1
                    Case 1
                        BankaDekont.V17_Cekim_Taksit = Val(ComboBox6.Text)
                    Case 2
                        BankaDekont.V17_Cekim_Taksit = 1
                    Case Else
                        BankaDekont.V17_Cekim_Taksit = Val(ComboBox6.Text)
                End Select

                BankaDekont.V18_Bloke = 0
                BankaDekont.Dekont_Duzelt(66, Val(K_ID.Text))

                SORU("Bilgi", "Banka İşlemi Güncellendi.", "T")
                KKON.Text = X_ESKI_KAYIT
                Yenile("Button11")
                Exit Sub

            Else

                ' Generic update. It is keyed by both type and id, so the same id under another
                ' type is left alone. The bank id, type and direction are not changed here.
                S00_SQL_Sorgu = ""
                S00_SQL_Sorgu += " UPDATE " & KUL.tper & "nakitgc SET "
                S00_SQL_Sorgu += " a_islemno = N" & "'" & Replace(TextBox7.Text, "'", "''") & "', "
                S00_SQL_Sorgu += " a_belgeno = N" & "'" & Replace(TextBox8.Text, "'", "''") & "', "
                S00_SQL_Sorgu += " a_ref_id  =  " & Hesap_Id & " , "
                S00_SQL_Sorgu += " a_tarih   = " & TbTarih5.Deger_Oku() & " , "
                S00_SQL_Sorgu += " a_vtarih  = " & TbTarih2.Deger_Oku() & " , "
                S00_SQL_Sorgu += " a_ttarih  = " & TbTarih2.Deger_Oku() & " , "
                S00_SQL_Sorgu += " a_ack     = N" & "'" & TIRNAK_TEM(TextBox9.Text) & "'" & ", "
                S00_SQL_Sorgu += " a_mebla   = " & TNsayi1.D_Deger() & ", "
                S00_SQL_Sorgu += " a_hplan_id = " & Val(TextBox12.Tag) & " , "
                ' The stored blocked state follows Label28.Tag, not bloke.
                S00_SQL_Sorgu += " a_bloke   = " & Val(Label28.Tag) & " , "
                ' Installment columns are written only while ComboBox5 is visible, using the same
                ' index rule as the dekont paths. For example, index 0 gives a_taksay = 1.
                If ComboBox5.Visible = True Then
                    S00_SQL_Sorgu += " a_tektal  = " & ComboBox5.SelectedIndex & " , "
                    Select Case ComboBox5.SelectedIndex
                        Case 0
                            S00_SQL_Sorgu += " a_taksay  = " & 1 & " , "
                        Case 1
                            S00_SQL_Sorgu += " a_taksay  = " & Val(ComboBox6.Text) & " , "
                        Case 2
                            S00_SQL_Sorgu += " a_taksay  = " & 1 & " , "
                        Case Else
                            S00_SQL_Sorgu += " a_taksay  = " & Val(ComboBox6.Text) & " , "
                    End Select
                End If
                ' As on insert, a branch value of 0 is stored as NULL.
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    S00_SQL_Sorgu += " a_sube_id =  Null , "
                Else
                    S00_SQL_Sorgu += " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If
                S00_SQL_Sorgu += " a_did     = " & Val(dtur.Tag) & ", "
                S00_SQL_Sorgu += " a_dtut    = " & Val(dtut.Text) & ", "
                S00_SQL_Sorgu += " a_dkur    = " & Val(dkur.Text) & ", "
                S00_SQL_Sorgu += " a_masmer  = " & Val(ComboBox8.SelectedValue) & ", "
                S00_SQL_Sorgu += " a_masyer  = " & Val(ComboBox7.SelectedValue) & ", "
                S00_SQL_Sorgu += " a_muser   = N" & "'" & KUL.KOD & "'" & ", "
                S00_SQL_Sorgu += " a_mdate   = N" & "'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "'" & ", "
                S00_SQL_Sorgu += " a_mtime   = N" & "'" & Date.Now.ToShortTimeString & "'"
                S00_SQL_Sorgu += " WHERE a_tur=" & Nakit_IslemTur & " AND a_id=" & Val(K_ID.Text) & ";"
                ' Unlike the insert, the mirror update leaves the account id, place and type
                ' fields unset and addresses the record by type and K_ID instead.
                If SQL_KOS(S00_SQL_Sorgu) Then
                    Dim Terstemp As New TERS_ISLEM
                    Terstemp.T04_ISLEM_NO = TextBox7.Text
                    Terstemp.T05_BELGE_NO = TextBox8.Text
                    Terstemp.T06_REF_ID = Hesap_Id
                    Terstemp.T07_TARIH = TbTarih5.TextBox1.Text
                    Terstemp.T14_VTARIH = TbTarih2.TextBox1.Text
                    Terstemp.T08_ACK = TIRNAK_TEM(TextBox9.Text)
                    Terstemp.T09_MEBLA = TNsayi1.D_Deger()
                    Terstemp.T15_D_ID = Val(dtur.Tag)
                    Terstemp.T16_D_TUT = Val(dtut.Text)
                    Terstemp.T17_D_KUR = Val(dkur.Text)
                    Terstemp.T18_SUBE_ID = Val(CB_IS_SUBE.SelectedValue)

                    If Terstemp.GUNCELLE(Nakit_IslemTur, Val(K_ID.Text)) = True Then

                        ' Balances are reworked only when the counter code or the amount changed;
                        ' an edit that changes only dates or notes leaves them alone. The old
                        ' amount (TNsayi1.Tag) is taken off with "-" flags, then the new amount is
                        ' posted with "+" flags. For example, going from 100 to 150 first reverses
                        ' 100 and then posts 150.
                        If TextBox6.Text <> TextBox6.Tag Or Not TNsayi1.D_Deger() = Val(TNsayi1.Tag) Then

                            If Label12.Text = "" Then

                                If Nakit_IslemGc = "G" Then
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(TNsayi1.Tag), "B-")
                                    End If
                                End If

                                If Nakit_IslemGc = "C" Then
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(TNsayi1.Tag), "A-")
                                    End If
                                End If

                            End If

                            If Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then

                                If Nakit_IslemGc = "G" Then
                                    ' For the reversal, Hesap_Id is re-resolved from the old code
                                    ' in TextBox6.Tag, so the account that originally received the
                                    ' posting is the one corrected.
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", TextBox6.Tag)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(TNsayi1.Tag), "B-")
                                    End If
                                    BG.kasa_guncelle(Hesap_Id, Val(TNsayi1.Tag), "A-")
                                End If

                                If Nakit_IslemGc = "C" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", TextBox6.Tag)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(TNsayi1.Tag), "A-")
                                    End If
                                    BG.kasa_guncelle(Hesap_Id, Val(TNsayi1.Tag), "B-")
                                End If
                            End If

                            If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
                                If Nakit_IslemGc = "G" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox6.Tag)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(TNsayi1.Tag), "B-")
                                    End If
                                    BG.cari_guncelle(Hesap_Id, Val(TNsayi1.Tag), "A-")
                                End If

                                If Nakit_IslemGc = "C" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox6.Tag)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(V_SIL(TNsayi1.Tag)), "A-")
                                    End If
                                    BG.cari_guncelle(Hesap_Id, Val(V_SIL(TNsayi1.Tag)), "B-")

                                End If


                            End If

                            If Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
                                If Nakit_IslemGc = "C" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "banka", "a_kod", "a_id", TextBox6.Tag)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, Val(V_SIL(TNsayi1.Tag)), "A-")
                                    End If
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(Hesap_Id, Val(V_SIL(TNsayi1.Tag)), "B-")
                                    End If
                                End If
                            End If

                            ' Second half of the rework: the new amount is posted, with "+" flags,
                            ' on the accounts now entered on the form. Bank balances move only
                            ' while Label28.Tag is 0.
                            If Label12.Text = "" Then

                                If Nakit_IslemGc = "G" Then
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "B+")
                                    End If
                                End If
                                If Nakit_IslemGc = "C" Then
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                    End If
                                End If

                            End If

                            If Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then

                                If Nakit_IslemGc = "G" Then
                                    ' Here Hesap_Id is resolved from the current TextBox6.Text.
                                    ' For example, moving a "G" posting of 100 from cash box K1 to
                                    ' K2 gives K1 "A-" 100 and then K2 "A+" 100.
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", TextBox6.Text)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "B+")
                                    End If
                                    BG.kasa_guncelle(Hesap_Id, TNsayi1.D_Deger(), "A+")

                                End If

                                If Nakit_IslemGc = "C" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", TextBox6.Text)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                    End If
                                    BG.kasa_guncelle(Hesap_Id, TNsayi1.D_Deger(), "B+")
                                End If

                            End If

                            If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then

                                If Nakit_IslemGc = "G" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox6.Text)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "B+")
                                    End If
                                    BG.cari_guncelle(Hesap_Id, TNsayi1.D_Deger(), "A+")
                                End If

                                If Nakit_IslemGc = "C" Then
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox6.Text)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                    End If
                                    BG.cari_guncelle(Hesap_Id, TNsayi1.D_Deger(), "B+")
                                End If

                            End If

                            If Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then

                                If Nakit_IslemGc = "C" Then
                                    ' The counter bank for the new posting is resolved from
                                    ' TextBox6.Tag, the same code used for the reversal above.
                                    Hesap_Id = Val(Trim(eyaz.VT_BILGI(KUL.tfrm & "banka", "a_kod", "a_id", TextBox6.Tag)))
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(tut, TNsayi1.D_Deger(), "A+")
                                    End If
                                    If Val(Label28.Tag) = 0 Then
                                        BG.banka_guncelle(Hesap_Id, TNsayi1.D_Deger(), "B+")
                                    End If
                                End If

                            End If

                        End If

                    End If

                    ' Linked rows in faturakapat (matched on a_etur/a_eid) and bnkvirdet (matched
                    ' on a_ngc_tur/a_ngc_id) get the new bank, date, note and amount. This runs
                    ' whenever the nakitgc update succeeded, whatever GUNCELLE returned.
                    S00_SQL_Sorgu = ""
                    S00_SQL_Sorgu = "Update " & KUL.tper & "faturakapat"
                    S00_SQL_Sorgu += " SET  "
                    S00_SQL_Sorgu += " a_refid = " & Val(Txt_BnkKod.Tag) & ", "
                    S00_SQL_Sorgu += " a_tarih = N" & "'" & TbTarih5.TarihUk() & "', "
                    S00_SQL_Sorgu += " a_ack   = N" & "'" & Replace(TextBox9.Text, "'", "''") & "', "
                    S00_SQL_Sorgu += " a_tutar = " & TNsayi1.D_Deger() & ""
                    S00_SQL_Sorgu += " WHERE (a_etur = " & Nakit_IslemTur & ") AND (a_eid = " & Val(K_ID.Text) & ")"
                    SQL_KOS(S00_SQL_Sorgu, False)

                    S00_SQL_Sorgu = ""
                    S00_SQL_Sorgu = "Update " & KUL.tper & "bnkvirdet"
                    S00_SQL_Sorgu += " SET  "
                    S00_SQL_Sorgu += " a_banka_id = " & Val(Txt_BnkKod.Tag) & ", "
                    S00_SQL_Sorgu += " a_tarih    = N" & "'" & TbTarih5.TarihUk() & "', "
                    S00_SQL_Sorgu += " a_ack      = N" & "'" & Replace(TextBox9.Text, "'", "''") & "', "
                    S00_SQL_Sorgu += " a_mebla    = " & TNsayi1.D_Deger() & ""
                    S00_SQL_Sorgu += " WHERE (a_ngc_tur = " & Nakit_IslemTur & ") AND (a_ngc_id = " & Val(K_ID.Text) & ")"
                    SQL_KOS(S00_SQL_Sorgu, False)

                    MKUTU("Kayıt Güncellendi.", "T", "Bilgi")

                    TextBox8.Focus()

                End If

            End If

        End If

        ' Only the generic insert and update paths reach this point, because every type 65 and 66
        ' branch exits earlier. With CheckBox1 ticked, the form switches to a new record and
        ' clears the fields.
        If CheckBox1.Checked = True Then

            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green

            K_ID.Text = ""

            Txt_BnkKod.Enabled = True
            Btn_BnkY.Enabled = True
            ComboBox4.Enabled = True
            TextBox6.Enabled = True
            Button7.Enabled = True
            TbTarih5.TextBox1.Text = Date.Now.ToShortDateString
            TextBox6.Text = ""
            TextBox6.Tag = ""
            Label13.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            ' The amount Tag is reset along with the text, so the next save does not treat a stale
            ' value as the old amount.
            TNsayi1.TextBox1.Text = "0"
            TNsayi1.Tag = "0"

            TextBox12.Text = ""
            ' The account-plan Tag returns to "0", the value the account-plan check at the start
            ' of a save will read next.
            TextBox12.Tag = "0"
            Label37.Text = ""

            CB_IS_SUBE.Enabled = True
            ' The branch defaults back to the user's own branch, KUL.ID_SUBE.
            CB_IS_SUBE.SelectedValue = KUL.ID_SUBE

            ' The counter-account inputs are enabled only when Label12 names an account kind. With
            ' no kind selected, TextBox6 and its button stay disabled.
            If Label12.Text = "" Then
                TextBox6.Enabled = False
                Button7.Enabled = False
                Label13.Enabled = False
            Else
                TextBox6.Enabled = True
                Button7.Enabled = True
                Label13.Enabled = True
            End If
            TextBox7.Focus()

        End If

    End Sub
End Class
