' Posts a purchase or sale stock document into the stock movement tables and resets the entry form
' for a new document. stok_yansit works on the document chosen by FTUR.Tag and K_ID. When kesin is
' 1, it copies the header and detail rows from stkgmas/stkgdet into stkhmas/stkhdet with an entry
' or exit flag, then passes each line's quantity to BG to add it to stock. When kesin is 0, it
' deletes those copies and passes the same quantities with the reversing sign. yeni_belge clears
' the form's fields, loads default deduction rates and user settings, and leaves an empty grid row
' ready for input.
Imports eyaz.eyazdll4
Imports eyaz
Partial Public Class FATURA_AL
#Region " Değişkenler "
#End Region
#Region " BELGE KAYDETME ALANI "
    Public Sub stok_yansit(kesin As Long)
        Dim Did, Dkur, Dtut As Double : Dim btablo As New DataTable
        Dim i As Long = 0
        If Val(FTUR.Tag) = 87 Then
        End If : Dim gctxt As String = "" : Dim sqlstr As String
        ' gctxt stays empty for any type not listed below. Only type 20 yields "C"; every other
        ' listed type yields "G".
        If Val(FTUR.Tag) = 17 Then gctxt = "G" ''PERAKENDE SATIŞ FİŞİ
        If Val(FTUR.Tag) = 54 Then gctxt = "G" ''PERAKENDE SATIŞ İADE FİŞİ ->G
        If Val(FTUR.Tag) = 18 Then gctxt = "G" ''ALIŞ FİŞİ
        If Val(FTUR.Tag) = 22 Then gctxt = "G" ''ALIŞ İRSALİYESİ
        If Val(FTUR.Tag) = 20 Then gctxt = "C" ''SATIŞ İRSALİYESİ
        If Val(FTUR.Tag) = 21 Then gctxt = "G" ''ALIŞ İADE İRSALİYESİ
        If Val(FTUR.Tag) = 71 Then gctxt = "G" ''SERBEST MEKB  ->G
        If Val(FTUR.Tag) = 87 Then gctxt = "G" ''KONSINYE ALIŞ İRSALIYESI  ->G
        If Val(FTUR.Tag) = 88 Then gctxt = "G" ''ALIŞ ANLASMALI İRSALİYESİ  ->G
        ' Unlisted document types end here, so no table or quantity is touched for them.
        If gctxt = "" Then Exit Sub

        ' Any kesin value other than 1 or 0 runs neither branch and does nothing.
        If kesin = 1 Then ' ''kesinse
            ' The header copy runs first. The detail copy runs only if this insert reports
            ' success, and the quantity updates run only if both inserts succeed.
            sqlstr = "" : sqlstr = "INSERT INTO " & KUL.tper & "stkhmas"
            sqlstr = sqlstr & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            sqlstr = sqlstr & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_irsaliye, a_irsaliyetar, a_personel, a_ka, a_katur, a_kayer, a_taksay, a_kdvtevora,"
            sqlstr = sqlstr & " a_kdvtevtut, a_otvtop, a_vadetarihi, a_kdvyuv, a_oivt, a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_efat)"
            ' The flag is written as a literal instead of being read from the source row, so every
            ' copied row carries this document type's direction.
            sqlstr = sqlstr & " SELECT N'" & gctxt & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            sqlstr = sqlstr & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_irsaliye, a_irsaliyetar, a_personel, a_ka, a_katur, a_kayer, a_taksay, a_kdvtevora, "
            sqlstr = sqlstr & " a_kdvtevtut, a_otvtop, a_vadetarihi, a_kdvyuv, a_oivt, a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_efat"
            sqlstr = sqlstr & " FROM " & KUL.tper & "stkgmas"
            ' The document is keyed by type plus id. An empty K_ID gives Val 0 and selects id 0.
            sqlstr = sqlstr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            If SQL_KOS(sqlstr) = True Then
                sqlstr = "" : sqlstr = "INSERT INTO " & KUL.tper & "stkhdet"
                sqlstr = sqlstr & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
                sqlstr = sqlstr & " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid,"
                sqlstr = sqlstr & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_indirim, a_gsisko, a_gsiskt, a_refsira, a_sube_id , a_asorti_id, a_asorti_mik,a_reftur)"
                sqlstr = sqlstr & " SELECT N'" & gctxt & "' AS gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
                sqlstr = sqlstr & " a_kesin, a_did, a_dtut, a_dkur, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid,"
                sqlstr = sqlstr & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_indirim, a_gsisko, a_gsiskt, a_refsira, a_sube_id , a_asorti_id, a_asorti_mik,a_reftur"
                sqlstr = sqlstr & " FROM " & KUL.tper & "stkgdet"
                sqlstr = sqlstr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                If SQL_KOS(sqlstr) = True Then

                    ' Quantities come from the source detail table stkgdet, not from the rows just
                    ' copied.
                    sqlstr = "" : sqlstr = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
                    sqlstr = sqlstr & " FROM " & KUL.tper & "stkgdet"
                    sqlstr = sqlstr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                    btablo = SQL_TABLO(sqlstr, "T", False, False, False)
                    For i = 0 To btablo.Rows.Count - 1
                        ' The variable names do not match their contents: Did holds the stock id,
                        ' Dtut the warehouse id and Dkur the quantity. For example, a line with
                        ' stock 12, warehouse 3 and quantity 5 leads to stok_miktar(12, 5, "G+")
                        ' and depo_stok_miktar(3, 12, 5, "G+").
                        Did = NULD(btablo, i, "a_stok_id")
                        Dtut = NULD(btablo, i, "a_ambar_id")
                        Dkur = NULD(btablo, i, "a_mik")
                        If gctxt = "G" Then
                            BG.stok_miktar(Did, Dkur, "G+")
                            BG.depo_stok_miktar(Dtut, Did, Dkur, "G+")
                        End If
                        If gctxt = "C" Then
                            BG.stok_miktar(Did, Dkur, "C+")
                            BG.depo_stok_miktar(Dtut, Did, Dkur, "C+")
                        End If
                    Next
                End If
            End If
        End If
        ' The deletes match on the flag as well as type and id, so only rows posted with this
        ' type's direction are removed. Their results are not checked, and the quantity reversal
        ' below runs whatever they return.
        If kesin = 0 Then
            sqlstr = "" : sqlstr = "DELETE FROM " & KUL.tper & "stkhmas"
            sqlstr = sqlstr & " WHERE (a_gc = N'" & gctxt & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(sqlstr)
            sqlstr = "" : sqlstr = "DELETE FROM " & KUL.tper & "stkhdet"
            sqlstr = sqlstr & " WHERE (a_gc = N'" & gctxt & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(sqlstr)
            sqlstr = "" : sqlstr = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            sqlstr = sqlstr & " FROM " & KUL.tper & "stkgdet"
            sqlstr = sqlstr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            btablo = SQL_TABLO(sqlstr, "T", False, False, False)
            ' Each stkgdet line is passed again with the minus sign ("G-" or "C-"), which mirrors
            ' the "+" calls made when posting.
            For i = 0 To btablo.Rows.Count - 1
                Did = NULD(btablo, i, "a_stok_id")
                Dtut = NULD(btablo, i, "a_ambar_id")
                Dkur = NULD(btablo, i, "a_mik")
                If gctxt = "G" Then
                    BG.stok_miktar(Did, Dkur, "G-")
                    BG.depo_stok_miktar(Dtut, Did, Dkur, "G-")
                End If
                If gctxt = "C" Then
                    BG.stok_miktar(Did, Dkur, "C-")
                    BG.depo_stok_miktar(Dtut, Did, Dkur, "C-")
                End If
            Next
        End If
    End Sub
