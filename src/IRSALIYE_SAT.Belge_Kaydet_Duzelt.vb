' Saves a goods document's header row in the stkcmas table from the form's controls, and loads a
' saved header back into the form for editing. belge_kaydet first recalculates totals. It then
' inserts through EVRAK_EKLE when KKON shows the new-record marker; otherwise it updates the
' header and copies customer, branch, kesin flag and date to the stkcdet rows. belge_duzelt reads
' the row selected in DGV1, locks it with Belge_Kilitle, fills the controls and loads the lines
' with stok_fisi. It also sets KKON to the existing-record marker, so a later belge_kaydet updates
' instead of inserting. Every statement keys rows by a_tur from FTUR.Tag and a_id from K_ID.Text,
' so both must be set before saving.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites only the header's codes, customer, warehouse, totals, currency and modification
    ''' stamps. It leaves date, branch, a_kesin and the stkcdet rows untouched. Each total is read
    ''' from a label's text, passed through V_SIL and then Val.
    ''' </summary>
    Sub belge_toplam()
        Dim CmTX As String = ""
        CmTX = "Update " & KUL.tper & "stkcmas"
        CmTX = CmTX & " SET "
        ' Single quotes are doubled so the text stays inside the N'...' literal; for example,
        ' O'Neil is sent as O''Neil.
        CmTX = CmTX & " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
        CmTX = CmTX & " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
        CmTX = CmTX & " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
        ' Val returns 0 when the Tag holds no number, so an unselected customer or warehouse is
        ' stored as id 0.
        CmTX = CmTX & " a_cari_id = " & Val(TextBox19.Tag) & ", "
        CmTX = CmTX & " a_ambar_id = " & Val(TextBox12.Tag) & ", "
        ' a_oplan_id is always written as 0 here and in belge_kaydet.
        CmTX = CmTX & " a_oplan_id = " & 0 & ", "
        CmTX = CmTX & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
        CmTX = CmTX & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
        CmTX = CmTX & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
        CmTX = CmTX & " a_otvtop = " & Val(V_SIL(Label51.Text)) & ", "
        CmTX = CmTX & " a_did  = " & Val(ComboBox7.SelectedValue) & ", "
        ' The exchange rate is concatenated as given by Tsayi1.D_Deger, without going through Val
        ' like the other numbers.
        CmTX = CmTX & " a_dkur = " & Tsayi1.D_Deger & ", "
        CmTX = CmTX & " a_dtut = " & Val(V_SIL(Label43.Text)) & ", "
        CmTX = CmTX & " a_kalisktop = " & Val(V_SIL(Label41.Text)) & ", "
        CmTX = CmTX & " a_muser = " & Val(KUL.KOD) & ", "
        ' The date goes through TTAR.TR2UK, while the time is the short time string at the moment
        ' of the call.
        CmTX = CmTX & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        CmTX = CmTX & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        CmTX = CmTX & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(CmTX)
    End Sub


    Sub belge_yansit(ByVal kesin As Long)
    End Sub

    ''' <summary>
    ''' kesin is written to a_kesin on both the header and its stkcdet rows in the update branch.
    ''' </summary>
    Sub belge_kaydet(ByVal kesin As Long)
        Dim TB1 As New DataTable
        ' Totals are recalculated first so the labels read below reflect the current grid
        ' contents.
        T_TOPLAM_HESAPLA()
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        Else
            Dim SorguTX As String = ""
            ' Checks whether another header of the same type already uses the code in TextBox7. On
            ' a clash, IslemNoGetir(1) runs and the query repeats with whatever TextBox7 then
            ' holds. The loop ends only when no other row, this record excluded, matches.
            Do
                SorguTX = "SELECT a_tur, a_id, a_kod"
                SorguTX = SorguTX & " FROM " & KUL.tper & "stkcmas"
                SorguTX = SorguTX & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
                TB1 = SQL_TABLO(SorguTX, "T", False, False, False)
                If TB1.Rows.Count = 0 Then Exit Do
                IslemNoGetir(1)
            Loop
            Dim CmTX As String = ""
            CmTX = "Update " & KUL.tper & "stkcmas"
            CmTX = CmTX & " SET "
            CmTX = CmTX & " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            CmTX = CmTX & " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
            CmTX = CmTX & " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
            CmTX = CmTX & " a_sipno =  N'" & Replace(TextBox6.Text, "'", "''") & "', "
            CmTX = CmTX & " a_adresid = " & Val(ADRES_SEVK.SelectedValue) & ", "
            CmTX = CmTX & " a_fl_id    = " & Val(L_FLISTE.Tag) & ", "
            CmTX = CmTX & " a_cari_id  = " & Val(TextBox19.Tag) & ", "
            CmTX = CmTX & " a_ambar_id = " & Val(TextBox12.Tag) & ", "
            CmTX = CmTX & " a_oplan_id = " & 0 & ", "
            ' The date typed in TextBox5 is converted with TTAR.TR2UK before being quoted.
            CmTX = CmTX & " a_tarih    = N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "', "
            CmTX = CmTX & " a_did  = " & Val(ComboBox7.SelectedValue) & ", "
            CmTX = CmTX & " a_dkur = " & Tsayi1.D_Deger & ", "
            CmTX = CmTX & " a_dtut = " & Val(V_SIL(Label43.Text)) & ", "
            CmTX = CmTX & " a_kalisktop = " & Val(V_SIL(Label41.Text)) & ", "
            ' A branch value of 0, or no selection, is stored as SQL Null rather than 0; the same
            ' rule applies to stkcdet below.
            If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                CmTX = CmTX & " a_sube_id =  Null , "
            Else
                CmTX = CmTX & " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
            End If
            CmTX = CmTX & " a_kdvyuv    = " & Val(V_SIL(KDVT_YUV.Text)) & ", "
            CmTX = CmTX & " a_kdvtevora = " & Val(V_SIL(KDVT_OR.Text)) & ", "
            CmTX = CmTX & " a_kdvtevtut = " & Val(V_SIL(KDVT_TUT.Text)) & ", "
            CmTX = CmTX & " a_otvtop    = " & Val(V_SIL(Label51.Text)) & ", "
            CmTX = CmTX & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
            CmTX = CmTX & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
            CmTX = CmTX & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
            ' These free-text fields are cut to 100 or 50 characters by belge_duzelt when the
            ' record is loaded again.
            CmTX = CmTX & " a_fcari = N'" & Replace(TextBox27.Text, "'", "''") & "',"
            CmTX = CmTX & " a_fadres1 = N'" & Replace(TextBox26.Text, "'", "''") & "',"
            CmTX = CmTX & " a_fadres2 = N'" & Replace(TextBox25.Text, "'", "''") & "',"
            CmTX = CmTX & " a_fvno = N'" & Replace(TextBox24.Text, "'", "''") & "',"
            CmTX = CmTX & " a_fvda = N'" & Replace(TextBox23.Text, "'", "''") & "',"
            CmTX = CmTX & " a_muser = " & Val(KUL.KOD) & ", "
            CmTX = CmTX & " a_kesin = " & kesin & ", "
            CmTX = CmTX & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            CmTX = CmTX & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            CmTX = CmTX & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
            ' The lines are updated only when the header update reports success. Their WHERE
            ' clause uses the same a_tur and a_id, so every line of the document gets the new
            ' customer, branch, kesin flag and date.
            If SQL_KOS(CmTX) Then
                CmTX = ""
                CmTX = "Update " & KUL.tper & "stkcdet"
                CmTX = CmTX & " SET "
                CmTX = CmTX & " a_cari_id = " & Val(TextBox19.Tag) & ", "
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    CmTX = CmTX & " a_sube_id =  Null , "
                Else
                    CmTX = CmTX & " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If
                CmTX = CmTX & " a_kesin = " & kesin & ", "
                CmTX = CmTX & " a_tarih = N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' "
                CmTX = CmTX & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                SQL_KOS(CmTX, False)
            End If
        End If
    End Sub

    Sub belge_duzelt()
        Dim SorguTX As String = ""
        Dim TB1 As New DataTable
        Dim TB2 As New DataTable
        Dim TB3 As New DataTable
        Dim i As Integer
        Dim vTUR As Long = 0
        Dim vID As Long = 0
        Dim vKesin As Long = 0
        ' Called with -1, -1 before the selection is read; the real type and id are passed later,
        ' once the header is loaded.
        stok_fisi(-1, -1)
        Try
            ' Reading DGV1.CurrentCell throws when no row is selected. The Catch below reports
            ' that and leaves.
            vTUR = Val(Trim(DGV1.Item("a_tur", DGV1.CurrentCell.RowIndex).Value))
            vID = Val(Trim(DGV1.Item("a_id", DGV1.CurrentCell.RowIndex).Value))
            SorguTX = ""
            SorguTX = "SELECT a_tur, a_id, a_kesin"
            SorguTX = SorguTX & " FROM " & KUL.tper & "stkcmas"
            SorguTX = SorguTX & " WHERE (a_tur = " & vTUR & ") AND (a_id = " & vID & ")"
            ' a_kesin is read from the database rather than the grid, so a row deleted by another
            ' user since the grid was filled is detected here.
            TB2 = SQL_TABLO(SorguTX)
            If TB2.Rows.Count > 0 Then
                vKesin = NULN(TB2, 0, "a_kesin")
            Else
                SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı. Başka bir kullanıcı silmiş olabilir.", "T")
                TextBox1.Focus()
                Exit Sub
            End If
            K_ID.Text = vID
            K_ID.Tag = K_ID.Text
        Catch ex As Exception
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End Try
        ' A zero type or id means nothing usable was selected.
        If vTUR = 0 Or vID = 0 Then Exit Sub
        If vID <> 0 Then
            ' The lock is checked first and then taken. If either step fails, focus returns to
            ' TextBox1 and nothing is loaded.
            If Belge_Kilitli_mi("IRSALIYE", vTUR, vID, 0) Then
                SORU("Uyarı", "Belge başka bir kullanıcı tarafından kullanılıyor.", "T")
                TextBox1.Focus()
                Exit Sub
            End If
            If Belge_Kilitle("IRSALIYE", vTUR, vID, 0) = False Then
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        ' For a confirmed document (a_kesin not 0), the save button shows XL_ONAYIPTAL and the
        ' customer, warehouse and code controls are locked. Otherwise it shows XL_ONAYLA and they
        ' are unlocked. Grid editing follows the same flag further down.
        If vKesin <> 0 Then
            BFis_Kaydet.Text = XL_ONAYIPTAL
            Button7.Enabled = False
            TextBox20.Enabled = False
            TextBox19.Enabled = False
            Button14.Enabled = False
            TextBox12.Enabled = False
            Button12.Enabled = False
            TextBox7.ReadOnly = True
            Button10.Enabled = False
        Else
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
            TextBox20.Enabled = True
            TextBox19.Enabled = True
            Button14.Enabled = True
            TextBox12.Enabled = True
            Button12.Enabled = True
            TextBox7.ReadOnly = False
            Button10.Enabled = True
        End If
        SorguTX = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_adresid, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_giskonto, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_sipno "
        SorguTX = SorguTX & " , a_kalisktop , a_did, a_dtut, a_dkur, a_sube_id, a_fl_id, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda"
        SorguTX = SorguTX & " FROM " & KUL.tper & "stkcmas"
        SorguTX = SorguTX & " WHERE a_tur = " & vTUR & " AND a_id = " & vID & ""
        TB1 = SQL_TABLO(SorguTX, "T", False, False, False)
        If TB1.Rows.Count <> 0 Then
            ' FTUR.Text gets the type's name from the maxid table, while FTUR.Tag keeps the
            ' numeric type that the save statements filter on.
            FTUR.Text = VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(TB1, 0, "a_tur"))
            FTUR.Tag = vTUR
            ' The branch combo is enabled before its value is set.
            CB_IS_SUBE.Enabled = True
            CB_IS_SUBE.SelectedValue = (NULN(TB1, 0, "a_sube_id"))
            L_FLISTE.Tag = NULN(TB1, 0, "a_fl_id")
            L_FLISTE.Text = VT_BILGI(KUL.tfrm & "flistem", "a_id", "a_adi", NULN(TB1, 0, "a_fl_id"))
            TextBox5.Text = TTAR.KTAR(Trim(NULA(TB1, 0, "a_tarih")))
            TextBox6.Text = Trim(NULA(TB1, 0, "a_sipno"))
            TextBox7.Text = Trim(NULA(TB1, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(TB1, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(TB1, 0, "a_ack"))
            TextBox19.Tag = Trim(NULA(TB1, 0, "a_cari_id"))
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
            ' The stored address id is kept in the Tag because Cari_Adres refills the address list
            ' for the customer. Only after that can the id be selected. If the id is not in the
            ' list, the error is ignored.
            ADRES_SEVK.Tag = NULN(TB1, 0, "a_adresid")
            Cari_Adres(Val(TextBox19.Tag))
            Try
                ADRES_SEVK.SelectedValue = Val(ADRES_SEVK.Tag)
            Catch ex As Exception
            End Try
            TextBox12.Tag = Trim(NULA(TB1, 0, "a_ambar_id"))
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
            Label51.Text = Format(NULD(TB1, 0, "a_otvtop"), "##,##0.#0######")
            Label41.Text = Format(NULD(TB1, 0, "a_kalisktop"), "##,##0.#0######")
            ComboBox7.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(TB1, 0, "a_did"))
            ' A stored rate of 0 is shown as 1.
            If NULD(TB1, 0, "a_dkur") = 0 Then Tsayi1.TextBox1.Text = 1 Else Tsayi1.TextBox1.Text = NULD(TB1, 0, "a_dkur")
            Label43.Text = Format(NULD(TB1, 0, "a_dtut"), "##,##0.#0######")
            KDVT_YUV.Text = NULD(TB1, 0, "a_kdvyuv")
            KDVT_OR.Text = NULD(TB1, 0, "a_kdvtevora")
            KDVT_TUT.Text = Format(NULD(TB1, 0, "a_kdvtevtut"), "##,##0.#0######")
            TextBox27.Text = Mid(NULA(TB1, 0, "a_fcari"), 1, 100)
            TextBox26.Text = Mid(NULA(TB1, 0, "a_fadres1"), 1, 100)
            TextBox25.Text = Mid(NULA(TB1, 0, "a_fadres2"), 1, 100)
            TextBox24.Text = Mid(NULA(TB1, 0, "a_fvno"), 1, 50)
            TextBox23.Text = Mid(NULA(TB1, 0, "a_fvda"), 1, 50)
            ' K_ID and its Tag are set again from the loaded row, matching the id used by the save
            ' methods.
            K_ID.Text = Trim(NULA(TB1, 0, "a_id"))
            K_ID.Tag = K_ID.Text
            stok_fisi(vTUR, vID)
            SorguTX = ""
            ' Collects the a_bno of other documents linked to this document's lines through
            ' stkhdet.a_fattur and a_fatid. Links to the same type are excluded. GROUP BY lists
            ' each number once.
            SorguTX = "SELECT  StkCMas.a_bno"
            SorguTX = SorguTX & " FROM "
            SorguTX = SorguTX & " " & KUL.tper & "stkcmas AS StkCMas INNER JOIN"
            SorguTX = SorguTX & " ( SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno"
            SorguTX = SorguTX & " FROM "
            SorguTX = SorguTX & " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
            SorguTX = SorguTX & " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
            SorguTX = SorguTX & " WHERE "
            SorguTX = SorguTX & " (stkhdet.a_tur = " & vTUR & ") "
            SorguTX = SorguTX & " AND (stkhdet.a_id = " & vID & ") "
            SorguTX = SorguTX & " AND (stkhdet.a_fattur <> " & vTUR & ") ) AS derivedtbl_1 ON StkCMas.a_tur = derivedtbl_1.a_fattur AND "
            SorguTX = SorguTX & " StkCMas.a_id = derivedtbl_1.a_fatid"
            SorguTX = SorguTX & " GROUP BY StkCMas.a_bno"
            TB3 = SQL_TABLO(SorguTX, "T", False, False, False)
            TextBox3.Text = ""
            ' Numbers are joined with commas only between rows; for example, rows A1, A2 and A3
            ' give "A1,A2,A3" with no trailing comma.
            For i = 0 To TB3.Rows.Count - 1
                TextBox3.Text = TextBox3.Text & NULA(TB3, i, "a_bno")
                If i <> TB3.Rows.Count - 1 Then TextBox3.Text = TextBox3.Text & ","
            Next
        End If
        ' The existing-record marker makes the next belge_kaydet take the update branch instead of
        ' EVRAK_EKLE.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        ' Totals are recalculated after stok_fisi has loaded the lines.
        T_TOPLAM_HESAPLA()
        If vKesin <> 0 Then
            XGrid1.GridView1.OptionsBehavior.Editable = False
            CB_IS_SUBE.Enabled = False
        Else
            XGrid1.GridView1.OptionsBehavior.Editable = True
            CB_IS_SUBE.Enabled = True
        End If
        Dim Yetkim As New Kul_Param
        ' When the user has a "SATIRS_Yazdir" parameter, its a_4sdeger becomes ComboBox4's text.
        ' Any error setting it is ignored.
        If Yetkim.Bul(Val(KUL.KOD), "SATIRS_Yazdir") Then
            Try
                ComboBox4.Text = Yetkim.Veri.a_4sdeger
            Catch ex As Exception

            End Try
        End If
        ' After permissions are applied, the code field is made read-only for every loaded record.
        ' This overrides the earlier setting for unconfirmed documents.
        KULLANICI_DE_YETKI()
        TextBox7.Focus()
        TextBox7.ReadOnly = True
    End Sub
End Class
