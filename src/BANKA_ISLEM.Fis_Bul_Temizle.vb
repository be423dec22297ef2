' Looks up a bank cash-movement record by transaction type and number and loads it into the form,
' or else prepares the form for a new entry. Button10 queries the nakitgc table, prefixed by
' KUL.tper, using the type selected in ComboBox4 and the number in TextBox7. A found row fills the
' fields and locks the identifying controls; no row marks the form as new. Button11 goes through
' Yenile, which clears every field and then reloads branch, installment and permission state.
' KKON.Text holds the new-or-existing state that both paths set and Yenile reads.
Imports eyaz.eyazdll4

Partial Public Class BANKA_ISLEM
    Inherits System.Windows.Forms.Form

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click


        Dim tur As Long = 0
        Dim sor As String = ""
        Dim dt As New DataTable
        Dim KAS_ID As Long = 0
        Dim Banka_ID As Long = 0

        ' Val turns a non-numeric selected value into 0, so the query then filters on type 0.
        tur = Val(Trim(ComboBox4.SelectedValue.ToString))

        ' With no transaction number typed, no lookup runs; IslemNoGetir(0) is called and the
        ' handler ends.
        If TextBox7.Text = "" Then
            IslemNoGetir(0)
            Exit Sub
        End If

        sor = ""

        sor = "SELECT a_banka_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_tur, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
        sor = sor & " FROM " & KUL.tper & "nakitgc "
        ' The type is numeric and is embedded as is; quotes in the number are doubled for the N''
        ' literal, so AB'1 becomes N'AB''1'.
        sor = sor & " WHERE a_tur=" & tur & " AND a_islemno=N'" & Replace(TextBox7.Text, "'", "''") & "';"

        dt = SQL_TABLO(sor, "T", False, False, False)

        ' Only row 0 is read, so if several rows match, the first one returned is shown.
        If dt.Rows.Count <> 0 Then
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            K_ID.Text = Trim(NULA(dt, 0, "a_id"))
            ' a_ref_id is the counterpart's id; depending on the type, it is resolved below
            ' against the kasa, cari or banka table.
            KAS_ID = NULN(dt, 0, "a_ref_id")
            TbTarih5.TextBox1.Text = TTAR.KTAR(Trim(NULA(dt, 0, "a_tarih")))
            TextBox7.Text = Trim(NULA(dt, 0, "a_islemno"))
            TextBox8.Text = Trim(NULA(dt, 0, "a_belgeno"))
            TextBox9.Text = Trim(NULA(dt, 0, "a_ack"))
            TNsayi1.TextBox1.Text = Trim(NULA(dt, 0, "a_mebla"))
            Banka_ID = CLng(Trim(NULA(dt, 0, "a_banka_id")))
            ' Types 25 and 26 resolve the counterpart in kasa; 27, 28, 65 and 74 resolve it in
            ' cari; 67 resolves it in banka; 66 has none. Any other type leaves ComboBox4,
            ' TextBox6 and Label13 untouched. The type name is the a_adi of the maxid row whose
            ' a_id equals the type, and each Tag keeps a copy of the shown text.
            If NULN(dt, 0, "a_tur") = 25 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 25)
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "kasa", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "kasa", "a_id", "a_adi", KAS_ID)
            End If
            If NULN(dt, 0, "a_tur") = 26 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 26)
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "kasa", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "kasa", "a_id", "a_adi", KAS_ID)
            End If
            If NULN(dt, 0, "a_tur") = 27 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 27)
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_adi", KAS_ID)
            End If
            If NULN(dt, 0, "a_tur") = 28 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 28)
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_adi", KAS_ID)
            End If
            If NULN(dt, 0, "a_tur") = 65 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 65)
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_adi", KAS_ID)
            End If
            If NULN(dt, 0, "a_tur") = 66 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 66)
                ComboBox4.Tag = ComboBox4.Text
                ' Type 66 has no counterpart, so the code is emptied and its Tag set to "0" rather
                ' than to a looked-up value.
                TextBox6.Text = ""
                TextBox6.Tag = "0"
                Label13.Text = ""
            End If
            If NULN(dt, 0, "a_tur") = 67 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 67)
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "banka", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "banka", "a_id", "a_adi", KAS_ID)
            End If
            If NULN(dt, 0, "a_tur") = 74 Then
                ComboBox4.Text = VT_BILGI_D(KUL.tper & "maxid", "a_id", "a_adi", 74)

                ComboBox4.Tag = ComboBox4.Text

                TextBox6.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_kod", KAS_ID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = VT_BILGI_D(KUL.tfrm & "cari", "a_id", "a_adi", KAS_ID)
            End If

            ' The bank id stays in Txt_BnkKod.Tag, while the code and name shown are read from the
            ' banka table by that id.
            Txt_BnkKod.Tag = Banka_ID
            Txt_BnkKod.Text = VT_BILGI_D(KUL.tfrm & "banka", "a_id", "a_kod", Banka_ID)
            Lbl_BnkAdi.Text = VT_BILGI_D(KUL.tfrm & "banka", "a_id", "a_adi", Banka_ID)
            Lbl_BnkAdi.Tag = Lbl_BnkAdi.Text

            TNsayi1.Tag = TNsayi1.D_Deger

            ' For an existing record, the bank, type and counterpart controls are disabled so the
            ' record's identifying fields cannot be changed.
            Txt_BnkKod.Enabled = False
            Btn_BnkY.Enabled = False
            ComboBox4.Enabled = False
            TextBox6.Enabled = False
            Button7.Enabled = False

            GroupBox1.Visible = True
            GroupBox2.Visible = False
        Else
            ' On no match, TextBox7 is left as typed, so the new record keeps the entered number;
            ' the other fields are reset before Ekran_yenile runs.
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
            TextBox8.Text = ""
            TextBox9.Text = ""
            TNsayi1.TextBox1.Text = "0"
            TNsayi1.Tag = "0"
            Ekran_yenile()

        End If

        ' ComboBox4 ends up disabled on both paths, which overrides the enable on the new-record
        ' path.
        ComboBox4.Enabled = False
        TextBox8.Focus()

    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click

        Yenile("Button11")

    End Sub

    Private Sub Yenile(Yer As String)

        ' The prompt appears only when called as "Button11" on a form already in the new state;
        ' answering XL_Hayir leaves everything as it is. A loaded existing record is cleared
        ' without asking.
        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then
                    Exit Sub
                End If
            End If
        End If

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        Txt_BnkKod.Enabled = True
        Btn_BnkY.Enabled = True
        ComboBox4.Enabled = True

        ' Whether TextBox6, Button7 and Label13 are enabled follows whether Label12 has text.
        If Label12.Text = "" Then
            TextBox6.Enabled = False
            Button7.Enabled = False
            Label13.Enabled = False
        Else
            TextBox6.Enabled = True
            Button7.Enabled = True
            Label13.Enabled = True
        End If

        Txt_BnkKod.Text = ""
        Txt_BnkKod.Tag = ""
        Lbl_BnkAdi.Text = ""
        TbTarih5.TextBox1.Text = Date.Now.ToShortDateString
        TextBox6.Text = ""
        TextBox6.Tag = ""
        Label13.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TNsayi1.TextBox1.Text = "0"
        TNsayi1.Tag = "0"
        TextBox12.Text = ""
        TextBox12.Tag = "0"
        Label37.Text = ""

        a_kkt_mas.Text = "0"

        K_ID.Text = ""

        ComboBox4.Focus()

        ' GroupBox4 is hidden and its three fields are emptied, so no values from an earlier
        ' record remain there.
        GroupBox4.Visible = False
        dtur.Text = ""
        dkur.Text = ""
        dtut.Text = ""

        Label28.Text = ""
        ' Label28's Tag is reset to "-1" rather than "0", unlike the other Tags cleared here.
        Label28.Tag = "-1"

        CB_IS_SUBE.Enabled = True
        ' The branch is reset to the user's KUL.ID_SUBE; Taksit_Doldur and KULLANICI_DE_YETKI run
        ' last, after every field has been reset.
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        Taksit_Doldur()
        KULLANICI_DE_YETKI()

    End Sub

End Class