#End Region
#Region " Yeni Belge "
    Public Sub yeni_belge(ByVal Yer As String)
        Dim sqlstr As String = "" : Dim btablo As New DataTable
        ' The confirmation is asked only when the call comes from "Button11" and the form is
        ' already in new-record state. Answering no leaves the form unchanged.
        If Yer = "Button11" Then If KKON.Text = X_YENI_KAYIT Then If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        ' This runs before K_ID is cleared further down, so Belge_Ac still receives the previous
        ' document's type and id.
        If TabControl1.SelectedIndex = 1 Then Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)

        TextBox3.Text = "" : TextBox6.Text = Date.Now.ToShortDateString : TextBox16.Text = Date.Now.ToShortDateString

        TextBox5.Text = Date.Now.ToShortDateString
        TextBox7.Text = "" : TextBox7.Tag = ""
        TextBox8.Text = "" : Label73.Text = ""
        Label75.Text = ""

        ' The warehouse defaults to the user's own: its id goes in Tag, and its code and name are
        ' looked up from the ambar table.
        TextBox12.Tag = KUL.ID_DEPO : TextBox12.Text = VT_BILGI(KUL.tfrm + "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm + "ambar", "a_id", "a_adi", KUL.ID_DEPO)

        TextBox9.Text = "" : TextBox19.Text = "" : TextBox19.Tag = "" : Label27.Text = ""

        K_ID.Text = "" : K_ID.Tag = ""


        ComboBox2.Enabled = True
        TextBox7.ReadOnly = False : TextBox19.Enabled = True

        TextBox8.Enabled = True
        TextBox12.Enabled = True
        ' TextBox20 is disabled only for types 22 and 88 and enabled for all others.
        If Val(FTUR.Tag) = 22 Or Val(FTUR.Tag) = 88 Then
            TextBox20.Enabled = False
        Else
            TextBox20.Enabled = True
        End If
        Button7.Enabled = True : Button10.Enabled = True : Button12.Enabled = True : Button14.Enabled = True
        TextBox5.Enabled = True
        Label17.Text = "" : Label12.Text = "" : Label5.Text = ""
        Label33.Text = "" : Label43.Text = "" : Label26.Text = ""
        TextBox20.Text = ""
        Label51.Text = ""
        KDVT_YUV.Text = "" : KDVT_OR.Text = "" : KDVT_TUT.Text = ""
        Label13.BackColor = Color.DimGray
        ComboBox4.SelectedIndex = 0
        ' Deduction defaults are read from the row with a_id = 1. For each slot with a blank name,
        ' fixed fallback rates are used (1, 0.1 and 1 for the three slots), and the slot's caption
        ' is left unchanged.
        sqlstr = "" : sqlstr = "SELECT a_id, a_ad1, a_or1, a_ad2, a_or2, a_ad3, a_or3"
        sqlstr = sqlstr & " FROM " & KUL.tfrm & "mus_kesprm"
        sqlstr = sqlstr & " WHERE(a_id = 1)"
        btablo = SQL_TABLO(sqlstr)
        If NULA(btablo, 0, "a_ad1") <> "" Then
            KES_1.Text = NULA(btablo, 0, "a_ad1") : KES_O_1.TextBox1.Text = NULD(btablo, 0, "a_or1") : KES_T_1.TextBox1.Text = "0"
        Else
            KES_O_1.TextBox1.Text = "1" : KES_T_1.TextBox1.Text = "0"
        End If
        If NULA(btablo, 0, "a_ad2") <> "" Then
            KES_2.Text = NULA(btablo, 0, "a_ad2") : KES_O_2.TextBox1.Text = NULD(btablo, 0, "a_or2") : KES_T_2.TextBox1.Text = "0"
        Else
            KES_O_2.TextBox1.Text = "0.1" : KES_T_2.TextBox1.Text = "0"
        End If
        If NULA(btablo, 0, "a_ad3") <> "" Then
            KES_3.Text = NULA(btablo, 0, "a_ad3") : KES_O_3.TextBox1.Text = NULD(btablo, 0, "a_or3") : KES_T_3.TextBox1.Text = "0"
        Else
            KES_O_3.TextBox1.Text = "1" : KES_T_3.TextBox1.Text = "0"
        End If
        KES_TOPLAM.Text = "0"
        L_FLISTE.Text = "" : L_FLISTE.Tag = ""

        ' Expense deductions follow the same pattern with two slots. If a name is blank, the
        ' fallback rates are 10 and 0.
        sqlstr = "" : sqlstr = "SELECT a_id, a_ad1, a_or1, a_ad2, a_or2"
        sqlstr = sqlstr & " FROM " & KUL.tfrm & "gider_kesprm"
        sqlstr = sqlstr & " WHERE(a_id = 1)"
        btablo = SQL_TABLO(sqlstr)
        If NULA(btablo, 0, "a_ad1") <> "" Then
            GM_KES1.Text = NULA(btablo, 0, "a_ad1") : GM_KES1_ORAN.Text = NULD(btablo, 0, "a_or1") : GM_KES1_TUTAR.Text = "0"
        Else
            GM_KES1_ORAN.Text = "10" : GM_KES1_TUTAR.Text = "0"
        End If
        If NULA(btablo, 0, "a_ad2") <> "" Then
            GM_KES2.Text = NULA(btablo, 0, "a_ad2") : GM_KES2_ORAN.Text = NULD(btablo, 0, "a_or2") : GM_KES2_TUTAR.Text = "0"
        Else
            GM_KES2_ORAN.Text = "0" : GM_KES2_TUTAR.Text = "0"
        End If
        GM_KES_TOPLAM.Text = "0"


        ' Deduction rate and amount boxes are enabled only for type 22. The code here never
        ' disables them for other types.
        If Val(FTUR.Tag) = 22 Then

            KES_O_1.Enabled = True
            KES_O_2.Enabled = True
            KES_O_3.Enabled = True
            KES_T_1.Enabled = True
            KES_T_2.Enabled = True
            KES_T_3.Enabled = True
        End If

        ' The expense deduction rate boxes are enabled only for type 88.
        If Val(FTUR.Tag) = 88 Then

            GM_KES1_ORAN.Enabled = True
            GM_KES2_ORAN.Enabled = True

        End If

        BFis_Kaydet.Text = XL_ONAYLA : Button7.Enabled = True
        ' The line table is emptied and eb_sira restarts at 1 before a blank row is added, so the
        ' new document's lines start numbering from 1.
        tablo.Rows.Clear() : eb_sira = 1
        XGrid1.GridView1.AddNewRow()
        TextBox15.Text = "" : TextBox10.Text = "" : TextBox17.Text = ""
        TextBox18.Text = "" : TextBox21.Text = ""

        ' The currency defaults to the tbl_doviz record with id 0, and the rate box is set to 1.
        ComboBox17.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", 0)
        Tsayi1.TextBox1.Text = "1"
        XGrid1.GridView1.OptionsBehavior.Editable = True
        stok_fisi(-1, -1)
        CB_IS_SUBE.Enabled = True
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        ' KULLANICI_DE_YETKI runs after all the enabling above, so whatever it sets for the user
        ' takes the final say.
        KULLANICI_DE_YETKI()
        TextBox7.Focus() : BFis_Kaydet.Enabled = True
        L_SATSAY.Text = XGrid1.Rows.Count
        ' Button10 is clicked twice in a row. Focus then moves to TextBox8, replacing the focus
        ' set on TextBox7 two lines earlier.
        Button10.PerformClick() : Button10.PerformClick() : TextBox8.Focus()
    End Sub
#End Region
End Class
