' Validates the invoice header typed into the form and, if every check passes, inserts one header
' row into the stkcmas table (named with the eyaz.KUL.tper prefix). The checks run in a fixed
' order: transaction code, dispatch and document dates, document number and its uniqueness,
' current account, then depot. Only after they all pass is a new record id taken from
' TSAY.MAX_FIS_SCFAT. The row is written through SQL_KOS, and after a successful write the form is
' marked as a saved record, the document is locked and the code field is frozen.
Imports eyaz
Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when the INSERT succeeds. Each failed check focuses the offending control
    ''' and exits with False before anything is written.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean

        '//////////////////////////////////////////////////////////////////////
        '//////      EVRAK KAYIT FONKSIYONU GUNCELLEMELERI BURDADIR        ///// 

        Dim SQL As String = "" : Dim TBL As New DataTable
        Dim ETUR As Long = 0
        Dim ETBL As New DataTable
        Dim say As Integer = 0

        EVRAK_EKLE = False

        If Trim(TextBox7.Text) = "" Then eyaz.SORU("Uyarı", "işlem numarası boş olamaz.", "T") : TextBox7.Focus() : EVRAK_EKLE = False : Exit Function
        ' The dispatch date in TextBox6 is compared with the invoice date in TextBox5.
        If IrsaliyeTarihKontrol(TextBox5.Text, TextBox6.Text) = False Then MKUTU("İrsaliye Tarihi ile Evrak Tarihi Uyumsuzdur." & vbNewLine & "Lütfen Kontrol Ediniz", "T", "Uyarı") : TextBox6.Focus() : EVRAK_EKLE = False : Exit Function

        say = 0

' Loops while a row with the same invoice type and code exists. The first 100 hits loop back
' without calling anything. From the 101st hit on, IslemNoGetir(1) runs before each retry, so the
' loop ends only once the code in TextBox7 no longer matches.
TEKRAR:
        '------------

        SQL = "SELECT a_tur, a_kod" : SQL = SQL & " FROM " & eyaz.KUL.tper & "stkcmas"
        ' Quotes are doubled so that a code such as O'N is sent as O''N.
        SQL = SQL & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"

        TBL = eyaz.SQL_TABLO(SQL, "T", False, False, False)

        If TBL.Rows.Count = 0 Then
        Else
            say = say + 1
            If say > 100 Then
                IslemNoGetir(1)
            Else
            End If
            GoTo TEKRAR
        End If

        '------------

        If Val(FTUR.Tag) = 70 Then
        Else
            ' Type 70 is the only type that may have a blank document number.
            If Trim(TextBox8.Text) = "" Then eyaz.SORU("Uyarı", "Belge numarası boş olamaz.", "T") : TextBox8.Focus() : EVRAK_EKLE = False : Exit Function
        End If

        '-------------
        If eyaz.Parametre(-1, "050") <> eyaz.XL_Hayir Then
            ' Types 12 and 13 and a blank number skip the duplicate document number check. The query has no a_tur
            ' filter, so a number used by any other invoice type also counts as a duplicate.
            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Or Trim(TextBox8.Text) = "" Then
            Else
                SQL = "SELECT a_bno" : SQL = SQL & " FROM " & eyaz.KUL.tper & "stkcmas"
                SQL = SQL & " WHERE a_bno=N'" & Replace(TextBox8.Text, "'", "''") & "';"
                TBL = eyaz.SQL_TABLO(SQL, "T", False, False, False)
                If TBL.Rows.Count <> 0 Then eyaz.SORU("Uyarı", "Bu Belge nosu başka bir evrakta kullanılmış", "T") : TextBox8.Focus() : EVRAK_EKLE = False : Exit Function
            End If
        End If

        ' The Tag holds the chosen account id. Val returns 0 when no account is chosen or the Tag
        ' is not numeric.
        If Val(TextBox19.Tag) = 0 Then
            eyaz.SORU("Uyarı", "Cari hesap hatalı yada eksik", "T") : TextBox19.Focus() : EVRAK_EKLE = False : Exit Function
        End If

        '-------------
        If Val(TextBox12.Tag) = 0 Then
            eyaz.SORU("Uyarı", "Depo kodu hatalı yada eksik", "T") : TextBox12.Focus() : EVRAK_EKLE = False : Exit Function
        End If

        ETUR = Val(FTUR.Tag)
        ' The id is fetched only after validation has passed, and K_ID.Tag is kept equal to the
        ' displayed id.
        K_ID.Text = TSAY.MAX_FIS_SCFAT(ETUR, 1)
        K_ID.Tag = K_ID.Text

        If CB_ihracat.Checked Then
            ' Declining the export prompt returns False while the export checkbox is still
            ' enabled.
            If MKUTU("Yurt dışı ihracat faturası kaydedilecektir. Onaylıyor musunuz ? ", "HE", "Uyarı") = XL_Hayir Then
                EVRAK_EKLE = False
                Exit Function
            End If
        End If
        ' The checkbox stays disabled even if the INSERT below fails.
        CB_ihracat.Enabled = False
        '-------------
        SQL = ""
        ' INSERT ... SELECT with literal values, so the order of the Select list must match the
        ' column list one for one.
        SQL = "INSERT INTO " & eyaz.KUL.tper & "stkcmas"
        SQL = SQL & " (a_tur, a_id, a_fl_id, a_kod, a_bno, a_ack, a_adresid, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_oivt, a_sube_id, a_did, a_dkur, a_dtut, a_yurtdisi) "
        SQL = SQL & " Select "
        SQL = SQL & " " & Val(FTUR.Tag) & " as a_tur,"
        SQL = SQL & " " & K_ID.Text & " as a_id,"
        SQL = SQL & " " & Val(L_FLISTE.Tag) & " as a_fl_id,"
        SQL = SQL & " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        SQL = SQL & " N'" & Replace(TextBox8.Text, "'", "''") & "' as a_bno,"
        SQL = SQL & " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        SQL = SQL & " " & Val(ADRES_SEVK.SelectedValue) & " as a_adresid,"
        SQL = SQL & " N'" & eyaz.TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        SQL = SQL & " " & Val(TextBox19.Tag) & " as a_cari_id,"
        SQL = SQL & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
        ' Totals are read from display labels. Val turns any text that does not start with a
        ' number into 0.
        SQL = SQL & " " & Val(eyaz.V_SIL(TextBox20.Text)) & " as a_giskonto,"
        SQL = SQL & " " & Val(eyaz.V_SIL(Label17.Text)) & " as a_isktop,"
        SQL = SQL & " " & Val(eyaz.V_SIL(Label12.Text)) & " as a_kdvtop,"
        SQL = SQL & " " & Val(eyaz.V_SIL(Label5.Text)) & " as a_tuttop,"
        SQL = SQL & " " & eyaz.KUL.KOD & " as a_cuser,"
        ' The creation and modification dates use today's date. The creation time comes from the
        ' clock, but a_mtime is taken from TbSaat3.
        SQL = SQL & " N'" & eyaz.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQL = SQL & " " & eyaz.KUL.KOD & " as a_muser,"
        SQL = SQL & " N'" & eyaz.TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQL = SQL & " N'" & Replace(TbSaat3.TextBox1.Text, "'", "''") & "' as a_mtime,"
        SQL = SQL & " 0 as a_bloke," '0-E,1-H
        SQL = SQL & " 0 as a_kesin," '0-"",1-"Kesin",3-"Kredi Kartı ile Satış"
        SQL = SQL & " N'" & Replace(TextBox15.Text, "'", "''") & "' as a_fcari,"
        SQL = SQL & " N'" & Replace(TextBox16.Text, "'", "''") & "' as a_fadres1,"
        SQL = SQL & " N'" & Replace(TextBox17.Text, "'", "''") & "' as a_fadres2,"
        SQL = SQL & " N'" & Replace(TextBox18.Text, "'", "''") & "' as a_fvno,"
        SQL = SQL & " N'" & Replace(TextBox21.Text, "'", "''") & "' as a_fvda,"
        ' Every row saved here gets 'A' in a_ka.
        SQL = SQL & " 'A' as a_ka,"
        SQL = SQL & " N'" & Replace(TextBox3.Text, "'", "''") & "' as a_irsaliye,"
        SQL = SQL & " N'" & eyaz.TTAR.TR2UK(TextBox6.Text) & "' as a_irsaliyetar,"
        SQL = SQL & " N'" & eyaz.TTAR.TR2UK(TextBox24.Text) & "' as a_vadetarihi,"
        SQL = SQL & " " & Val(ComboBox8.Text) & " as a_fattur,"
        ' The six instalment columns and a_harpuan always start at 0.
        SQL = SQL & " " & 0 & " as a_katur,"
        SQL = SQL & " " & 0 & " as a_kayer,"
        SQL = SQL & " " & 0 & " as a_taksay,"
        SQL = SQL & " " & 0 & " as a_dkatur,"
        SQL = SQL & " " & 0 & " as a_dkayer,"
        SQL = SQL & " " & 0 & " as a_dtaksay,"
        SQL = SQL & " " & 0 & " as a_harpuan,"
        SQL = SQL & " " & Val(eyaz.V_SIL(KDVT_OR.Text)) & " as a_kdvtevora,"
        SQL = SQL & " " & Val(eyaz.V_SIL(KDVT_TUT.Text)) & " as a_kdvtevtut,"
        SQL = SQL & " " & Val(eyaz.V_SIL(Label51.Text)) & " as a_otvtop,"
        SQL = SQL & " " & Val(eyaz.V_SIL(KDVT_YUV.Text)) & " as a_kdvyuv,"
        SQL = SQL & " " & Val(eyaz.V_SIL(Label76.Text)) & " as a_oivt,"
        ' When no branch is selected, NULL is stored instead of 0.
        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
            SQL = SQL & "  Null As a_sube_id, "
        Else
            SQL = SQL & "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
        End If
        SQL = SQL & " " & Val(ComboBox23.SelectedValue) & " as a_did,"
        ' D_Deger is inserted as it stands, without Val.
        SQL = SQL & " " & Tsayi1.D_Deger & " as a_dkur,"
        SQL = SQL & " " & Val(eyaz.V_SIL(Label92.Text)) & " as a_dtut,"
        ' This is the last Select item, so it carries no trailing comma.
        If CB_ihracat.Checked Then
            SQL = SQL & " 1 As a_yurtdisi"
        Else
            SQL = SQL & " 0 As a_yurtdisi"
        End If

        If SQL_KOS(SQL) = True Then
            ' KKON switches the form to its saved-record state.
            KKON.Text = eyaz.X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            EVRAK_EKLE = True
            ' Types 12 and 13 skip the document number correction, just as they skip the duplicate
            ' number check.
            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
            Else
                If CheckBox2.Checked Then eyaz.X_Belge_No_Duzelt(ETUR, 0)
            End If
            ' Locks the new document by its type and the id taken above.
            eyaz.Belge_Kilitle("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)

            ' Freezes the code once the row exists, so the code stored in a_kod is not edited
            ' later on this form.
            TextBox7.ReadOnly = True

        Else
            EVRAK_EKLE = False
        End If

    End Function

End Class
