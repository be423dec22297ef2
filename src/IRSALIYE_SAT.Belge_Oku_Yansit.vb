' Loads, resets and posts a stock document kept in the stkcmas/stkcdet tables, and fills the
' form's fields from it. belge_oku looks up the document whose code is typed in TextBox7, can lock
' it first, and fills the header fields and labels. When no document matches, it falls back to
' yeni_belge to clear the form. stok_yansit with kesin 1 copies the document into stkhmas/stkhdet
' and adds its quantities to stock through BG. With kesin 0 it deletes those copies and reverses
' the quantities, so both calls must see the same FTUR.Tag and K_ID.Text. FATURALI_MI reports
' whether the document's lines point at another document type, while KULLANICI_DE_YETKI and
' toplam_bul set warehouse edit rights and show the grid total.
Imports eyaz.eyazdll4
Partial Public Class IRSALIYE_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any value of KUL.PRM_EHa_degdepo other than XL_Evet locks the warehouse text box, its button
    ''' and D_Combo, and pins D_Combo to KUL.ID_DEPO; XL_Evet unlocks all three.
    ''' </summary>
    Public Sub KULLANICI_DE_YETKI()
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            TextBox12.ReadOnly = True
            Button12.Enabled = False
        Else
            TextBox12.ReadOnly = False
            Button12.Enabled = True
        End If
        If KUL.PRM_EHa_degdepo <> XL_Evet Then
            ' The value is assigned before the combo is disabled, so the locked combo still shows
            ' the user's default warehouse.
            D_Combo.SelectedValue = KUL.ID_DEPO
            D_Combo.Enabled = False
        Else
            D_Combo.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Fills D_Combo with warehouses sorted by name, plus an extra row with id "0" and the
    ''' dictionary text for all warehouses.
    ''' </summary>
    Public Sub depo_doldur()
        Dim sKom As String = ""
        Dim tDtTo As New DataTable
        Dim tDtNe As New DataTable
        Dim kullan As Long = 0
        sKom = ""
        sKom = "SELECT a_id, a_adi"
        sKom += " FROM " & KUL.tfrm & "ambar"
        sKom += " ORDER BY a_adi"
        tDtTo = SQL_TABLO(sKom, "T", False, False, False)
        tDtNe = SQL_TABLO(sKom, "T", False, False, False)
        ' The "0" row is appended after the sorted query result, so it always sits last in the
        ' list rather than among the names.
        tDtTo.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        tDtNe.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        D_Combo.ValueMember = "a_id"
        D_Combo.DisplayMember = "a_adi"
        D_Combo.DataSource = tDtTo
        ' Count - 1 selects that appended "0" row, so the combo starts on the all-warehouses
        ' entry; with an empty ambar table it is the only item, at index 0.
        D_Combo.SelectedIndex = D_Combo.Items.Count - 1
    End Sub
    ''' <summary>
    ''' Returns True when any line of document TUR/ID in stkhdet has an a_fattur different from TUR;
    ''' only the first such row's a_fattur and a_fatid are used for the follow-up lookup.
    ''' </summary>
    Public Function FATURALI_MI(ByVal TUR As Long, ByVal ID As Long) As Boolean
        Dim sKom As String = ""
        Dim tDt As New DataTable
        Dim BFL As Boolean
        Dim sMESAJ As String = ""
        Dim BIR_TUR As Long = 0
        Dim BIR_ID As Long = 0
        sKom = ""
        sKom = "SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno"
        sKom += " FROM "
        sKom += " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        sKom += " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        sKom += " WHERE "
        sKom += " (stkhdet.a_tur = " & TUR & ") "
        sKom += " AND (stkhdet.a_id = " & ID & ") "
        ' Lines whose a_fattur equals the document's own type are excluded, e.g. on a type-40
        ' document a line with a_fattur 41 matches while one with 40 does not.
        sKom += " AND (stkhdet.a_fattur <> " & TUR & ") "
        tDt = SQL_TABLO(sKom, "T", False, False, False)
        If tDt.Rows.Count <> 0 Then
            BFL = True
            BIR_TUR = NULN(tDt, 0, "a_fattur")
            BIR_ID = NULN(tDt, 0, "a_fatid")
        Else
            BFL = False
        End If
        ' The referenced header is read from stkcmas, with its type name taken from maxid through
        ' the a_tur = a_id join.
        If BFL = True Then
            sKom = ""
            sKom = "SELECT  " & KUL.tper & "stkcmas.a_tur, " & KUL.tper & "stkcmas.a_id, " & KUL.tper & "stkcmas.a_kod, " & KUL.tper & "stkcmas.a_bno, "
            sKom += " " & KUL.tper & "stkcmas.a_tarih , " & KUL.tper & "maxid.a_adi "
            sKom += " FROM      " & KUL.tper & "stkcmas INNER JOIN"
            sKom += "           " & KUL.tper & "maxid ON " & KUL.tper & "stkcmas.a_tur = " & KUL.tper & "maxid.a_id"
            sKom += " WHERE    (" & KUL.tper & "stkcmas.a_tur = " & BIR_TUR & ") AND (" & KUL.tper & "stkcmas.a_id = " & BIR_ID & ")"
            tDt = SQL_TABLO(sKom, "T", False, False, False)
            If tDt.Rows.Count <> 0 Then
                ' The warning lists the referenced document's type name, date, code and bno, and
                ' is shown through SORU.
                sMESAJ = "Bu irsaliye bir faturaya bağlanmış. Onayı kaldırılamaz." & vbNewLine
                sMESAJ += "Fatura Türü   : " & NULA(tDt, 0, "a_adi") & vbNewLine
                sMESAJ += "Fatura Tarihi : " & TTAR.KTAR(NULA(tDt, 0, "a_tarih")) & vbNewLine
                sMESAJ += "Fatura Nosu   : " & NULA(tDt, 0, "a_kod") & vbNewLine
                sMESAJ += "Belge  Nosu   : " & NULA(tDt, 0, "a_bno") & vbNewLine
                SORU("Uyarı", sMESAJ, "T")
            End If
            ' True is returned even when the referenced header is not found and no warning was
            ' shown.
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Adds up a_tuttop over every DGV1 row; with the "##,###.#0" pattern a total of 1234.5 shows
    ''' as 1,234.50.
    ''' </summary>
    Public Sub toplam_bul()
        Dim sayac As Integer = 0
        Dim tuttop As Double = 0
        sayac = 0
        For sayac = 0 To DGV1.Rows.Count - 1
            tuttop += NULD(DGV1, sayac, "a_tuttop")
        Next
        Label32.Text = Format(tuttop, "##,###.#0")
    End Sub
    ''' <summary>
    ''' kesin 1 copies the header and lines of the current document into stkhmas/stkhdet with a
    ''' direction letter in a_gc, then applies each line's quantity to stock. kesin 0 deletes those
    ''' copies and reverses the quantities, and any other value does nothing.
    ''' </summary>
    Public Sub stok_yansit(ByVal kesin As Long)
        Dim kom As String
        Dim sAMBARID As Double
        Dim sSTOKID As Double
        Dim sMIK As Double
        Dim fis_tur As String
        Dim stok_tablo As New DataTable
        Dim sayac As Long = 0
        ' The direction comes from the document type: 94 and 95 give "G", and every other type,
        ' including the listed 40, 41, 42 and 96, gives "C".
        Dim Belge_Tur As Double = Val(FTUR.Tag)
        Select Case Belge_Tur
            Case 40
                fis_tur = "C"
            Case 41
                fis_tur = "C"
            Case 42
                fis_tur = "C"
            Case 94
                fis_tur = "G"
            Case 95
                fis_tur = "G"
            Case 96
                fis_tur = "C"
            Case Else
                fis_tur = "C"
        End Select
        If kesin = 1 Then
            kom = ""
            kom = "INSERT INTO " & KUL.tper & "stkhmas"
            kom += " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_otvtop, a_cuser, a_cdate, "
            kom += " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fatbag, a_kdvtevora, a_kdvtevtut, a_kdvyuv, a_adresid, a_sipno, a_kalisktop,  a_did, a_dkur, a_dtut, a_sube_id, a_fl_id ,"
            kom += " a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda)"
            ' The direction letter is written as a literal into a_gc, and a_fatbag is set to 0 in
            ' the copy whatever the source row holds.
            kom += " SELECT N'" & fis_tur & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_otvtop, a_cuser, a_cdate, "
            kom += " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, 0 as a_fatbag, a_kdvtevora, a_kdvtevtut, a_kdvyuv, a_adresid, a_sipno, a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id ,"
            kom += " a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda"
            kom += " FROM " & KUL.tper & "stkcmas"
            kom += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(kom)
            kom = ""
            kom = "INSERT INTO " & KUL.tper & "stkhdet"
            kom += " (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
            kom += " a_kesin, a_otv, a_otvtut, a_masmer, a_masyer, a_perid, a_fatfiyat, a_fateh, a_fattur, a_fatid, "
            kom += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_indirim, a_gsisko, a_gsiskt, a_did, a_dtut, a_dkur, a_refsira, a_sube_id, a_asorti_id, a_asorti_mik,a_reftur)"
            kom += " SELECT N'" & fis_tur & "' AS gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
            kom += " a_kesin, a_otv, a_otvtut, a_masmer, a_masyer, a_perid, a_fatfiyat, a_fateh, a_fattur, a_fatid, "
            kom += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_indirim, a_gsisko, a_gsiskt, a_did, a_dtut, a_dkur, a_refsira, a_sube_id, a_asorti_id, a_asorti_mik,a_reftur"
            kom += " FROM " & KUL.tper & "stkcdet"
            kom += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(kom)
            kom = ""
            ' Quantities are read from stkcdet, not from the stkhdet rows just written; a document
            ' with no lines inserts only a header and changes no stock.
            kom = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            kom += " FROM " & KUL.tper & "stkcdet"
            kom += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            stok_tablo = SQL_TABLO(kom, "T", False, False, False)
            For sayac = 0 To stok_tablo.Rows.Count - 1
                sSTOKID = NULD(stok_tablo, sayac, "a_stok_id")
                sAMBARID = NULD(stok_tablo, sayac, "a_ambar_id")
                sMIK = NULD(stok_tablo, sayac, "a_mik")
                ' The same "G+" or "C+" code goes to both BG calls, so total stock and
                ' per-warehouse stock move together for the line's a_stok_id and a_ambar_id.
                If fis_tur = "G" Then
                    BG.stok_miktar(sSTOKID, sMIK, "G+")
                    BG.depo_stok_miktar(sAMBARID, sSTOKID, sMIK, "G+")
                End If
                If fis_tur = "C" Then
                    BG.stok_miktar(sSTOKID, sMIK, "C+")
                    BG.depo_stok_miktar(sAMBARID, sSTOKID, sMIK, "C+")
                End If
            Next
        End If
        If kesin = 0 Then
            kom = ""
            ' The deletes also filter on a_gc, and fis_tur is recomputed from FTUR.Tag, so
            ' FTUR.Tag must match the value used when posting or the copies stay.
            kom = "DELETE FROM " & KUL.tper & "stkhmas"
            kom += " WHERE (a_gc = N'" & fis_tur & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(kom)
            kom = ""
            kom = "DELETE FROM " & KUL.tper & "stkhdet"
            kom += " WHERE (a_gc = N'" & fis_tur & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(kom)
            kom = ""
            ' Reversal reads stkcdet again, so the "-" movements cancel the earlier "+" ones only
            ' if the lines are unchanged since posting.
            kom = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            kom += " FROM " & KUL.tper & "stkcdet"
            kom += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            stok_tablo = SQL_TABLO(kom, "T", False, False, False)
            For sayac = 0 To stok_tablo.Rows.Count - 1
                sSTOKID = NULD(stok_tablo, sayac, "a_stok_id")
                sAMBARID = NULD(stok_tablo, sayac, "a_ambar_id")
                sMIK = NULD(stok_tablo, sayac, "a_mik")
                If fis_tur = "G" Then
                    BG.stok_miktar(sSTOKID, sMIK, "G-")
                    BG.depo_stok_miktar(sAMBARID, sSTOKID, sMIK, "G-")
                End If
                If fis_tur = "C" Then
                    BG.stok_miktar(sSTOKID, sMIK, "C-")
                    BG.depo_stok_miktar(sAMBARID, sSTOKID, sMIK, "C-")
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into new-record state. Only a call from "Button11" while the form is already
    ''' in new-record mode asks for confirmation, and a No answer stops it; any other caller clears
    ''' without asking.
    ''' </summary>
    Public Sub yeni_belge(ByVal Yer As String)
        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then
                    Exit Sub
                End If
            End If
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        ' When the second tab is active, Belge_Ac receives the current type and K_ID before K_ID
        ' is blanked further down, so this must run first.
        If TabControl1.SelectedIndex = 1 Then
            Belge_Ac("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
        End If
        L_FLISTE.Text = ""
        L_FLISTE.Tag = ""
        TextBox5.Text = Date.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox8.Text = ""
        ' The warehouse fields reset to the user's KUL.ID_DEPO, with its code and name looked up
        ' in the ambar table.
        TextBox12.Tag = KUL.ID_DEPO
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO)
        TextBox9.Text = ""
        TextBox19.Text = ""
        TextBox19.Tag = ""
        Label27.Text = ""
        Label24.Text = ""
        Label51.Text = ""
        K_ID.Text = ""
        K_ID.Tag = ""

        ComboBox2.Enabled = True
        TextBox7.ReadOnly = False
        TextBox12.Enabled = True
        TextBox19.Enabled = True
        TextBox20.Enabled = True

        Button7.Enabled = True
        Button10.Enabled = True
        Button12.Enabled = True
        Button14.Enabled = True
        TextBox5.Enabled = True
        Label17.Text = ""
        Label12.Text = ""
        Label5.Text = ""
        Label46.Text = ""
        Label41.Text = ""
        Label43.Text = ""
        TextBox20.Text = ""
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        TextBox20.Enabled = True
        KDVT_YUV.Text = ""
        KDVT_OR.Text = ""
        KDVT_TUT.Text = ""
        Label13.BackColor = Color.DimGray
        ' stok_fisi gets -1 for both type and id here, whereas belge_oku passes the loaded
        ' document's values.
        stok_fisi(-1, -1)
        XGrid1.GridView1.OptionsBehavior.Editable = True
        CB_IS_SUBE.Enabled = True
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        TextBox7.ReadOnly = False
        TextBox7.Focus()
        L_SATSAY.Text = "0"
        TextBox3.Text = ""
        TextBox6.Text = ""
        ComboBox7.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", 0)
        Tsayi1.TextBox1.Text = "1"
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        ' This runs after Button12 was enabled above, so users without warehouse rights get
        ' Button12 and D_Combo locked again.
        KULLANICI_DE_YETKI()
        Cari_Adres(0)
        ' Any exception from resetting ADRES_SEVK is swallowed, so the rest of the reset still
        ' runs.
        Try
            ADRES_SEVK.Tag = 0
            ADRES_SEVK.SelectedValue = Val(ADRES_SEVK.Tag)
        Catch ex As Exception
        End Try
        ' Button10's click handler runs only after every field has been reset, and focus then
        ' moves to TextBox8.
        Button10.PerformClick()
        TextBox8.Focus()
    End Sub
    ''' <summary>
    ''' Loads the document of type FTUR.Tag whose a_kod equals TextBox7.Text. With kontrol 1 it
    ''' checks the lock first: a document locked elsewhere shows a warning and aborts, otherwise it
    ''' is locked here, and a failed lock also aborts.
    ''' </summary>
    Sub belge_oku(ByVal kontrol As Long)
        Dim sKom As String = ""
        Dim tDt As New DataTable
        Dim eski_fis_no As String = ""
        Dim BELGE_DURUM As Long = 0
        Dim tDtKilit As New DataTable
        Dim ID As Long = 0
        If kontrol = 1 Then
            sKom = ""
            sKom = "SELECT a_tur, a_id, a_kod "
            sKom += " FROM " & KUL.tper & "stkcmas"
            ' Single quotes in the typed code are doubled, so a code such as O'NE is still matched
            ' as a literal inside the N'...' string.
            sKom += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
            tDtKilit = SQL_TABLO(sKom, "T", False, False, False)
            ID = NULN(tDtKilit, 0, "a_id")
            ' An ID of 0 skips locking entirely; the load below then decides whether the code
            ' exists.
            If ID <> 0 Then
                If Belge_Kilitli_mi("IRSALIYE", Val(FTUR.Tag), ID, 0) = True Then
                    SORU("Dikkat", "Belge başkaları tarafından kullanılıyor.", "T")
                    Try
                        TextBox7.Focus()
                    Catch ex As Exception
                    End Try
                    Exit Sub
                Else
                    If Belge_Kilitle("IRSALIYE", Val(FTUR.Tag), ID, 0) = False Then Exit Sub
                End If
            End If
        End If
        sKom = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_giskonto, a_otvtop"
        sKom += " , a_kalisktop , a_did, a_dtut, a_dkur"
        sKom += " FROM " & KUL.tper & "stkcmas"
        sKom += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
        tDt = SQL_TABLO(sKom, "T", False, False, False)
        If tDt.Rows.Count <> 0 Then
            TextBox5.Text = TTAR.KTAR(Trim(NULA(tDt, 0, "a_tarih")))
            TextBox7.Text = Trim(NULA(tDt, 0, "a_kod"))
            TextBox8.Text = Trim(NULA(tDt, 0, "a_bno"))
            TextBox9.Text = Trim(NULA(tDt, 0, "a_ack"))
            TextBox19.Tag = Trim(NULA(tDt, 0, "a_cari_id"))
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
            TextBox12.Tag = Trim(NULA(tDt, 0, "a_ambar_id"))
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
            Label51.Text = Format(NULD(tDt, 0, "a_otvtop"), "##,##0.#0######")
            Label41.Text = Format(NULD(tDt, 0, "a_kalisktop"), "##,##0.#0######")
            ComboBox7.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(tDt, 0, "a_did"))
            ' A stored rate of 0 is shown as 1, so the rate field never displays zero.
            If NULD(tDt, 0, "a_dkur") = 0 Then Tsayi1.TextBox1.Text = 1 Else Tsayi1.TextBox1.Text = NULD(tDt, 0, "a_dkur")
            Label43.Text = Format(NULD(tDt, 0, "a_dtut"), "##,##0.#0######")
            K_ID.Text = Trim(NULA(tDt, 0, "a_id"))
            ' K_ID.Tag keeps a copy of the loaded id next to the text.
            K_ID.Tag = K_ID.Text
            BELGE_DURUM = NULN(tDt, 0, "a_kesin")
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            ' A nonzero a_kesin marks an approved document: the button offers to cancel approval,
            ' and Button7, TextBox20 and the code field are locked. A zero a_kesin re-enables
            ' them.
            If BELGE_DURUM <> 0 Then
                BFis_Kaydet.Text = XL_ONAYIPTAL
                Button7.Enabled = False
                TextBox20.Enabled = False
                TextBox7.ReadOnly = True
            Else
                BFis_Kaydet.Text = XL_ONAYLA
                Button7.Enabled = True
                TextBox20.Enabled = True
                TextBox7.ReadOnly = False
            End If
        Else
            ' When no document matches, the typed code is saved, the form is cleared, and the code
            ' is put back, so a new document can be entered under it. The "Belge_oku" caller means
            ' no confirmation is asked.
            eski_fis_no = TextBox7.Text
            yeni_belge("Belge_oku")
            TextBox7.Text = eski_fis_no
        End If
        ' Totals are recalculated in both branches, after either loading or clearing.
        T_TOPLAM_HESAPLA()
        TextBox7.Focus()
    End Sub
End Class
