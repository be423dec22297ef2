' The form saves an order document from its controls. belge_kaydet either inserts it through
' EVRAK_EKLE, when KKON shows the new-record marker, or rewrites the existing sipmas header and
' its sipdet lines with built UPDATE text. Before updating, it calls IslemNoGetir until no other
' document of the same a_tur uses the TextBox7 code. It refuses an account change while caritaksit
' or faturakapat rows point at the document. After a successful save, kesin 1 calls I1.EKLE and
' kesin 0 calls I1.ISLEM_SIL, each gated by ComboBox7 being "E", and each passes to Depo_Trans_Kes
' when ComboBox9 is "E".
Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' kesin is written into a_kesin of the header and of every line. Only 1 and 0 reach the
    ''' posting blocks at the end; any other value saves without posting.
    ''' </summary>
    Public Sub belge_kaydet(ByVal kesin As Long)
        Dim TTABLO As New DataTable
        Dim SORGU_SIRASI As String = ""
        ' I1 is filled from the controls before any check, so it is ready for EKLE after the save.
        ' T09_MEBLA and T16_D_TUT take Label5 and Label92 as they stand here, before the
        ' T_TOPLAM_HESAPLA call below.
        Dim I1 As New eyaz.eyazdll4.TERS_ISLEM
        Dim DT1_ As New DataTable
        Dim DT2_ As New DataTable
        Dim DT3_ As New DataTable
        Dim CARI As New eyaz.XCari.Cari_Kartlar
        Dim YER_ID2 As Long = 0
        Dim YER_ID3 As Long = 0
        Dim YER_ID4 As Long = 0
        Dim YER_CARI_ID As Long = 0
        Dim MEBLAG As Long = 0
        Dim MEBLAG2 As Long = 0
        Dim TUTWW As Double = 0
        Dim TUTTQ As Double = 0
        I1.T03_T_ID = Val(TextBox19.Tag)
        I1.T04_ISLEM_NO = TextBox7.Text
        I1.T05_BELGE_NO = TextBox8.Text
        I1.T06_REF_ID = Val(TextBox19.Tag)
        I1.T07_TARIH = TextBox5.Text
        I1.T08_ACK = TextBox9.Text
        ' Val stops at the first character it cannot read as a number, so displayed amounts pass
        ' through V_SIL before Val.
        I1.T09_MEBLA = Val(eyaz.eyazdll4.V_SIL(Label5.Text))
        I1.T10_YER = "SIPARIS"
        I1.T11_YER_ID = K_ID.Text
        I1.T12_YER_TUR = Val(FTUR.Tag)
        I1.T15_D_ID = Val(ComboBox23.SelectedValue)
        I1.T16_D_TUT = Val(eyaz.eyazdll4.V_SIL(Label92.Text))
        I1.T17_D_KUR = Tsayi1.D_Deger
        I1.T13_TIP = "SIPARIS"
        I1.T14_VTARIH = TextBox3.Text
        I1.T18_SUBE_ID = Val(CB_IS_SUBE.SelectedValue)

        ' A grid whose single row has sid 0 counts as empty. Only a confirming save (kesin = 1) is
        ' blocked, so an empty draft saved with kesin = 0 still goes through.
        If XGrid1.Rows.Count = 1 Then
            If eyaz.eyazdll4.NULN(XGrid1, 0, "sid") = 0 Then
                If kesin = 1 Then
                    eyaz.eyazdll4.SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' A disabled Button7 is taken to mean the document is already confirmed. The save is
        ' abandoned whatever kesin is.
        If Button7.Enabled = False Then
            eyaz.eyazdll4.SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
            Exit Sub
        End If

        ' This runs before both the insert and the update path read the total labels.
        T_TOPLAM_HESAPLA()
        ' When KKON holds X_YENI_KAYIT, the whole update branch is skipped. EVRAK_EKLE returning 0
        ' aborts before posting; otherwise flow goes straight to the kesin blocks.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            If EVRAK_EKLE() = 0 Then
                Exit Sub
            End If
        Else

            ' Each pass looks for another document of the same a_tur, excluding this a_id, that
            ' has the TextBox7 code. For example, if code S-10 already belongs to id 5 while this
            ' is id 7, a row comes back, IslemNoGetir(1) runs, and the check repeats with the new
            ' TextBox7 text.
            Do
                SORGU_SIRASI = "SELECT a_tur, a_id, a_kod"
                SORGU_SIRASI = SORGU_SIRASI & " FROM " & eyaz.eyazdll4.KUL.tper & "sipmas"
                SORGU_SIRASI = SORGU_SIRASI & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TextBox7.Text.Replace("'", "''") & "' AND a_id <> " & Val(K_ID.Text) & " "
                TTABLO = eyaz.eyazdll4.SQL_TABLO(SORGU_SIRASI, "T", False, False, False)
                If TTABLO.Rows.Count = 0 Then
                    Exit Do
                Else
                    Call IslemNoGetir(1)
                End If
            Loop

            ' The stored header is read so that its a_cari_id can be compared with the account now
            ' on screen.
            SORGU_SIRASI = "SELECT  a_tur, a_id, a_cari_id, a_cyansit"
            SORGU_SIRASI = SORGU_SIRASI & " FROM " & eyaz.eyazdll4.KUL.tper & "sipmas"
            SORGU_SIRASI = SORGU_SIRASI & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            TTABLO = eyaz.eyazdll4.SQL_TABLO(SORGU_SIRASI, "T", False, False, False)

            ' The dependency checks below run only when the account differs from the stored one.
            ' An unchanged account skips straight to the update.
            If Val(TextBox19.Tag) <> eyaz.eyazdll4.NULN(TTABLO, 0, "a_cari_id") Then


                SORGU_SIRASI = "SELECT     a_tur, a_id, a_cari_id"
                SORGU_SIRASI = SORGU_SIRASI & " FROM " & eyaz.eyazdll4.KUL.tfrm & "caritaksit"
                SORGU_SIRASI = SORGU_SIRASI & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                DT1_ = eyaz.eyazdll4.SQL_TABLO(SORGU_SIRASI, "T", False, False, False)

                ' Any caritaksit row for this a_tur and a_id blocks the change. The account fields
                ' are reset to the stored account and nothing is written.
                If DT1_.Rows.Count <> 0 Then


                    eyaz.eyazdll4.SORU("Uyarı", "Kredili Satış Hareketleri Olan Fiş Carisi Değiştirilemez.", "T")

                    ' If Kayit_Bul_ID does not return True, the fields keep the new account, but
                    ' the save still stops.
                    If CARI.Kayit_Bul_ID(eyaz.eyazdll4.NULN(TTABLO, 0, "a_cari_id")) = True Then
                        TextBox19.Tag = CARI.ID
                        TextBox19.Text = CARI.Cari_Hesap_Kodu
                        Label27.Text = CARI.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If
                SORGU_SIRASI = ""

                SORGU_SIRASI = "SELECT  a_etur, a_eid"
                SORGU_SIRASI = SORGU_SIRASI & " FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
                SORGU_SIRASI = SORGU_SIRASI & " WHERE (a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Text) & ")"
                DT1_ = eyaz.eyazdll4.SQL_TABLO(SORGU_SIRASI, "T", False, False, False)

                ' The same rule applies to faturakapat rows keyed by a_ftur and a_fid, reported
                ' through MKUTU instead of SORU.
                If DT1_.Rows.Count <> 0 Then

                    eyaz.eyazdll4.MKUTU("Fatura ya bağlı Kapatma Hareketleri Var. Cari Hesap Değiştirilemez.", "T", "Uyarı")

                    If CARI.Kayit_Bul_ID(eyaz.eyazdll4.NULN(TTABLO, 0, "a_cari_id")) = True Then
                        TextBox19.Tag = CARI.ID
                        TextBox19.Text = CARI.Cari_Hesap_Kodu
                        Label27.Text = CARI.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If
            End If

            SORGU_SIRASI = ""
            ' One UPDATE rewrites every header column from the controls. Most text has single
            ' quotes doubled so it stays inside its N'' literal.
            SORGU_SIRASI = "Update " & eyaz.eyazdll4.KUL.tper & "sipmas"
            SORGU_SIRASI = SORGU_SIRASI & " SET "
            SORGU_SIRASI = SORGU_SIRASI & " a_kod       =  N'" & TextBox7.Text.Replace("'", "''") & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_bno       =  N'" & TextBox8.Text.Replace("'", "''") & "', "
            ' Both dates go through TR2UK before being quoted, and the same conversion is used for
            ' a_tarih on the lines.
            SORGU_SIRASI = SORGU_SIRASI & " a_tarih     =  N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text).ToString & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_teslim    =  N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox3.Text).ToString & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_fl_id     = " & Val(L_FLISTE.Tag) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_gelsip    = " & eyaz.eyazdll4.DOGRU_YANLIS(CheckBox1.Checked) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_cari_id   =  " & Val(TextBox19.Tag) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_ambar_id  = " & Val(TextBox12.Tag) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_cambar_id = " & Val(TextBox13.Tag) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_ack       =  N'" & TextBox9.Text.Replace("'", "''") & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_giskonto  = " & Val(eyaz.eyazdll4.V_SIL(TextBox20.Text)) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_isktop    = " & Val(eyaz.eyazdll4.V_SIL(Label17.Text)) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_kdvtop    = " & Val(eyaz.eyazdll4.V_SIL(Label12.Text)) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_tuttop    = " & Val(eyaz.eyazdll4.V_SIL(Label5.Text)) & ", "
            ' These four fields replace a quote with a space rather than doubling it, so an
            ' apostrophe typed there is stored as a space.
            SORGU_SIRASI = SORGU_SIRASI & " a_is_odesek = N'" & TextBox16.Text.Replace("'", " ") & "' , "
            SORGU_SIRASI = SORGU_SIRASI & " a_is_sevsek = N'" & TextBox17.Text.Replace("'", " ") & "' , "
            SORGU_SIRASI = SORGU_SIRASI & " a_is_ambsek = N'" & TextBox18.Text.Replace("'", " ") & "' , "
            SORGU_SIRASI = SORGU_SIRASI & " a_is_naksek = N'" & TextBox21.Text.Replace("'", " ") & "' , "
            SORGU_SIRASI = SORGU_SIRASI & " a_cyansit   =  N'" & ComboBox7.Text.Replace("'", "''") & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_syansit   =  N'" & ComboBox9.Text.Replace("'", "''") & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_sipaltur  = " & Val(ComboBox10.SelectedValue) & ", "
            ' a_kalisktop is filled from Label17, the same label used for a_isktop.
            SORGU_SIRASI = SORGU_SIRASI & " a_kalisktop = " & Val(eyaz.eyazdll4.V_SIL(Label17.Text)) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_kesin     = " & kesin & ", "
            ' A branch value of 0 means none was chosen and is stored as NULL rather than 0. The
            ' same rule is repeated for the lines.
            If Val(CB_IS_SUBE.SelectedValue) = 0.0R Then
                SORGU_SIRASI = SORGU_SIRASI & " a_sube_id =  Null , "
            Else
                SORGU_SIRASI = SORGU_SIRASI & " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
            End If
            SORGU_SIRASI = SORGU_SIRASI & " a_kdvtevora = " & Val(eyaz.eyazdll4.V_SIL(KDVT_OR.Text)) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_kdvtevtut = " & Val(eyaz.eyazdll4.V_SIL(KDVT_TUT.Text)) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_did  = " & Val(ComboBox23.SelectedValue) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_dkur = " & Tsayi1.D_Deger & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_dtut = " & Val(eyaz.eyazdll4.V_SIL(Label92.Text)) & ", "

            SORGU_SIRASI = SORGU_SIRASI & " a_fcari = N'" & TextBox27.Text.Replace("'", "''") & "',"
            SORGU_SIRASI = SORGU_SIRASI & " a_fadres1 = N'" & TextBox26.Text.Replace("'", "''") & "',"
            SORGU_SIRASI = SORGU_SIRASI & " a_fadres2 = N'" & TextBox25.Text.Replace("'", "''") & "',"
            SORGU_SIRASI = SORGU_SIRASI & " a_fvno = N'" & TextBox24.Text.Replace("'", "''") & "',"
            SORGU_SIRASI = SORGU_SIRASI & " a_fvda = N'" & TextBox23.Text.Replace("'", "''") & "',"


            SORGU_SIRASI = SORGU_SIRASI & "  a_scari   = N'" & TextBox31.Text.Replace("'", "''") & "' ,"
            SORGU_SIRASI = SORGU_SIRASI & "  a_sadres1 = N'" & TextBox30.Text.Replace("'", "''") & "' ,"
            SORGU_SIRASI = SORGU_SIRASI & "  a_sadres2 = N'" & TextBox29.Text.Replace("'", "''") & "' ,"
            SORGU_SIRASI = SORGU_SIRASI & "  a_svno    = N'" & TextBox28.Text.Replace("'", "''") & "' ,"
            SORGU_SIRASI = SORGU_SIRASI & "  a_svda    = N'" & TextBox22.Text.Replace("'", "''") & "' , "

            ' The checkbox state is written as the literal 1 or 0.
            SORGU_SIRASI = SORGU_SIRASI & "  a_kur_guncelle    = " & IIf(KurGuncelleCheck.Checked = True, "1", "0") & " , "


            ' The modifying user, date and time come from KUL.KOD and the clock at the moment of
            ' saving.
            SORGU_SIRASI = SORGU_SIRASI & " a_muser = " & Val(eyaz.eyazdll4.KUL.KOD) & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_mdate = N'" & eyaz.eyazdll4.TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            SORGU_SIRASI = SORGU_SIRASI & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            SORGU_SIRASI = SORGU_SIRASI & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""

            ' A failed header update stops here, before the lines are touched or anything is
            ' posted.
            If eyaz.eyazdll4.SQL_KOS(SORGU_SIRASI) = False Then
                eyaz.eyazdll4.SORU("Uyarı", "Belge kaydedilemedi tekrar deneyiniz", "T")
                TextBox9.Focus()
                Exit Sub
            End If

            SORGU_SIRASI = ""
            ' The lines of the same a_tur and a_id receive the header's account, branch, kesin
            ' flag and date. The return value of SQL_KOS is not used, so flow continues to posting
            ' either way.
            SORGU_SIRASI = "Update " & eyaz.eyazdll4.KUL.tper & "sipdet"
            SORGU_SIRASI = SORGU_SIRASI & " SET "
            SORGU_SIRASI = SORGU_SIRASI & " a_cari_id = " & Val(TextBox19.Tag) & ", "
            If Val(CB_IS_SUBE.SelectedValue) = 0.0R Then
                SORGU_SIRASI = SORGU_SIRASI & " a_sube_id =  Null , "
            Else
                SORGU_SIRASI = SORGU_SIRASI & " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
            End If

            SORGU_SIRASI = SORGU_SIRASI & " a_kesin    = " & kesin & ", "
            SORGU_SIRASI = SORGU_SIRASI & " a_tarih = N'" & eyaz.eyazdll4.TTAR.TR2UK(TextBox5.Text) & "' "
            SORGU_SIRASI = SORGU_SIRASI & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
            eyaz.eyazdll4.SQL_KOS(SORGU_SIRASI)


        End If

        ' On confirmation, a True result from I1.EKLE leads to cari_guncelle with the Label5
        ' total. The direction string is chosen by document type: 33 passes "B+" and 34 passes
        ' "A+". Any other type makes no cari_guncelle call.
        If kesin = 1 Then
            If ComboBox7.Text = "E" Then
                If I1.EKLE(Val(FTUR.Tag)) = True Then
                    If Val(FTUR.Tag) = 33 Then
                        eyaz.eyazdll4.BG.cari_guncelle(Val(TextBox19.Tag), Val(eyaz.eyazdll4.V_SIL(Label5.Text)), "B+")
                    End If
                    If Val(FTUR.Tag) = 34 Then
                        eyaz.eyazdll4.BG.cari_guncelle(Val(TextBox19.Tag), Val(eyaz.eyazdll4.V_SIL(Label5.Text)), "A+")
                    End If
                End If
            End If

            ' Depo_Trans_Kes receives kesin = 1 here.
            If ComboBox9.Text = "E" Then
                Depo_Trans_Kes(kesin)
            End If
        End If

        ' Unconfirming mirrors the block above. ISLEM_SIL removes by type and id, and
        ' cari_guncelle gets the same Label5 amount with "B-" or "A-". For example, a type 33
        ' total of 1500 confirmed earlier with "B+" is now passed as 1500 with "B-", matching only
        ' if the total was not edited in between.
        If kesin = 0 Then
            If ComboBox7.Text = "E" Then

                If I1.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Text)) = True Then
                    If Val(FTUR.Tag) = 33 Then
                        eyaz.eyazdll4.BG.cari_guncelle(Val(TextBox19.Tag), Val(eyaz.eyazdll4.V_SIL(Label5.Text)), "B-")
                    End If
                    If Val(FTUR.Tag) = 34 Then
                        eyaz.eyazdll4.BG.cari_guncelle(Val(TextBox19.Tag), Val(eyaz.eyazdll4.V_SIL(Label5.Text)), "A-")
                    End If
                End If
            End If


            ' Here Depo_Trans_Kes receives kesin = 0, so that call is what tells the two cases
            ' apart.
            If ComboBox9.Text = "E" Then
                Depo_Trans_Kes(kesin)
            End If
        End If

    End Sub
End Class
