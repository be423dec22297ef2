' Saves a sales invoice form to the database. A new record is handed to EVRAK_EKLE. An existing
' record first gets a document code that no other record of its type uses, then a check on any
' change of customer, then an update of its header row in stkcmas followed by its detail rows in
' stkcdet. The customer check can restore the stored customer to the form and stop the save before
' anything is written.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.TTAR
Imports eyaz.XCari

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' kesin is written unchanged into a_kesin on both the header and every detail row of the
    ''' record, so the two tables always agree on it.
    ''' </summary>
    Sub belge_kaydet(kesin As Long)
        Dim T1 As New DataTable
        Dim T0 As New DataTable
        Dim SQL_Cumle As String = ""
        Dim L_ARAC_SAYI As Integer = 0
        ' Called ahead of both the insert and the update path, before any label totals below are
        ' read.
        T_TOPLAM_HESAPLA()
        ' A form marked as a new record goes only through EVRAK_EKLE; a False result ends the save
        ' with nothing else done.
        If KKON.Text = X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then Exit Sub

        Else
10:
            ' Looks for another record of the same type (a_id differs) that already uses the code
            ' typed in TextBox7.
            SQL_Cumle = "SELECT a_tur, a_id, a_kod"
            SQL_Cumle &= " FROM " & KUL.tper & "stkcmas"
            SQL_Cumle &= " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text)

            T0 = SQL_TABLO(SQL_Cumle, "T")
            ' On a clash IslemNoGetir(1) is called and the check runs again; the loop leaves only
            ' when the query returns no rows.
            If T0.Rows.Count Then
                IslemNoGetir(1)
                GoTo 10
            End If


            'EVRAK NO KONTROL

            'oncelikle fatura carisi degistirilmekml mi kontrol et
            SQL_Cumle = "SELECT  a_tur, a_id, a_cari_id "
            SQL_Cumle &= " FROM " & KUL.tper & "stkcmas"
            SQL_Cumle &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            ' T0 now holds the stored header row, whose a_cari_id is compared with the customer id
            ' kept in TextBox19.Tag.
            T0 = SQL_TABLO(SQL_Cumle, "T")
            If Val(TextBox19.Tag) <> NULN(T0, 0, "a_cari_id") Then
                Dim NCar As New Cari_Kartlar
                SQL_Cumle = "SELECT     a_tur, a_id, a_cari_id"
                SQL_Cumle &= " FROM " & KUL.tfrm & "caritaksit"
                SQL_Cumle &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                'Kredili Satış Kontrol
                T1 = SQL_TABLO(SQL_Cumle, "T")
                ' Any caritaksit row for this invoice blocks the customer change.
                If T1.Rows.Count Then ' kredili satis
                    SORU("Uyarı", "Kredili Satış Hareketleri Olan Fiş Carisi Değiştirilemez.", "T")
                    ' Puts the stored customer's id, code and name back into the form controls,
                    ' then focuses the field and leaves without saving.
                    If NCar.Kayit_Bul_ID(NULN(T0, 0, "a_cari_id")) Then
                        TextBox19.Tag = NCar.ID
                        TextBox19.Text = NCar.Cari_Hesap_Kodu
                        Label27.Text = NCar.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If


                SQL_Cumle = ""
                'bir faturaya birden fazla kapatma hareketi çekilebiiliyor mu? cekilebiliyor ise carisi degistirilebilir!!!
                SQL_Cumle = "SELECT  a_etur, a_eid"
                SQL_Cumle &= " FROM " & KUL.tper & "faturakapat"
                SQL_Cumle &= " WHERE (a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Text) & ")"
                T1 = SQL_TABLO(SQL_Cumle, "T")
                ' Any closing entry in faturakapat that points at this invoice also blocks the
                ' change, with the same restore and early exit as above.
                If T1.Rows.Count Then 'Fatura Kapatma hareketleri Var.
                    MKUTU("Fatura ya bağlı Kapatma Hareketleri Var. Cari Hesap Değiştirilemez.", "T", "Uyarı")
                    If NCar.Kayit_Bul_ID(NULN(T0, 0, "a_cari_id")) Then
                        TextBox19.Tag = NCar.ID
                        TextBox19.Text = NCar.Cari_Hesap_Kodu
                        Label27.Text = NCar.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If
            End If

            SQL_Cumle = ""
            ' Rewrites every header field from the form, keyed by type and id; the installment,
            ' closing and point fields further down are reset to 0 on each save.
            SQL_Cumle = "Update " & KUL.tper & "stkcmas"
            SQL_Cumle &= " SET "
            SQL_Cumle &= " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            SQL_Cumle &= " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
            SQL_Cumle &= " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
            SQL_Cumle &= " a_adresid = " & Val(ADRES_SEVK.SelectedValue) & ", "
            SQL_Cumle &= " a_fl_id = " & Val(L_FLISTE.Tag) & ", "
            SQL_Cumle &= " a_cari_id = " & Val(TextBox19.Tag) & ", "
            SQL_Cumle &= " a_ambar_id = " & Val(TextBox12.Tag) & ", "
            SQL_Cumle &= " a_oplan_id = 0, "
            SQL_Cumle &= " a_tarih = N'" & Replace(TR2UK(TextBox5.Text), "'", "''") & "', "
            ' A selected branch value of 0 stores NULL rather than 0; a value of 3 stores 3.
            If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                SQL_Cumle &= " a_sube_id =  Null , "
            Else
                SQL_Cumle &= " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
            End If
            SQL_Cumle &= " a_did  = " & Val(ComboBox23.SelectedValue) & ", "
            SQL_Cumle &= " a_dkur = " & Tsayi1.D_Deger() & ", "
            ' Val reads only the leading number, with a period as the decimal mark: Val("12.50")
            ' gives 12.5, and text that doesn't start with a number gives 0.
            SQL_Cumle &= " a_dtut = " & Val(V_SIL(Label92.Text)) & ", "
            SQL_Cumle &= " a_kalisktop = " & Val(V_SIL(Label94.Text)) & ", "
            SQL_Cumle &= " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
            SQL_Cumle &= " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
            SQL_Cumle &= " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
            SQL_Cumle &= " a_kdvyuv    = " & Val(V_SIL(KDVT_YUV.Text)) & ", "
            SQL_Cumle &= " a_kdvtevora = " & Val(V_SIL(KDVT_OR.Text)) & ", "
            SQL_Cumle &= " a_kdvtevtut = " & Val(V_SIL(KDVT_TUT.Text)) & ", "
            SQL_Cumle &= " a_otvtop    = " & Val(V_SIL(Label51.Text)) & ", "
            SQL_Cumle &= " a_muser = " & Val(KUL.KOD) & ", "
            SQL_Cumle &= " a_kesin = " & kesin & ", "
            ' Modification date comes from the clock, while the time is taken from the TbSaat3
            ' control.
            SQL_Cumle &= " a_mdate = N'" & TR2UK(Date.Now.ToShortDateString) & "', "
            SQL_Cumle &= " a_mtime = N'" & Replace(TbSaat3.TextBox1.Text, "'", "''") & "',"
            SQL_Cumle &= " a_irsaliye = N'" & Replace(TextBox3.Text, "'", "''") & "',"
            SQL_Cumle &= " a_irsaliyetar = N'" & Replace(TR2UK(TextBox6.Text), "'", "''") & "',"
            SQL_Cumle &= " a_vadetarihi = N'" & Replace(TR2UK(TextBox24.Text), "'", "''") & "',"
            SQL_Cumle &= " a_oivt      = " & Val(V_SIL(Label76.Text)) & ", "
            SQL_Cumle &= "a_ka = N'A',"
            SQL_Cumle &= " a_fcari = N'" & Replace(TextBox15.Text, "'", "''") & "',"
            SQL_Cumle &= " a_fadres1 = N'" & Replace(TextBox16.Text, "'", "''") & "',"
            SQL_Cumle &= " a_fadres2 = N'" & Replace(TextBox17.Text, "'", "''") & "',"
            SQL_Cumle &= " a_fvno = N'" & Replace(TextBox18.Text, "'", "''") & "',"
            SQL_Cumle &= " a_fvda = N'" & Replace(TextBox21.Text, "'", "''") & "',"
            SQL_Cumle &= " a_fattur = " & Val(ComboBox8.Text) & ","
            SQL_Cumle &= " a_katur = " & 0 & ","
            SQL_Cumle &= " a_kayer = " & 0 & ","
            SQL_Cumle &= " a_taksay = " & 0 & ","
            SQL_Cumle &= " a_dkatur = " & 0 & ","
            SQL_Cumle &= " a_dkayer = " & 0 & ","
            SQL_Cumle &= " a_dtaksay = " & 0 & ","
            SQL_Cumle &= " a_harpuan = " & 0 & ","
            ' The export check box maps to 1 when checked and 0 otherwise.
            If CB_ihracat.Checked Then
                SQL_Cumle &= " a_yurtdisi= " & 1
            Else
                SQL_Cumle &= " a_yurtdisi= " & 0
            End If
            ' Only the one header row matching this type and id is updated.
            SQL_Cumle &= " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text)


            ' Detail rows are touched only when the header update reports success; the result of
            ' the detail update is not checked.
            If SQL_KOS(SQL_Cumle) Then

                SQL_Cumle = ""
                ' Copies the new customer, date, branch and kesin onto all detail rows of the
                ' invoice so they match the header.
                SQL_Cumle = "Update " & KUL.tper & "stkcdet"
                SQL_Cumle &= " SET "
                SQL_Cumle &= " a_cari_id = " & Val(TextBox19.Tag) & ", "
                SQL_Cumle &= " a_tarih = N'" & Replace(TR2UK(TextBox5.Text), "'", "''") & "', "
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    SQL_Cumle &= " a_sube_id =  Null , "
                Else
                    SQL_Cumle &= " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If
                SQL_Cumle &= " a_kesin = " & kesin & " "
                SQL_Cumle &= " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text)
                SQL_KOS(SQL_Cumle)
            End If
        End If

    End Sub


End Class
