' Creates the header of a new receiving document, loads a document's detail lines into the grid,
' and fills the document-type and currency combo boxes. EVRAK_EKLE checks the document number and
' keeps asking IslemNoGetir(1) for another while that number already exists for the type in
' FTUR.Tag. It then resolves the account and warehouse codes to ids, takes a new id from
' TSAY.MAX_FIS_SGIRS and inserts one row into stkgmas built from the form fields. stok_fisi reads
' the stkgdet lines for a type and id into XGrid1, then completes each row's unit, currency and
' order-link cells and recalculates the row. Period tables are named with the KUL.tper prefix and
' company tables with KUL.tfrm; tbl_doviz takes no prefix.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports eyaz.eyazdll4
Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    '######################################################################################################################
    '######################################################################################################################
    '###################-------------------- FİŞ / EVRAK EKLE FONKSİYONLARI BURADA
    '######################################################################################################################
    '######################################################################################################################
    Public Function EVRAK_EKLE() As Boolean
        Dim sorgu As String
        Dim dt, dt2 As New DataTable
        ' Returns True only when the header insert succeeds. Each validation exit shows a warning,
        ' focuses the offending box and returns False.
        EVRAK_EKLE = False
        ' Because of Trim$, a number made only of spaces counts as empty.
        If Trim$(TextBox7.Text) = "" Then
            SORU("Uyarı", "Belge numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

' The jump back to ing3 repeats until no stkgmas row of this type uses the text in TextBox7. The
' loop can only end if IslemNoGetir(1) puts a different number in TextBox7.
ing3:   '### aynı belge eğer varsa yeni bir numara öner
        sorgu = "SELECT a_tur, a_kod"
        sorgu = sorgu & " FROM " & KUL.tper & "stkgmas"
        ' Single quotes are doubled, so a number such as AB'12 becomes N'AB''12' and stays inside
        ' the literal.
        sorgu = sorgu & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
        dt2 = SQL_TABLO(sorgu, "T", False, False, False)
        If dt2.Rows.Count <> 0 Then
            IslemNoGetir(1)
            GoTo ing3
        End If

        ' The looked-up id is written back into each Tag. A Tag that Val reads as 0 is treated
        ' below as an unknown or empty code.
        TextBox19.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text) '## cari hesap id'si bulunur
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text) '## ambar id'si bulunur

        If Val(TextBox19.Tag) = 0 Then
            SORU("Uyarı", "Cari hesap hatalı yada eksik", "T")
            TextBox19.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        If Val(TextBox12.Tag) = 0 Then
            SORU("Uyarı", "Depo kodu hatalı yada eksik", "T")
            TextBox12.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

' K_ID holds the new id in both Text and Tag. It is written unquoted as a_id, passed to
' Belge_Kilitle, and later read by stok_fisi's sipbag lookup.
ing2:   '## yeni evrak no alma
        Dim _tur As Long
        _tur = Val(FTUR.Tag)
        K_ID.Text = TSAY.MAX_FIS_SGIRS(_tur, 1)
        K_ID.Tag = K_ID.Text

