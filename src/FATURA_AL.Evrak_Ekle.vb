' Saves a new document header from this form and fills the document-kind combo boxes. EVRAK_EKLE
' checks the operation number and the two dates. It then loops until the code in TextBox7 is
' unused for the type held in FTUR.Tag, and resolves the account and depot codes to ids. Next it
' inserts one stkgmas row under a new id kept in K_ID, adds a companion row for types 22 and 88,
' and locks the document. faturatur_doldur loads ComboBox6, ComboBox7 and ComboBox8, and
' EVRAK_EKLE later stores the numeric text of ComboBox8 as a_fattur.
Imports eyaz.eyazdll4
Imports eyaz


Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the stkgmas insert succeeds. Each failed check shows a message,
    ''' focuses the offending control and returns False before anything is written.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim SQL_TXT As String = ""
        Dim DT_TABLO As New DataTable
        Dim kayit_turu As Long = 0
        Dim X_DT As New DataTable
        Dim X_KAYIT As Int32 = 0

        EVRAK_EKLE = False
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        If Not (IrsaliyeTarihKontrol(TextBox5.Text, TextBox6.Text)) Then
            MKUTU("İrsaliye Tarihi ile Evrak Tarihi Uyumsuzdur." & vbCrLf & "Lütfen Kontrol Ediniz", "T", "Uyarı")
            TextBox6.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        '-------kayıtta aynı kod varmı kontrolü--------
ALT1:
        ' Each pass looks for an existing row with the same type and code. On a hit, TextBox7 is
        ' cleared and Button10's click handler runs; after more than 100 hits, IslemNoGetir(1) is
        ' called instead. The loop ends only when the query returns no rows.
        SQL_TXT = "SELECT a_tur, a_kod"
        SQL_TXT &= " FROM " & KUL.tper & "stkgmas"
        ' Single quotes are doubled so the typed code stays inside the N'...' literal; the same is
        ' done for every text field in the insert below.
        SQL_TXT &= " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TextBox7.Text.Replace("'", "''") & "';"
        DT_TABLO = SQL_TABLO(SQL_TXT, "T", False, False, False)
        If DT_TABLO.Rows.Count = 0 Then
            GoTo JUMP1
        Else
            X_KAYIT = X_KAYIT + 1
            If X_KAYIT > 100 Then
                IslemNoGetir(1)
            Else
                TextBox7.Text = ""
                Button10.PerformClick()
            End If
            GoTo ALT1
        End If
        '-------kayıtta aynı kod varmı kontrolü--------

JUMP1:
        ' The codes typed for the account and the depot are looked up and their ids put in the
        ' Tags. A Tag whose Val is 0, such as an empty string, counts as unresolved and stops the
        ' save.
        TextBox19.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text)
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)
        If Val(TextBox19.Tag) = 0.0 Then
            SORU("Uyarı", "Cari hesap hatalı yada eksik", "T")
            TextBox19.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If
        If Val(TextBox12.Tag) = 0.0 Then
            SORU("Uyarı", "Depo kodu hatalı yada eksik", "T")
            TextBox12.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        kayit_turu = Val(FTUR.Tag)

        ' The new id comes from TSAY.MAX_FIS_SGFAT for this type. It is kept in K_ID.Text and
        ' written verbatim into this insert and the companion inserts, so all rows share the same
        ' type and id key.
        K_ID.Text = TSAY.MAX_FIS_SGFAT(kayit_turu, 1)
        K_ID.Tag = K_ID.Text
        SQL_TXT = ""
        ' INSERT ... SELECT of literals creates exactly one row, and the select list must follow
        ' the column list order. Amounts are read from label texts through V_SIL and then Val,
        ' which only accepts a period as the decimal separator.
        SQL_TXT = "INSERT INTO " & KUL.tper & "stkgmas"
        SQL_TXT &= " (a_tur, a_id, a_fl_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop,"
        SQL_TXT &= "  a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ka, a_irsaliye, a_vadetarihi, a_irsaliyetar, "
        SQL_TXT &= " a_fattur, a_katur, a_kayer, a_taksay, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_kdvtevora,  "
        SQL_TXT &= " a_kdvtevtut, a_otvtop, a_kdvyuv, a_oivt, a_sube_id , a_did, a_dkur, a_dtut) "
        SQL_TXT &= " Select "
        SQL_TXT &= " " & Val(FTUR.Tag) & " as a_tur,"
        SQL_TXT &= " " & K_ID.Text & " as a_id,"
        SQL_TXT &= " " & Val(L_FLISTE.Tag) & " as a_fl_id,"
        SQL_TXT &= " N'" & TextBox7.Text.Replace("'", "''") & "' as a_kod,"
        SQL_TXT &= " N'" & TextBox8.Text.Replace("'", "''") & "' as a_bno,"
        SQL_TXT &= " N'" & TextBox9.Text.Replace("'", "''") & "' as a_ack,"
        SQL_TXT &= " N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' as a_tarih,"
        SQL_TXT &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
        SQL_TXT &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
        SQL_TXT &= " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        SQL_TXT &= " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        SQL_TXT &= " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        SQL_TXT &= " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        SQL_TXT &= " " & KUL.KOD & " as a_cuser,"
        ' Creation and modification stamps get the same user, date and time because the record is
        ' new.
        SQL_TXT &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQL_TXT &= " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQL_TXT &= " " & KUL.KOD & " as a_muser,"
        SQL_TXT &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQL_TXT &= " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQL_TXT &= " 0 as a_bloke,"
        SQL_TXT &= " 0 as a_kesin,"
        SQL_TXT &= " '" & "A" & "' as a_ka,"
        SQL_TXT &= " N'" & TextBox3.Text.Replace("'", "''") & "' as a_irsaliye,"
        SQL_TXT &= " N'" & TTAR.TR2UK(TextBox16.Text).Replace("'", "''") & "' as a_vadetarihi,"
        SQL_TXT &= " N'" & TTAR.TR2UK(TextBox6.Text).Replace("'", "''") & "' as a_irsaliyetar,"
        SQL_TXT &= " " & Val(ComboBox8.Text) & " as a_fattur,"
        SQL_TXT &= " " & 0 & " as a_katur,"
        SQL_TXT &= " " & 0 & " as a_kayer,"
        SQL_TXT &= " " & 0 & " as a_taksay,"
        SQL_TXT &= " N'" & TextBox15.Text.Replace("'", "''") & "' as a_fcari,"
        SQL_TXT &= " N'" & TextBox10.Text.Replace("'", "''") & "' as a_fadres1,"
        SQL_TXT &= " N'" & TextBox17.Text.Replace("'", "''") & "' as a_fadres2,"
        SQL_TXT &= " N'" & TextBox18.Text.Replace("'", "''") & "' as a_fvno,"
        SQL_TXT &= " N'" & TextBox21.Text.Replace("'", "''") & "' as a_fvda,"
        SQL_TXT &= " " & Val(V_SIL(KDVT_OR.Text)) & " as a_kdvtevora,"
        SQL_TXT &= " " & Val(V_SIL(KDVT_TUT.Text)) & " as a_kdvtevtut,"
        SQL_TXT &= " " & Val(V_SIL(Label51.Text)) & " as a_otvtop,"
        SQL_TXT &= " " & Val(V_SIL(KDVT_YUV.Text)) & " as a_kdvyuv,"
        SQL_TXT &= " " & Val(V_SIL(Label26.Text)) & " as a_oivt,"
        ' A branch value of 0 is stored as SQL NULL, not as 0.
        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
            SQL_TXT &= "  Null As a_sube_id, "
        Else
            SQL_TXT &= "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
        End If
        SQL_TXT &= " " & Val(ComboBox17.SelectedValue) & " as a_did,"
        SQL_TXT &= " " & Tsayi1.D_Deger() & " as a_dkur,"
        SQL_TXT &= " " & Val(V_SIL(Label75.Text)) & " as a_dtut"
        ' The follow-up work below runs only after the header row is written.
        If SQL_KOS(SQL_TXT, False) = True Then
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            If kayit_turu = 20 Then
                If CheckBox2.Checked = True Then X_Belge_No_Duzelt(kayit_turu, 0)
            End If
            ' The mustahsil row takes its three rates from KES_O_1, KES_O_2 and KES_O_3, leaving
            ' every amount and the total at 0. The result of this insert is not checked, so the
            ' function's return depends on the header insert alone.
            If kayit_turu = 22 Then 'YENİ MÜŞTAHSİL MAKBUZU
                SQL_TXT = ""
                SQL_TXT = "INSERT INTO " & KUL.tper & "mustahsil"
                SQL_TXT &= " (a_tur, a_id, a_stopajoran, a_stopajtutar, a_meraoran, a_meratutar, a_bagkuroran, a_bagkurtutar, a_toplam)"
                SQL_TXT &= " VALUES(" & Val(FTUR.Tag) & ", " & K_ID.Text & ", " & Val(KES_O_1.TextBox1.Text) & ", 0, " & Val(KES_O_2.TextBox1.Text) & ", 0, " & Val(KES_O_3.TextBox1.Text) & ", 0, 0)"
                SQL_KOS(SQL_TXT, False)
                If CheckBox2.Checked = True Then X_Belge_No_Duzelt(kayit_turu, 0)
            End If

            If kayit_turu = 88 Then 'GİDER MAKBUZ
                SQL_TXT = ""
                ' For type 88 the gidermakbuz row is created with all rates and amounts at 0.
                SQL_TXT = "INSERT INTO " & KUL.tper & "gidermakbuz"
                SQL_TXT &= " (a_tur, a_id, a_oran1, a_tutar1, a_oran2, a_tutar2, a_toplam)"
                SQL_TXT &= " VALUES(" & Val(FTUR.Tag) & ", " & K_ID.Text & ", 0, 0, 0, 0, 0)"
                SQL_KOS(SQL_TXT, False)
            End If

            ' After locking, TextBox7 is made read-only so the saved code cannot be edited on the
            ' form.
            Belge_Kilitle("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
            TextBox7.ReadOnly = True
            EVRAK_EKLE = True
        Else
            EVRAK_EKLE = False
        End If

    End Function
    ''' <summary>
    ''' The rows are ordered by a_adi, and one placeholder goes first in each combo. Item i+1 in
    ''' every combo therefore belongs to row i: names go to ComboBox6 and ComboBox7, ids to
    ''' ComboBox8. The "0" placeholder in ComboBox8 yields a_fattur 0 when no kind is chosen.
    ''' </summary>
    Public Sub faturatur_doldur()
        Dim STR As String = "Select a_id, a_kod, a_adi"
        Dim TABLO As DataTable
        Dim SAY As Integer
        STR += " From " & KUL.tfrm & "faturatur"
        STR += " Order By a_adi"
        TABLO = SQL_TABLO(STR)
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        ComboBox7.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(" ")
        ComboBox8.Items.Add("0")

        If TABLO.Rows.Count > 0 Then
            For SAY = 0 To TABLO.Rows.Count - 1
                ComboBox6.Items.Add(NULA(TABLO, SAY, "a_adi"))
                ComboBox7.Items.Add(NULA(TABLO, SAY, "a_adi"))
                ComboBox8.Items.Add(NULN(TABLO, SAY, "a_id"))
            Next
        End If
        ' ComboBox7 starts on its XL_Tumu entry, which was added ahead of the names.
        ComboBox7.Text = XL_Tumu
    End Sub

End Class
