' Handles documents stored in Teklifmas (header) and Teklifdet (lines): it resets the form for a
' new document, writes header totals or the full document, and lists order lines in a side grid.
' Values go from form controls straight into SQL text. Ids come from control Tags through Val,
' dates go through TTAR.TR2UK, and formatted totals pass through V_SIL before Val. Shared form
' state drives saving: KKON.Text equal to X_YENI_KAYIT marks a new document, a disabled Button7
' marks a finalized one, and FTUR.Tag with K_ID.Text pick the row to update. yeni_belge sets this
' state up, and belge_kaydet calls T_TOPLAM_HESAPLA before it writes, so the total labels it reads
' are current.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraCharts
Imports eyaz
Partial Public Class TEKLIFLER
    Inherits Form


    ''' <summary>
    ''' Fills DG3 with the order lines of the kind chosen in ComboBox10. Lines are filtered by open
    ''' or closed state and by the current stock row, the customer, or both. Nothing happens while
    ''' GroupBox3 is hidden.
    ''' </summary>
    Public Sub SIP_BUL()
        Dim syg As String = ""
        Dim RD As New DataTable

        If GroupBox3.Visible = False Then Exit Sub
        GroupBox3.Text = ComboBox10.Text

        ' The combo text is compared with the dictionary translation for the current language, so
        ' the match works in any language. This branch filters a_tur = 33, and the branch below
        ' filters a_tur = 34.
        If ComboBox10.Text = Sozlukde_Bul("Alınan Siparişler", L_LISAN) Then
            syg = ""
            syg = "SELECT " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
            syg = syg & " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "
            syg = syg & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
            syg = syg & " " & KUL.tper & "sipdet.a_ack "
            ' Lines are joined to their master on both a_tur and a_id, and only masters with
            ' a_kesin = 1 are kept.
            syg = syg & " FROM         " & KUL.tper & "sipdet INNER JOIN"
            syg = syg & " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id INNER JOIN"
            syg = syg & " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
            ' Stock and customer are inner joins, so lines whose ids have no match drop out.
            ' Publisher and author are outer joins, so stock without them still appears with empty
            ' columns.
            syg = syg & " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
            syg = syg & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
            syg = syg & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
            syg = syg & " WHERE  (" & KUL.tper & "sipdet.a_tur = 33) "
            syg = syg & "  AND " & KUL.tper & "sipmas.a_kesin=1"
            ' RadioButton5 keeps lines with open quantity, RadioButton4 keeps fully closed lines,
            ' and RadioButton3 adds no filter. Example: ordered 10 and closed 4 gives kalan 6,
            ' which shows under RadioButton5 only.
            If RadioButton5.Checked = True Then
                syg = syg & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
            End If
            If RadioButton4.Checked = True Then
                syg = syg & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
            End If
            If RadioButton3.Checked = True Then

            End If
            ' ComboBox5 index 0 filters by the sid of XGrid1's current row, index 1 by the
            ' customer id in TextBox19.Tag, and index 2 by both. Any other index adds no filter.
            If ComboBox5.SelectedIndex = 0 Then syg = syg & " AND (" & KUL.tper & "sipdet.a_stok_id = " & XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid") & ") "
            If ComboBox5.SelectedIndex = 1 Then syg = syg & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
            If ComboBox5.SelectedIndex = 2 Then
                syg = syg & " AND (" & KUL.tper & "sipdet.a_stok_id = " & XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid") & ") "
                syg = syg & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
            End If
            syg = syg & " ORDER BY " & KUL.tper & "sipdet.a_tarih"
        End If

        ' Same query as above except for a_tur = 34.
        If ComboBox10.Text = Sozlukde_Bul("Verilen Siparişler", L_LISAN) Then
            syg = ""
            syg = "SELECT " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
            syg = syg & " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "
            syg = syg & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
            syg = syg & " " & KUL.tper & "sipdet.a_ack "
            syg = syg & " FROM         " & KUL.tper & "sipdet INNER JOIN"
            syg = syg & " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id INNER JOIN"
            syg = syg & " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
            syg = syg & " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
            syg = syg & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
            syg = syg & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
            syg = syg & " WHERE  (" & KUL.tper & "sipdet.a_tur = 34) "
            syg = syg & "  AND " & KUL.tper & "sipmas.a_kesin=1"
            If RadioButton5.Checked = True Then
                syg = syg & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
            End If
            If RadioButton4.Checked = True Then
                syg = syg & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
            End If
            If RadioButton3.Checked = True Then

            End If
            If ComboBox5.SelectedIndex = 0 Then syg = syg & " AND (" & KUL.tper & "sipdet.a_stok_id = " & XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid") & ") "
            If ComboBox5.SelectedIndex = 1 Then syg = syg & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
            If ComboBox5.SelectedIndex = 2 Then
                syg = syg & " AND (" & KUL.tper & "sipdet.a_stok_id = " & XGrid1.X_NULN(XGrid1.CurrentCell.RowIndex, "sid") & ") "
                syg = syg & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
            End If
            syg = syg & " ORDER BY " & KUL.tper & "sipdet.a_tarih"
        End If

        RD = SQL_TABLO(syg, "TEKLIFLER", False, False, False)
        DG3.DataSource = RD

    End Sub


    ''' <summary>
    ''' Sums a_tuttop over every DGV1 row into Label32. An empty grid shows .00 because the pattern
    ''' has no 0 before the point.
    ''' </summary>
    Public Sub toplam_bul()
        Dim I As Integer = 0
        Dim TP As Double = 0
        For I = 0 To DGV1.Rows.Count - 1
            TP = TP + NULD(DGV1, I, "a_tuttop")
        Next
        Label32.Text = Format(TP, "###,###.00")
    End Sub

    ''' <summary>
    ''' Resets the form to an unsaved new document. It clears inputs and totals, re-enables the
    ''' fields, and sets KKON so belge_kaydet takes the insert path.
    ''' </summary>
    Public Sub yeni_belge()

        stok_fisi(-1, -1)
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        ' Belge_Ac runs before K_ID is cleared, so it receives the id still shown from the
        ' previous document.
        Belge_Ac("TEKLIFLER", Val(FTUR.Tag), Val(K_ID.Text), 0)

        TextBox5.Text = DateTime.Now.ToShortDateString()

        TextBox7.Text = ""
        TextBox7.Tag = ""

        TextBox8.Text = ""

        TextBox12.Text = ""
        TextBox12.Tag = ""
        Label21.Text = ""

        TextBox9.Text = ""

        TextBox19.Text = ""
        TextBox19.Tag = ""
        Label27.Text = ""
        ' Once K_ID is empty, Val(K_ID.Text) is 0 until a save assigns an id.
        K_ID.Text = ""
        K_ID.Tag = ""

        ComboBox2.Enabled = True


        ' The party, warehouse and date inputs are re-enabled. The repeated lines below set the
        ' same state again and add the customer field and its button.
        TextBox7.Enabled = True
        Button10.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True

        TextBox5.Enabled = True

        TextBox7.Enabled = True
        Button10.Enabled = True
        TextBox19.Enabled = True
        Button14.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True

        L_TOP.Text = ""
        L_KISKTOP.Text = ""
        L_GISKTOP.Text = ""
        L_ARATOP.Text = ""
        L_KDVTOP.Text = ""
        L_GNLTOP.Text = ""


        TextBox20.Text = ""

        TextBox26.Text = ""
        TextBox27.Text = ""
        TextBox28.Text = ""
        TextBox29.Text = ""
        TextBox30.Text = ""
        TextBox31.Text = ""
        TextBox32.Text = ""
        TextBox33.Text = ""
        TextBox34.Text = ""
        TextBox35.Text = ""
        TextBox36.Text = ""
        TextBox37.Text = ""

        ' Setting the selected value can fail depending on the combo's items. The error is ignored
        ' so the rest of the reset still runs.
        Try
            ComboBox23.SelectedValue = 0
        Catch ex As Exception

        End Try
        ' belge_kaydet later stores these defaults through Tsayi1.D_Deger as a_dkur, Label70 as
        ' a_dtut, and ComboBox23 as a_did.
        Tsayi1.TextBox1.Text = "1"
        Label70.Text = "0.00"

        ' An enabled Button7 marks the document as editable; belge_kaydet refuses to save while it
        ' is disabled.
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True


        TextBox20.Enabled = True
        CB_IS_SUBE.Enabled = True
        ' A new document defaults to the user's own branch from KUL.ID_SUBE.
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE

        ' The rights check runs after everything above was enabled, so whatever it sets on these
        ' controls is what the user gets.
        KULLANICI_DE_YETKI()
        XGrid1.GridView1.OptionsBehavior.Editable = True

    End Sub

    ''' <summary>
    ''' Writes only code, numbers, party, warehouse, delivery date, the four label totals and the
    ''' change stamp to the Teklifmas row given by FTUR.Tag and K_ID. The document date, a_kesin and
    ''' the line rows stay unchanged.
    ''' </summary>
    Public Sub belge_toplam()
        Dim syg As String = ""
        syg = "Update " & KUL.tfrm & "Teklifmas"
        syg = syg & " SET "
        ' Apostrophes are doubled so the text stays inside the N'...' literal. For example, A'B is
        ' written as N'A''B'.
        syg = syg & " a_kod =  N'" & TextBox7.Text.Replace("'", "''") & "', "
        syg = syg & " a_bno =  N'" & TextBox8.Text.Replace("'", "''") & "', "
        syg = syg & " a_ack =  N'" & TextBox9.Text.Replace("'", "''") & "', "
        syg = syg & " a_cari_id = " & Val(TextBox19.Tag) & ", "
        syg = syg & " a_ambar_id = " & Val(TextBox12.Tag) & ", "
        syg = syg & " a_teslim =  N'" & TTAR.TR2UK(TextBox3.Text).ToString() & "', "

        ' Val reads only the leading numeric part of a string, so the formatted label text goes
        ' through V_SIL before conversion.
        syg = syg & " a_giskonto = " & Val(V_SIL(L_GISKTOP.Text)) & ", "
        syg = syg & " a_isktop = " & Val(V_SIL(L_KISKTOP.Text)) & ", "
        syg = syg & " a_kdvtop = " & Val(V_SIL(L_KDVTOP.Text)) & ", "
        syg = syg & " a_tuttop = " & Val(V_SIL(L_GNLTOP.Text)) & ", "
        syg = syg & " a_muser = " & Val(KUL.KOD) & ", "
        ' The change stamp stores the user code, the current date converted by TTAR.TR2UK, and the
        ' short time.
        syg = syg & " a_mdate = N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString()) & "', "
        syg = syg & " a_mtime = N'" & DateTime.Now.ToShortTimeString() & "'"
        syg = syg & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(syg)

    End Sub

    ''' <summary>
    ''' Saves the current document. New documents go through EVRAK_EKLE only. For existing ones, the
    ''' code is checked for duplicates, then the header is updated with kesin written into a_kesin,
    ''' and then the shared fields of every line are updated.
    ''' </summary>
    Public Sub belge_kaydet(kesin As Long)
        Dim ses As String = ""
        Dim GURD As New DataTable

        ' A grid with a single row whose sid is 0 counts as an empty document and is rejected
        ' before anything is written.
        If XGrid1.Rows.Count = 1 Then
            If XGrid1.X_NULN(0, "sid") = 0 Then
                SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If


        ' A finalized document only gets a warning, and nothing is saved.
        If Button7.Enabled = False Then
            SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            TextBox9.Focus()
        Else

            ' Totals are recomputed first because the header update below reads them back from the
            ' total labels.
            T_TOPLAM_HESAPLA()

            ' KKON holding X_YENI_KAYIT, as set by yeni_belge, selects the insert path.
            If KKON.Text = X_YENI_KAYIT Then
                If EVRAK_EKLE() = False Then
                    Exit Sub
                End If
            Else

                ' Looks for another document of the same a_tur with the same a_kod. Excluding the
                ' document's own a_id lets it keep its code when saved again.
                ses = "SELECT a_tur, a_id, a_kod"
                ses = ses & " FROM " & KUL.tfrm & "Teklifmas"
                ses = ses & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & TextBox7.Text.Replace("'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ";"
                GURD = SQL_TABLO(ses, "T", False, False, False)

                ' Any match stops the save, so updates made here cannot give two documents of one
                ' a_tur the same code.
                If GURD.Rows.Count <> 0 Then
                    SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If


                ses = ""
                ses = "Update " & KUL.tfrm & "Teklifmas"
                ses = ses & " SET "
                ses = ses & " a_kod =  N'" & TextBox7.Text.Replace("'", "''") & "', "
                ses = ses & " a_bno =  N'" & TextBox8.Text.Replace("'", "''") & "', "
                ses = ses & " a_tarih =  N'" & TTAR.TR2UK(TextBox5.Text).ToString() & "', "
                ses = ses & " a_teslim =  N'" & TTAR.TR2UK(TextBox3.Text).ToString() & "', "
                ses = ses & " a_fl_id    = " & Val(L_FLISTE.Tag) & ", "
                ses = ses & " a_cari_id  =  " & Val(TextBox19.Tag) & ", "
                ses = ses & " a_ambar_id = " & Val(TextBox12.Tag) & ", "
                ses = ses & " a_ack =  N'" & TextBox9.Text.Replace("'", "''") & "', "
                ses = ses & " a_ustyazi =  N'" & TextBox15.Text.Replace("'", "''") & "', "
                ses = ses & " a_durum =  " & Val(Trim(ComboBox7.SelectedValue.ToString())) & ", "
                ses = ses & " a_giskonto = " & Val(V_SIL(L_GISKTOP.Text)) & ", "
                ses = ses & " a_isktop = " & Val(V_SIL(L_KISKTOP.Text)) & ", "
                ses = ses & " a_kdvtop = " & Val(V_SIL(L_KDVTOP.Text)) & ", "
                ses = ses & " a_tuttop = " & Val(V_SIL(L_GNLTOP.Text)) & ", "
                ses = ses & " a_kesin = " & kesin & ", "
                ' Branch value 0 is stored as Null rather than 0. The line update below follows
                ' the same rule.
                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    ses = ses & " a_sube_id =  Null , "
                Else
                    ses = ses & " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If
                ' In these fields an apostrophe becomes a space instead of being doubled, so A'B
                ' is stored as A B. The a_kod and a_ack fields above keep it.
                ses = ses & " a_asfcari    = N'" & TextBox26.Text.Replace("'", " ") & "' , "
                ses = ses & " a_asftelefon = N'" & TextBox27.Text.Replace("'", " ") & "' , "
                ses = ses & " a_asfadres1  = N'" & TextBox28.Text.Replace("'", " ") & "' , "
                ses = ses & " a_asfadres2  = N'" & TextBox29.Text.Replace("'", " ") & "' , "
                ses = ses & " a_asfvno     = N'" & TextBox30.Text.Replace("'", " ") & "' , "
                ses = ses & " a_asfvda     = N'" & TextBox31.Text.Replace("'", " ") & "' , "
                ses = ses & " a_arfcari    = N'" & TextBox32.Text.Replace("'", " ") & "' , "
                ses = ses & " a_arftelefon = N'" & TextBox33.Text.Replace("'", " ") & "' , "
                ses = ses & " a_arfadres1  = N'" & TextBox34.Text.Replace("'", " ") & "' , "
                ses = ses & " a_arfadres2  = N'" & TextBox35.Text.Replace("'", " ") & "' , "
                ses = ses & " a_arfvno     = N'" & TextBox36.Text.Replace("'", " ") & "' , "
                ses = ses & " a_arfvda     = N'" & TextBox37.Text.Replace("'", " ") & "' , "

                ses = ses & " a_did       = " & Val(ComboBox23.SelectedValue) & ", "
                ses = ses & " a_dtut      = " & Val(V_SIL(Label70.Text)) & ", "
                ' a_dkur comes from Tsayi1.D_Deger, whose text yeni_belge starts at 1.
                ses = ses & " a_dkur      = " & Tsayi1.D_Deger() & ", "
                ses = ses & " a_is_odesek = N'" & TextBox16.Text.Replace("'", " ") & "' , "
                ses = ses & " a_is_sevsek = N'" & TextBox17.Text.Replace("'", " ") & "' , "
                ses = ses & " a_is_ambsek = N'" & TextBox18.Text.Replace("'", " ") & "' , "
                ses = ses & " a_is_naksek = N'" & TextBox21.Text.Replace("'", " ") & "' , "

                ses = ses & " a_fcari = N'" & TextBox25.Text.Replace("'", "''") & "',"
                ses = ses & " a_fadres1 = N'" & TextBox24.Text.Replace("'", "''") & "',"
                ses = ses & " a_fadres2 = N'" & TextBox23.Text.Replace("'", "''") & "',"
                ses = ses & " a_fvno = N'" & TextBox22.Text.Replace("'", "''") & "',"
                ses = ses & " a_fvda = N'" & TextBox13.Text.Replace("'", "''") & "',"
                ses = ses & " a_kdvtevora = " & Val(V_SIL(KDVT_OR.Text)) & ", "
                ses = ses & " a_kdvtevtut = " & Val(V_SIL(KDVT_TUT.Text)) & ", "
                ses = ses & " a_muser = " & Val(KUL.KOD) & ", "
                ses = ses & " a_mdate = N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString()) & "', "
                ses = ses & " a_mtime = N'" & DateTime.Now.ToShortTimeString() & "'"

                ses = ses & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""

                ' When the header update fails, the method stops here, so the line rows keep their
                ' previous values.
                If SQL_KOS(ses) = False Then
                    SORU("Uyarı", "Belge kaydedilemedi tekrar deneyiniz", "T")
                    TextBox9.Focus()
                    Exit Sub
                End If

                ' Copies customer, warehouse, status, branch and document date to every line of
                ' this document, so the lines match the header just written.
                ses = ""
                ses = "Update " & KUL.tfrm & "Teklifdet"
                ses = ses & " SET "

                ses = ses & " a_cari_id  = " & Val(TextBox19.Tag) & ", "
                ses = ses & " a_ambar_id = " & Val(TextBox12.Tag) & ", "
                ses = ses & " a_durum    =  " & Val(Trim(ComboBox7.SelectedValue.ToString())) & ", "

                If Val(CB_IS_SUBE.SelectedValue) = 0 Then
                    ses = ses & " a_sube_id =  Null , "
                Else
                    ses = ses & " a_sube_id =  " & Val(CB_IS_SUBE.SelectedValue) & " , "
                End If

                ses = ses & " a_tarih = N'" & TTAR.TR2UK(TextBox5.Text) & "' "

                ses = ses & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                SQL_KOS(ses)

            End If

        End If
    End Sub

End Class
