' Saves the document currently on the form, either as a new record or as an update of an existing
' stkgmas header together with its related rows. New records go to EVRAK_EKLE. Updates first make
' sure no other record of the same type holds the code, then refuse a change of account when
' instalment or closing rows point at the record. After that the header, the detail rows and, for
' type 22, the mustahsil row are rewritten, and the faturaode rows are deleted. All statements are
' built as strings, with text values quote-escaped, and run through SQL_TABLO or SQL_KOS.
Imports eyaz

Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The kesin argument is written unchanged into a_kesin of both the header and the detail rows.
    ''' The method returns early, without saving, when EVRAK_EKLE fails or the account change is
    ''' refused.
    ''' </summary>
    Sub belge_kaydet(ByVal kesin As Long)

        Dim LCH As New DataTable
        Dim LCH1 As New DataTable
        Dim St As String = ""
        Dim i As Long = 0

        ' Runs first so that the total labels read into the UPDATE below reflect the current
        ' lines.
        T_TOPLAM_HESAPLA()

        '*************************************************
        '********** YENİ KAYIT EKLEME AŞAMASI *************
        '*************************************************
        If KKON.Text = X_YENI_KAYIT Then

            ' A new record is handled entirely by EVRAK_EKLE, and none of the update steps below
            ' run.
            If Not EVRAK_EKLE() Then Exit Sub

        Else

            ' Repeats until no other record of the same type has the code in TextBox7. Each pass
            ' calls IslemNoGetir(1) before querying again, so the loop only ends once that call
            ' yields a code that is not taken.
            While True

                St = "SELECT a_tur, a_id, a_kod"
                St += " FROM " & KUL.tper & "stkgmas"
                ' The a_id <> condition leaves out the record being edited, so keeping its own
                ' code does not count as a clash. Doubling quotes turns O'Neil into N'O''Neil'.
                St += " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TextBox7.Text.Replace("'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"

                LCH = SQL_TABLO(St, "T", False, False, False)
                If LCH.Rows.Count = 0 Then Exit While

                IslemNoGetir(1)

            End While


            St = "SELECT  a_tur, a_id, a_cari_id "
            St += " FROM " & KUL.tper & "stkgmas"
            St += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            LCH = SQL_TABLO(St, "T", False, False, False)

            ' Compares the account chosen on the form with the one stored on the header. Both
            ' guards below run only when the account has changed.
            If Val(TextBox19.Tag) <> NULN(LCH, 0, "a_cari_id") Then

                Dim CARI_K As New XCari.Cari_Kartlar

                ' *************************
                ' ********* KEFALET
                ' *************************

                St = "SELECT     a_tur, a_id, a_cari_id"
                St += " FROM " & KUL.tfrm & "caritaksit"
                St += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                LCH1 = SQL_TABLO(St, "T", False, False, False)

                ' Any caritaksit row for this record blocks the change.
                If LCH1.Rows.Count <> 0 Then

                    SORU("Uyarı", "Kredili Satış Hareketleri Olan Fiş Carisi Değiştirilemez.", "T")
                    ' Puts the stored account back into the form fields so that the screen matches
                    ' the database again.
                    If CARI_K.Kayit_Bul_ID(NULN(LCH, 0, "a_cari_id")) Then

                        TextBox19.Tag = CARI_K.ID
                        TextBox19.Text = CARI_K.Cari_Hesap_Kodu
                        Label27.Text = CARI_K.Cari_Hesap_Adi

                    End If

                    TextBox19.Focus()
                    ' Leaves without writing anything and keeps the user on the account field.
                    Exit Sub
                End If

                ' *************************
                ' ********* KAPATMA - PTEMSLİ ÖDEME
                ' *************************
                St = ""
                St = "SELECT  a_etur, a_eid"
                St += " FROM " & KUL.tper & "faturakapat"
                St += " WHERE (a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Text) & ")"
                LCH1 = SQL_TABLO(St, "T", False, False, False)

                ' A faturakapat row linked to this record blocks the change in the same way as
                ' instalment rows do.
                If LCH1.Rows.Count <> 0 Then
                    MKUTU("Fatura ya bağlı Kapatma Hareketleri Var. Cari Hesap Değiştirilemez.", "T", "Uyarı")
                    If CARI_K.Kayit_Bul_ID(NULN(LCH, 0, "a_cari_id")) Then

                        TextBox19.Tag = CARI_K.ID
                        TextBox19.Text = CARI_K.Cari_Hesap_Kodu
                        Label27.Text = CARI_K.Cari_Hesap_Adi

                    End If

                    TextBox19.Focus()
                    Exit Sub

                End If

            End If

            St = ""

            '*************************************************
            '********** KAYIT GÜNCELLEMA AŞAMASI *************
            '*************************************************

            St = "Update " & KUL.tper & "stkgmas"
            St += " SET "
            ' Text fields are escaped by doubling single quotes and written as N'' literals.
            St += " a_kod =  N'" & TextBox7.Text.Replace("'", "''") & "', "
            St += " a_bno =  N'" & TextBox8.Text.Replace("'", "''") & "', "
            St += " a_ack =  N'" & TextBox9.Text.Replace("'", "''") & "', "
            St += " a_fl_id    = " & Val(L_FLISTE.Tag) & ", "
            St += " a_cari_id  = " & Val(TextBox19.Tag) & ", "
            St += " a_ambar_id = " & Val(TextBox12.Tag) & ", "
            St += " a_oplan_id = 0, "
            St += " a_tarih = N'" & TTAR.TR2UK(TextBox5.Text) & "', "
            ' Only type 22 records write a_giskonto.
            If Val(FTUR.Tag) = 22 Then
                St += " a_giskonto = " & Val(V_SIL(TextBox20.Text)) & ", "

            End If

            ' The totals are taken from the display labels, and V_SIL is applied before Val. Val
            ' returns 0 for text it cannot read as a number.
            St += " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
            St += " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
            St += " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "

            St += " a_kdvyuv    = " & Val(V_SIL(KDVT_YUV.Text)) & ", "

            St += " a_did  = " & Val(ComboBox17.SelectedValue) & ", "
            St += " a_dkur = " & Tsayi1.D_Deger() & ", "
            St += " a_dtut = " & Val(V_SIL(Label75.Text)) & ", "
            St += " a_kalisktop = " & Val(V_SIL(Label73.Text)) & ", "
            St += " a_fcari = N'" & TextBox15.Text.Replace("'", "''") & "',"
            St += " a_fadres1 = N'" & TextBox10.Text.Replace("'", "''") & "',"
            St += " a_fadres2 = N'" & TextBox17.Text.Replace("'", "''") & "',"
            St += " a_fvno = N'" & TextBox18.Text.Replace("'", "''") & "',"
            St += " a_fvda = N'" & TextBox21.Text.Replace("'", "''") & "',"

            St += " a_kdvtevora = " & Val(V_SIL(KDVT_OR.Text)) & ", "
            St += " a_kdvtevtut = " & Val(V_SIL(KDVT_TUT.Text)) & ", "
            St += " a_otvtop    = " & Val(V_SIL(Label51.Text)) & ", "
            St += " a_oivt      = " & Val(V_SIL(Label26.Text)) & ", "

            St += "a_ka = N'" & "A" & "',"

            ' A branch value of 0 means nothing is selected, so the column is set to NULL rather
            ' than 0.
            If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                St += " a_sube_id =  Null , "
            Else
                St += " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
            End If

            ' These three columns are reset to 0 on every update.
            St += " a_katur = " & 0 & ","
            St += " a_kayer = " & 0 & ","
            St += " a_taksay = " & 0 & ","

            St += " a_irsaliye =  N'" & TextBox3.Text.Replace("'", "''") & "', "
            St += " a_irsaliyetar = N'" & TTAR.TR2UK(TextBox6.Text) & "', "
            St += " a_vadetarihi = N'" & TTAR.TR2UK(TextBox16.Text) & "', "

            St += " a_muser = " & Val(KUL.KOD) & ", "
            St += " a_kesin = " & kesin & ", "
            ' Stamps the modification date, converted by TTAR.TR2UK, and the time of the user in
            ' KUL.KOD.
            St += " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString()) & "', "
            St += " a_mtime = N'" & Date.Now.ToShortTimeString() & "',"
            St += " a_fattur = " & Val(Me.ComboBox8.Text) & ""
            ' Only the row matching both the type and the id is changed.
            St += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""

            ' The detail, mustahsil and faturaode steps run only when SQL_KOS reports that the
            ' header update succeeded.
            If SQL_KOS(St) Then

                St = ""

                ' Copies the header's account, date, branch and kesin onto every detail row of the
                ' same record. The result of this call is not checked.
                St = "Update " & KUL.tper & "stkgdet"
                St += " SET "
                St += " a_cari_id = " & Val(TextBox19.Tag) & ", "
                St += " a_tarih = N'" & TTAR.TR2UK(TextBox5.Text) & "', "
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    St += " a_sube_id =  Null , "
                Else
                    St += " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If

                St += " a_kesin = " & kesin & " "
                St += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""

                SQL_KOS(St)

                ' For type 22 the deduction rates and amounts are read from the KES_ controls.
                ' Amounts pass through V_SIL, while rates go straight to Val.
                If Val(FTUR.Tag) = 22 Then
                    'kesintiler.
                    St = ""
                    St = "Update " & KUL.tper & "mustahsil SET"
                    St += " a_stopajoran    = " & Val(KES_O_1.TextBox1.Text) & ","
                    St += "  a_stopajtutar  = " & Val(V_SIL(KES_T_1.TextBox1.Text)) & ","
                    St += "  a_meraoran     = " & Val(KES_O_2.TextBox1.Text) & ","
                    St += " a_meratutar     = " & Val(V_SIL(KES_T_2.TextBox1.Text)) & ","
                    St += " a_bagkuroran    = " & Val(KES_O_3.TextBox1.Text) & ","
                    St += " a_bagkurtutar   = " & Val(V_SIL(KES_T_3.TextBox1.Text)) & ","
                    St += " a_toplam        = " & Val(V_SIL(KES_TOPLAM.Text)) & ""
                    St += "WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                    SQL_KOS(St, False)
                End If

                'ÖDEME PLAN DETAYLARI SİLİNİYOR.

                St = ""
                ' Removes the record's faturaode rows. This method does not insert any replacement
                ' rows.
                St = "DELETE "
                St += " FROM " & KUL.tper & "faturaode"
                St += " WHERE a_tur = " & Val(FTUR.Tag) & " and a_id = " & Val(K_ID.Text) & ""

                SQL_KOS(St, False)

            End If

        End If

    End Sub

End Class