ing1:   '############# sipariş fişi başlık ekleniyor


        sorgu = ""
        ' INSERT ... SELECT with only constant expressions and no FROM inserts exactly one row.
        ' SQL matches the values to the column list by position, not by the aliases, so both lists
        ' must keep the same order.
        sorgu = "INSERT INTO " & KUL.tper & "stkgmas"
        sorgu = sorgu & " (a_tur, a_id, a_fl_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop,"
        sorgu = sorgu & " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_sipno, "
        sorgu = sorgu & " a_sube_id, a_did, a_dkur, a_dtut , a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda) "
        sorgu = sorgu & " Select "
        sorgu = sorgu & " " & Val(FTUR.Tag) & " as a_tur,"
        sorgu = sorgu & " " & K_ID.Text & " as a_id,"
        sorgu = sorgu & " " & Val(L_FLISTE.Tag) & " as a_fl_id,"
        sorgu = sorgu & " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        sorgu = sorgu & " N'" & Replace(TextBox8.Text, "'", "''") & "' as a_bno,"
        sorgu = sorgu & " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        sorgu = sorgu & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        sorgu = sorgu & " " & Val(TextBox19.Tag) & " as a_cari_id,"
        sorgu = sorgu & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
        sorgu = sorgu & " " & 0 & " as a_oplan_id,"
        ' Val reads the edited total with a period as the decimal point whatever the culture, and
        ' gives 0 for text it cannot parse. A blank total is therefore stored as 0.
        sorgu = sorgu & " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        sorgu = sorgu & " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        sorgu = sorgu & " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        sorgu = sorgu & " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        ' A new record gets the same user and the current date and time for both the creation and
        ' the modification fields.
        sorgu = sorgu & " " & KUL.KOD & " as a_cuser,"
        sorgu = sorgu & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        sorgu = sorgu & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        sorgu = sorgu & " " & KUL.KOD & " as a_muser,"
        sorgu = sorgu & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        sorgu = sorgu & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        ' a_bloke and a_kesin both start at 0 on every new header.
        sorgu = sorgu & " " & 0 & " as a_bloke,"
        sorgu = sorgu & " " & 0 & " as a_kesin,"
        sorgu = sorgu & " " & Val(V_SIL(KDVT_OR.Text)) & " as a_kdvtevora,"
        sorgu = sorgu & " " & Val(V_SIL(KDVT_TUT.Text)) & " as a_kdvtevtut,"
        sorgu = sorgu & " " & Val(V_SIL(Label51.Text)) & " as a_otvtop,"
        sorgu = sorgu & " " & Val(V_SIL(KDVT_YUV.Text)) & " as a_kdvyuv,"
        sorgu = sorgu & " N'" & Replace(TextBox6.Text, "'", "''") & "' as a_sipno,"
        ' A selected value that Val reads as 0 stores SQL NULL for a_sube_id instead of 0.
        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
            sorgu = sorgu & "  Null As a_sube_id, "
        Else
            sorgu = sorgu & "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
        End If
        sorgu = sorgu & " " & Val(ComboBox6.SelectedValue) & " as a_did,"
        sorgu = sorgu & " " & Tsayi1.D_Deger & " as a_dkur,"
        sorgu = sorgu & " " & Val(V_SIL(Label36.Text)) & " as a_dtut,"

        ' The five free-text fields from TextBox27 down to TextBox23 are quoted the same way as
        ' the document number. The last one has no trailing comma because it ends the SELECT list.
        sorgu = sorgu & "  N'" & Replace(TextBox27.Text, "'", "''") & "' as a_fcari,"
        sorgu = sorgu & "  N'" & Replace(TextBox26.Text, "'", "''") & "' as a_fadres1 ,"
        sorgu = sorgu & "  N'" & Replace(TextBox25.Text, "'", "''") & "' as a_fadres2,"
        sorgu = sorgu & "  N'" & Replace(TextBox24.Text, "'", "''") & "' as a_fvno,"
        sorgu = sorgu & "  N'" & Replace(TextBox23.Text, "'", "''") & "' as a_fvda "


        ' The steps after this line run only when SQL_KOS reports success. On failure the function
        ' returns False and the form is left editable.
        If SQL_KOS(sorgu, False) = True Then

            ' Only type 69 with CheckBox2 ticked calls X_Belge_No_Duzelt. This runs after the
            ' insert, so the header row already exists.
            If Val(FTUR.Tag) = 69 Then
                If CheckBox2.Checked = True Then X_Belge_No_Duzelt(_tur, 0)
            End If
            ' The form is then switched to its existing-record state, shown in red through KKON.
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            EVRAK_EKLE = True
            ' The document is locked under the "IRSALIYE" key with its type and new id. TextBox7
            ' is then made read-only so the saved number cannot be edited.
            Belge_Kilitle("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
            TextBox7.ReadOnly = True
        Else ''### başlık eklenirken hata oluştu fonksiyondan çık false gönder
            EVRAK_EKLE = False
        End If
    End Function
    '######################################################################################################################
    '######################################################################################################################
    '###################-------------------- STOK FİŞ KALEMLERİ GETİRİLİR
    '######################################################################################################################
    '######################################################################################################################
    Public Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        Dim Ssorgu As String
        Dim dt, dt2 As New DataTable
        Dim amc, a1 As Integer
        Ssorgu = ""
        ' The query selects the lines of the given type and id whose a_refsira is NULL, ordered by
        ' a_sirano. The LEFT joins keep lines that have no matching currency, warehouse or stock
        ' record; their joined names come back as NULL.
        Ssorgu = "SELECT "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_tur, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_id, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_sira As sira, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_sirano As sirano, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_stok_id as sid, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_mik as smik, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_brmfiy as sfiyat, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_kdv as skdvo, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_kdvtut as skdvtut, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isk as sisko, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isk1 as sisko1, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isk2 as sisko2, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isk3 as sisko3, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isk4 as sisko4, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isk5 as sisko5, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isktut as sisktut, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_tutar as stutar, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_ack as sack, "
        Ssorgu = Ssorgu & " ' ' as S, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_sbrm as sabirim, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_sbrmcrp as sbrmcarp, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_sbrmmik as sbrmmik, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_sbrmfiy as sbrmfiy, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_otv as otvy, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_otvtut as otvt, "
        Ssorgu = Ssorgu & " " & KUL.tfrm & "stok.a_kod as skod, "
        Ssorgu = Ssorgu & " " & KUL.tfrm & "stok.a_adi as sadi, "
        Ssorgu = Ssorgu & " " & KUL.tfrm & "stok.a_birim as sbrm, "
        Ssorgu = Ssorgu & " 0 as a_sipdur, "
        Ssorgu = Ssorgu & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_ambar_id, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_indirim, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_gsisko, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_gsiskt, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_did As sdovtur , "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_dtut As sdovtut , "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_dkur As sdovkur, "
        Ssorgu = Ssorgu & " tbl_doviz.a_kod As sdovadi, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_kdvtut as tut_kdv, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_isktut as tut_isk, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_tutar as tut_top, "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_reftur, "
        ' The constant columns create grid cells for the loop below and for other grid code to
        ' fill. For example, a_sipdur is overwritten for every row.
        Ssorgu = Ssorgu & " 0 As sidnew, "
        Ssorgu = Ssorgu & " '0' As a_sipdur,  "
        Ssorgu = Ssorgu & " " & KUL.tfrm & "stok.a_reftip, "
        Ssorgu = Ssorgu & " 0 As MMSEV , "
        Ssorgu = Ssorgu & " " & KUL.tfrm & "stok.a_selo, "
        Ssorgu = Ssorgu & " 0.00 As sdovtutharic "
        Ssorgu = Ssorgu & " FROM         "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet LEFT OUTER JOIN"
        Ssorgu = Ssorgu & " tbl_doviz ON " & KUL.tper & "stkgdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
        Ssorgu = Ssorgu & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkgdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
        Ssorgu = Ssorgu & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkgdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        Ssorgu = Ssorgu & " WHERE "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_tur = " & tur & " AND "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_id = " & id & " AND "
        Ssorgu = Ssorgu & " " & KUL.tper & "stkgdet.a_refsira IS NULL "
        Ssorgu = Ssorgu & " ORDER BY  " & KUL.tper & "stkgdet.a_sirano"


        ' FARE(Me, 1) and FARE(Me, 0) bracket both the load and the row loop.
        FARE(Me, 1)
        dt = SQL_TABLO(Ssorgu, "T", True, True, True)
        ' Column filters are cleared before binding so that a filter left from an earlier document
        ' cannot hide the newly loaded rows.
        XGrid1.GridView1.ClearColumnsFilter()
        XGrid1.DataSource = dt
        '#### sipariş kalemlerinin birim farkı satırlarına toplam ve kdv dokunmadan basılıyor
        amc = XGrid1.Rows.Count - 1
        ' Rows are walked by index from 0 to Rows.Count - 1. With no rows the loop body never
        ' runs.
        a1 = 0

        While a1 <= amc
            ' A line saved without a secondary unit gets the stock's base unit with factor 1. Its
            ' quantity and price are copied from the main ones, so smik 5 and sfiyat 12 give
            ' sbrmmik 5 and sbrmfiy 12.
            If Trim$(NULA(XGrid1, a1, "sabirim")) = "" Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(a1, "sabirim", Trim$(NULA(XGrid1, a1, "sbrm")))
                XGrid1.GridView1.SetRowCellValue(a1, "sbrmcarp", 1)
                XGrid1.GridView1.SetRowCellValue(a1, "sbrmmik", NULD(XGrid1, a1, "smik"))
                XGrid1.GridView1.SetRowCellValue(a1, "sbrmfiy", NULD(XGrid1, a1, "sfiyat"))
                SW = False

            End If


            '##### dövizli kısmı reel olan sipariş satırlarında eksik kısmı düzeltme
            If NULN(XGrid1, a1, "sdovtur") = 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(a1, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
                XGrid1.GridView1.SetRowCellValue(a1, "sdovtut", XGrid1.X_NULD(a1, "stutar"))
                XGrid1.GridView1.SetRowCellValue(a1, "sdovkur", 1)
                SW = False
            Else
                SW = True
                XGrid1.GridView1.SetRowCellValue(a1, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(XGrid1, a1, "sdovtur")))
                ' The rate is defaulted to 1 before the amount is derived from it, so the division
                ' below never uses a zero rate. For example, stutar 300 with rate 30 gives sdovtut
                ' 10. With rate 0, the rate first becomes 1 and sdovtut becomes 300.
                If NULD(XGrid1, a1, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(a1, "sdovkur", 1)
                If NULD(XGrid1, a1, "sdovtut") = 0 Then XGrid1.GridView1.SetRowCellValue(a1, "sdovtut", XGrid1.X_NULD(a1, "stutar") / XGrid1.X_NULD(a1, "sdovkur"))
                SW = False


            End If


            ' The query looks in sipbag for an order link to this document line, matched by line
            ' number sira. It uses FTUR.Tag and K_ID.Text rather than the tur and id parameters,
            ' so the form must already show the document being loaded.
            Ssorgu = ""
            Ssorgu = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            Ssorgu = Ssorgu & " FROM " & KUL.tper & "sipbag"
            Ssorgu = Ssorgu & " WHERE "
            Ssorgu = Ssorgu & " a_fistur  = " & Val(FTUR.Tag) & " and "
            Ssorgu = Ssorgu & " a_fisid   = " & Val(K_ID.Text) & " and "
            Ssorgu = Ssorgu & " a_fissira = " & NULD(XGrid1, a1, "sira") & " "
            dt2 = SQL_TABLO(Ssorgu, "T", False, False, False)
            SW = True
            ' a_sipdur is set to the string "1" when at least one link row exists, and to "0"
            ' otherwise.
            If dt2.Rows.Count <> 0 Then
                XGrid1.GridView1.SetRowCellValue(a1, "a_sipdur", "1")
            Else
                XGrid1.GridView1.SetRowCellValue(a1, "a_sipdur", "0")
            End If
            SW = False

            SW = True
            ' Type 98 recalculates each line with mode "D"; every other type uses "H".
            If Val(FTUR.Tag) = 98 Then
                T_KALEM_HESAPLA(a1, "D", "")
            Else
                T_KALEM_HESAPLA(a1, "H", "")
            End If

            SW = False

            a1 = a1 + 1
        End While
        FARE(Me, 0)

        ' An empty document gets one blank new row so entry can start at once.
        If XGrid1.Rows.Count = 0 Then XGrid1.GridView1.AddNewRow()
        ' The count comes from the loaded table, so the blank row added above is not counted. Str
        ' gives non-negative numbers a leading space.
        L_SATSAY.Text = Str(dt.Rows.Count)
    End Sub
    '######################################################################################################################
    '######################################################################################################################
    '###################-------------------- FİŞ TÜRLERİ COMBOBOXA EKLENİR
    '######################################################################################################################
    '######################################################################################################################
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim sorgu As String
        Dim dt As New DataTable
        '### F. TÜR DOLDUR

        sorgu = "Select a_gc, a_id, a_kod, a_adi"
        ' The document types are the SGIRS rows of maxid, ordered by name.
        sorgu = sorgu & " From " & KUL.tper & "maxid"
        sorgu = sorgu & " Where  a_tur = N'SGIRS'"
        sorgu = sorgu & " Order By a_adi"
        dt = SQL_TABLO(sorgu, "T", False, False, False)

        ' The same table fills both the passed combo and CbMs1, with a_id as the value and a_adi
        ' as the shown text.
        LCD_doldur(dt, "a_id", "a_adi", cb) '##'stkgtur combo doldur"
        CbMs1.Ekle_Data(dt, "a_id", "a_adi", True) '##'stkgtur combo doldur"

    End Sub
    '# combo doldur
    Public Sub dov_doldur(ByRef cb As ComboBox)
        Dim sorgu As String
        Dim dt As New DataTable
        '### doviz cesidi doldur

        sorgu = "SELECT a_id, a_kod"
        sorgu = sorgu & " FROM tbl_doviz"
        dt = SQL_TABLO(sorgu, "T", False, False, False)

        LCD_doldur(dt, "a_id", "a_kod", cb)


    End Sub
End Class
