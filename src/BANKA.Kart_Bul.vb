' Looks up a bank account by the code in TextBox1 and fills the form's controls from the database.
' B_BUL_Click clears the loaded id and runs four refresh routines. If the code box is empty, it
' switches to new-record mode; otherwise it reads the account row by code, checks the user's
' branch permission and copies the columns into their controls. K_ID holds the loaded id, which
' the later helper calls and the two nakitgc queries depend on. B_ARA_Click gets a code from a
' lookup dialog and then reuses the same load path.
Option Explicit On
Imports eyaz.eyazdll4
Partial Public Class BANKA
    Inherits System.Windows.Forms.Form

    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL As String = "", TBL, TBL2 As DataTable
        TBL = New DataTable : TBL2 = New DataTable
        Dim HP As New sinifmuh, SQLTEXT As String = ""
        ' K_ID is cleared before anything else, so a failed or new lookup never keeps the previous
        ' record's id; in new-record mode it stays empty.
        K_ID.Tag = ""
        K_ID.Text = ""
        ' These four calls run on every click, including the empty-code case, and before K_ID
        ' receives the new id.
        HAREKET_BUL(-1453, "Tahsil Edilmiş")
        Cekleri_Bul()
        CekSenet_TahsilTeminat()
        KK_Blokaj()
        ' An empty code means a new record: the status label turns green and TextBox1 gets the
        ' value returned by TSAY.MAX_Banka(0).
        If Trim(TextBox1.Text) = "" Then
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            TextBox1.Text = TSAY.MAX_Banka(0)
        Else

            SQL = ""
            SQL = "Select  a_id, " _
                & "a_kod, " _
                & "a_adi, " _
                & "a_skod, " _
                & "a_sadi, " _
                & "a_tur, " _
                & "a_abakiye, " _
                & "a_bbakiye, " _
                & "a_bakiye, " _
                & "a_bakiyetur, " _
                & "a_hpid, " _
                & "a_hpidmas, " _
                & "a_hpidhd, " _
                & "a_tekor, " _
                & "a_takor, " _
                & "a_serkdv, " _
                & "a_hesgun, " _
                & "a_maxtaksay ," _
                & " a_cuser, " _
                & "a_cdate, " _
                & "a_ctime, " _
                & "a_muser, " _
                & "a_mdate, " _
                & "a_mtime, " _
                & "a_dborc, " _
                & "a_dalacak, " _
                & "a_secenek, " _
                & "a_ilgili, " _
                & "a_gsm, " _
                & "a_tel, " _
                & "a_fax, " _
                & "a_adres, " _
                & "a_iban, " _
                & "a_isldov, " _
                & "a_bnkid, " _
                & "a_subid, " _
                & "a_sube_id, " _
                & "a_dbnkkor, " _
                & "a_hpidtahcek, " _
                & "a_hpidtahsen, " _
                & "a_hpidtemcek, " _
                & "a_hpidtemsen, " _
                & "a_hpidverilencek, " _
                & "a_akpas"
            SQL += " From " & TABLO
            ' Single quotes are doubled inside the N-prefixed Unicode literal, so a code such as
            ' AB'1 becomes N'AB''1' and cannot end the string early.
            SQL += " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"

            TBL = SQL_TABLO(SQL, "T", False, False, False)

            ' No matching row sends control to YENI, which resets the form but keeps the typed
            ' code.
            If TBL.Rows.Count = 0 Then GoTo YENI
            ' The branch permission check comes before any control is filled; on refusal the form
            ' is reset and the method exits with nothing loaded.
            If Sube_Yetki_Kontrol(Val(KUL.KOD), NULN(TBL, 0, "a_sube_id")) = False Then
                MKUTU("Bu Kayıdın Şubesi Yetkiniz Dışındadır.", "T", "Uyarı")
                Yenile()
                Exit Sub
            End If

            KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
            K_ID.Text = NULN(TBL, 0, "a_id")
            TextBox2.Text = TIRNAK(Trim(NULA(TBL, 0, "a_adi")))
            TextBox3.Text = TIRNAK(Trim(NULA(TBL, 0, "a_skod")))
            TextBox4.Text = TIRNAK(Trim(NULA(TBL, 0, "a_sadi")))
            ComboBox1.Text = Trim(NULA(TBL, 0, "a_tur"))
            Label48.Text = Trim(NULA(TBL, 0, "a_bbakiye"))
            ' Val reads the stored text with a dot decimal and Format applies the current
            ' culture's separators, so 1234.5 is shown as 1,234.50 under an English culture.
            Label48.Text = Format(Val(Label48.Text), "###,###.00")
            Label51.Text = Trim(NULA(TBL, 0, "a_abakiye"))
            Label51.Text = Format(Val(Label51.Text), "###,###.00")
            Label20.Text = Trim(NULA(TBL, 0, "a_bakiye"))
            Label20.Text = Format(Val(Label20.Text), "###,###.00")
            Label25.Text = Trim(NULA(TBL, 0, "a_bakiyetur"))
            TextBox5.Text = NULD(TBL, 0, "a_tekor")
            TextBox6.Text = NULD(TBL, 0, "a_takor")
            TextBox7.Text = NULD(TBL, 0, "a_serkdv")
            TextBox9.Text = NULN(TBL, 0, "a_hesgun")
            TextBox8.Text = NULN(TBL, 0, "a_maxtaksay")
            TextBox16.Text = NULD(TBL, 0, "a_dbnkkor")
            Tsayi1.TextBox1.Text = NULD(TBL, 0, "a_dborc")
            Tsayi2.TextBox1.Text = NULD(TBL, 0, "a_dalacak")
            TextBox10.Text = TIRNAK(NULA(TBL, 0, "a_ilgili"))
            TextBox11.Text = TIRNAK(NULA(TBL, 0, "a_gsm"))
            TextBox12.Text = TIRNAK(NULA(TBL, 0, "a_tel"))
            TextBox13.Text = TIRNAK(NULA(TBL, 0, "a_fax"))
            TextBox14.Text = TIRNAK(NULA(TBL, 0, "a_adres"))
            TextBox15.Text = TIRNAK(NULA(TBL, 0, "a_iban"))
            HesapPlaniBul(1, NULD(TBL, 0, "a_hpid"))
            HesapPlaniBul(2, NULD(TBL, 0, "a_hpidmas"))
            HesapPlaniBul(3, NULD(TBL, 0, "a_hpidhd"))
            HesapPlaniBul(4, NULD(TBL, 0, "a_hpidtahcek"))
            HesapPlaniBul(5, NULD(TBL, 0, "a_hpidtahsen"))
            HesapPlaniBul(6, NULD(TBL, 0, "a_hpidtemcek"))
            HesapPlaniBul(7, NULD(TBL, 0, "a_hpidtemsen"))
            HesapPlaniBul(8, NULD(TBL, 0, "a_hpidverilencek"))
            ComboBox21.SelectedIndex = NULN(TBL, 0, "a_akpas")
            ' Values 0 to 3 of a_secenek each check one of four radio buttons; any other value
            ' leaves the current selection unchanged.
            If NULN(TBL, 0, "a_secenek") = 0 Then RadioButton1.Checked = True
            If NULN(TBL, 0, "a_secenek") = 1 Then RadioButton2.Checked = True
            If NULN(TBL, 0, "a_secenek") = 2 Then RadioButton3.Checked = True
            If NULN(TBL, 0, "a_secenek") = 3 Then RadioButton4.Checked = True
            ComboBox2.SelectedValue = NULN(TBL, 0, "a_isldov")
            Try
                CB_a_bid.SelectedValue = NULN(TBL, 0, "a_bnkid")
            Catch ex As Exception
            End Try
            Try
                CB_a_sid.SelectedValue = NULN(TBL, 0, "a_subid")
            Catch ex As Exception
            End Try
            CB_IS_SUBE.SelectedValue = NULN(TBL, 0, "a_sube_id")
            ' The helper calls get the id by converting K_ID.Text with Val, so they see the id
            ' that was just loaded.
            taksitoranı_getir(Val(K_ID.Text))
            geriodeme_getir(Val(K_ID.Text))
            kredi_bul()


            SQL = ""
            SQL = "SELECT a_tur, a_id, a_banka_id, a_mebla, a_did, a_dtut, a_dkur, a_tarih"
            SQL += " FROM " & KUL.tper & "nakitgc"
            ' K_ID.Text is converted implicitly for the multiplication; for id 12 the filter is
            ' a_id = -12 AND a_banka_id = 12.
            SQL += " WHERE (a_tur = 27) AND (a_id = " & K_ID.Text * -1 & ") AND (a_banka_id = " & K_ID.Text & ")"
            TBL2 = SQL_TABLO(SQL, "T", False, False, False)
            ComboBox6.SelectedValue = NULN(TBL2, 0, "a_did")
            TNsayi1.TextBox1.Text = NULD(TBL2, 0, "a_dkur")
            ' The date box is written only when the row has a date, so an empty result leaves its
            ' current value.
            If NULA(TBL2, 0, "a_tarih") <> "" Then Ttextbox3.TextBox1.Text = NULA(TBL2, 0, "a_tarih")


            SQL = ""
            SQL = "SELECT a_tur, a_id, a_banka_id, a_mebla, a_did, a_dtut, a_dkur, a_tarih"
            SQL += " FROM " & KUL.tper & "nakitgc"
            ' Same lookup as above with type 28, feeding the second currency combo, rate and date.
            SQL += " WHERE (a_tur = 28) AND (a_id = " & K_ID.Text * -1 & ") AND (a_banka_id = " & K_ID.Text & ")"
            TBL2 = SQL_TABLO(SQL, "T", False, False, False)
            ComboBox7.SelectedValue = NULN(TBL2, 0, "a_did")
            TNsayi2.TextBox1.Text = NULD(TBL2, 0, "a_dkur")
            If NULA(TBL2, 0, "a_tarih") <> "" Then Ttextbox4.TextBox1.Text = NULA(TBL2, 0, "a_tarih")
            ' Skips the YENI block so a loaded record is not reset.
            GoTo DEVAM
YENI:
            ' The code is saved before Yenile and written back after it, so TextBox1 ends up
            ' holding what the user typed.
            SQLTEXT = TextBox1.Text
            Yenile()
            TextBox1.Text = SQLTEXT
DEVAM:
            TextBox2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A lookup dialog is loaded with "BANKA_Y"; a non-empty chosen code is put in TextBox1 and the
    ''' normal load runs, and the dialog is disposed after closing because ShowDialog does not
    ''' dispose it.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("BANKA_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            TextBox1.Text = YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        YARDIM.Dispose()
        TextBox1.Focus()
    End Sub

End Class
