' Handles the sales waybill screen's data work. EVRAK_EKLE validates the header fields, picks a
' code not yet used in stkcmas and inserts the header row. stok_fisi loads one note's lines into
' XGrid1, fills in the unit, currency and order-link columns, and recalculates each line.
' tur_doldur and dov_doldur fill combo boxes with note types and currencies. Button2_Click builds
' a filtered list query and binds the result to DGV1. The methods share state through form
' controls: FTUR.Tag holds the note type and K_ID.Text the note id, which EVRAK_EKLE sets and
' stok_fisi reads back for its order-link lookup.
Imports eyaz.eyazdll4

Partial Public Class IRSALIYE_SAT


    ''' <summary>
    ''' Returns True only after the header row is inserted. Every validation failure shows a
    ''' warning, focuses the offending box and returns False without writing to the database.
    ''' </summary>
    Function EVRAK_EKLE() As Boolean
        Dim SQLCMD As String = ""
        Dim IslemAntetDataTable As New DataTable
        Dim IslemDetayDataTable As New DataTable
        EVRAK_EKLE = False

        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        Else
            ' Each pass checks whether the type in FTUR.Tag already has a note with the code in
            ' TextBox7. When it does, IslemNoGetir(1) is called and the check repeats, so the loop
            ' ends only once TextBox7 holds a code with no matching row.
            Do While True
                SQLCMD = "SELECT a_tur, a_kod"
                SQLCMD &= " FROM " & KUL.tper & "stkcmas"
                SQLCMD &= " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
                IslemAntetDataTable = SQL_TABLO(SQLCMD, "T", False, False, False)
                If IslemAntetDataTable.Rows.Count = 0 Then Exit Do
                IslemNoGetir(1)
            Loop
        End If
        ' The codes typed by the user are resolved to ids and kept in the Tag of the same box. The
        ' insert below reads those Tags, so this lookup must run before the SQL is built.
        TextBox19.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text)
        TextBox12.Tag = VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text)

        ' A Tag that Val reads as 0 blocks saving. The depot check below follows the same rule.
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
        Dim tur As Long = Val(FTUR.Tag)
        ' The new id comes from TSAY.MAX_FIS_SCIRS for this type and is copied into K_ID.Tag.
        ' Belge_Kilitle and stok_fisi later use K_ID.Text as the note id.
        K_ID.Text = TSAY.MAX_FIS_SCIRS(tur, 1)
        K_ID.Tag = K_ID.Text
        SQLCMD = ""
        ' The INSERT takes its values from a SELECT of literals, so the column list and the
        ' aliases below must stay in the same order. Text fields have single quotes doubled so
        ' each N'...' literal stays closed. Numeric fields go through Val, so empty or non-numeric
        ' text is written as 0.
        SQLCMD = "INSERT INTO " & KUL.tper & "stkcmas"
        SQLCMD &= " (a_tur, a_id, a_fl_id, a_kod, a_bno, a_ack, a_adresid, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
        SQLCMD &= " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_sipno, a_sube_id, "
        SQLCMD &= " a_did, a_dkur, a_dtut, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda) "
        SQLCMD &= " Select "
        SQLCMD &= " " & Val(FTUR.Tag) & " as a_tur,"
        SQLCMD &= " " & K_ID.Text & " as a_id,"
        SQLCMD &= " " & Val(L_FLISTE.Tag) & " as a_fl_id,"
        SQLCMD &= " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        SQLCMD &= " N'" & Replace(TextBox8.Text, "'", "''") & "' as a_bno,"
        SQLCMD &= " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        SQLCMD &= " " & Val(ADRES_SEVK.SelectedValue) & " as a_adresid,"
        SQLCMD &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        SQLCMD &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
        SQLCMD &= " " & Val(TextBox12.Tag) & " as a_ambar_id,"
        ' This method always writes 0 to a_oplan_id.
        SQLCMD &= " " & 0 & " as a_oplan_id,"
        SQLCMD &= " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        SQLCMD &= " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        SQLCMD &= " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        SQLCMD &= " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        SQLCMD &= " " & KUL.KOD & " as a_cuser,"
        ' The created and modified stamps are both set from the current date and time, so a new
        ' row starts with equal created and modified values.
        SQLCMD &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQLCMD &= " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQLCMD &= " " & KUL.KOD & " as a_muser,"
        SQLCMD &= " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQLCMD &= " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        ' Every new header starts with a_bloke and a_kesin at 0, and is therefore unapproved for
        ' the ComboBox3 filter in Button2_Click.
        SQLCMD &= " 0 as a_bloke,"
        SQLCMD &= " 0 as a_kesin,"
        SQLCMD &= " " & Val(V_SIL(KDVT_OR.Text)) & " as a_kdvtevora,"
        SQLCMD &= " " & Val(V_SIL(KDVT_TUT.Text)) & " as a_kdvtevtut,"
        SQLCMD &= " " & Val(V_SIL(Label51.Text)) & " as a_otvtop,"
        SQLCMD &= " " & Val(V_SIL(KDVT_YUV.Text)) & " as a_kdvyuv,"
        SQLCMD &= " N'" & Replace(TextBox6.Text, "'", "''") & "' as a_sipno,"

        ' A branch value of 0 is stored as SQL NULL rather than 0. Button2_Click matches NULL
        ' branches in both of its branch filters, so such notes are listed whatever branches are
        ' chosen.
        If Val(CB_IS_SUBE.SelectedValue) = 0 Then
            SQLCMD &= "  Null As a_sube_id, "
        Else
            SQLCMD &= "  " & Val(CB_IS_SUBE.SelectedValue) & " as a_sube_id, "
        End If


        SQLCMD &= " " & Val(ComboBox7.SelectedValue) & " as a_did,"
        SQLCMD &= " " & Tsayi1.D_Deger() & " as a_dkur,"
        SQLCMD &= " " & Val(V_SIL(Label43.Text)) & " as a_dtut,"

        SQLCMD &= "  N'" & Replace(TextBox27.Text, "'", "''") & "' as a_fcari,"
        SQLCMD &= "  N'" & Replace(TextBox26.Text, "'", "''") & "' as a_fadres1 ,"
        SQLCMD &= "  N'" & Replace(TextBox25.Text, "'", "''") & "' as a_fadres2,"
        SQLCMD &= "  N'" & Replace(TextBox24.Text, "'", "''") & "' as a_fvno,"
        SQLCMD &= "  N'" & Replace(TextBox23.Text, "'", "''") & "' as a_fvda ;"

        ' On success: if CheckBox2 is ticked, X_Belge_No_Duzelt runs for this type. KKON switches
        ' to the X_ESKI_KAYIT text in red and the note is locked through Belge_Kilitle. TextBox7
        ' becomes read-only, so the stored code can no longer be edited on screen.
        If SQL_KOS(SQLCMD, False) = True Then
            If CheckBox2.Checked = True Then
                X_Belge_No_Duzelt(tur, 0)
            End If
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            EVRAK_EKLE = True
            Belge_Kilitle("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
            TextBox7.ReadOnly = True
        Else
            EVRAK_EKLE = False
        End If

    End Function
    ''' <summary>
    ''' Loads the lines of the note given by tur and id into XGrid1 and prepares each row for
    ''' editing. It reads only lines whose a_refsira is NULL, ordered by a_sirano.
    ''' </summary>
    Sub stok_fisi(tur As Long, id As Long)
        Dim SQLCMD As String = ""
        Dim IslemDetayDataTable As New DataTable
        Dim SiparisKontrolTable As New DataTable
        Dim KID As Long = 0
        Dim i As Integer = 0
        SQLCMD = ""
        SQLCMD = "SELECT "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_tur, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_id, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_sira As sira , "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_sirano As sirano , "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_stok_id as sid, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_mik as smik, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_brmfiy as sfiyat, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_kdv as skdvo, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_kdvtut as skdvtut, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isk as sisko, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isk1 as sisko1, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isk2 as sisko2, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isk3 as sisko3, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isk4 as sisko4, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isk5 as sisko5, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isktut as sisktut, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_tutar as stutar, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_ack as sack, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_sbrm as sabirim, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_sbrmcrp as sbrmcarp, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_sbrmmik as sbrmmik, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_sbrmfiy as sbrmfiy, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_otv as otvy, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_otvtut as otvt, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_perid as per_id, "
        SQLCMD &= " " & KUL.tfrm & "personel.a_adi as per_ad, "
        SQLCMD &= " " & KUL.tfrm & "stok.a_kod as skod, "
        SQLCMD &= " " & KUL.tfrm & "stok.a_adi as sadi, "
        SQLCMD &= " " & KUL.tfrm & "stok.a_birim as sbrm, "
        ' Constant columns such as a_sipdur, sdovadi, S, sidnew, MMSEV and sdovtutharic reserve
        ' grid columns. The loop below fills a_sipdur and sdovadi for each row.
        SQLCMD &= " 0 as a_sipdur, "
        SQLCMD &= " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_ambar_id, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_indirim, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_gsisko, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_gsiskt, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_did As sdovtur , "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_dtut As sdovtut , "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_dkur As sdovkur, "
        SQLCMD &= " '' As sdovadi, "
        SQLCMD &= " ' ' As S, "
        SQLCMD &= " 0 As sidnew, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_kdvtut as tut_kdv, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_isktut as tut_isk, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_tutar as tut_top, "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_fatfiyat ,"
        SQLCMD &= " " & KUL.tfrm & "stok.a_reftip, "
        SQLCMD &= " 0 As MMSEV , "
        SQLCMD &= " " & KUL.tfrm & "stok.a_selo, "
        SQLCMD &= " 0.00 As sdovtutharic, "
        SQLCMD &= " " & KUL.tfrm & "otv.a_tur AS a_otvturu,"
        SQLCMD &= " " & KUL.tper & "stkcdet.a_reftur "
        SQLCMD &= " FROM "
        ' The right outer joins keep every stkcdet line even when its stock card or otv row is
        ' missing. In that case those columns come back NULL.
        SQLCMD &= " " & KUL.tfrm & "otv RIGHT OUTER JOIN"
        SQLCMD &= " " & KUL.tfrm & "stok ON " & KUL.tfrm & "otv.a_id = " & KUL.tfrm & "stok.a_otvid RIGHT OUTER JOIN"
        SQLCMD &= " " & KUL.tper & "stkcdet ON " & KUL.tfrm & "stok.a_id = " & KUL.tper & "stkcdet.a_stok_id LEFT OUTER JOIN"
        SQLCMD &= " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkcdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
        SQLCMD &= " " & KUL.tfrm & "personel ON " & KUL.tper & "stkcdet.a_perid = " & KUL.tfrm & "personel.a_id"
        SQLCMD &= " WHERE "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_tur = " & tur & " AND "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_id = " & id & " AND "
        SQLCMD &= " " & KUL.tper & "stkcdet.a_refsira IS NULL "
        SQLCMD &= " ORDER BY  " & KUL.tper & "stkcdet.a_sirano"

        FARE(Me, 1)
        IslemDetayDataTable = SQL_TABLO(SQLCMD, "T", True, True, True)
        XGrid1.DataSource = IslemDetayDataTable
        FARE(Me, 0)
        For i = 0 To XGrid1.Rows.Count - 1
            ' A line saved without a sale unit falls back to the stock card's base unit with
            ' factor 1. Its unit quantity and unit price then equal the base quantity and price.
            If Trim(NULA(XGrid1, i, "sabirim")) = "" Then
                ' SW stays True for the length of each group of programmatic cell writes and is
                ' reset to False right after.
                SW = True
                XGrid1.GridView1.SetRowCellValue(i, "sabirim", Trim(NULA(XGrid1, i, "sbrm")))
                XGrid1.GridView1.SetRowCellValue(i, "sbrmcarp", 1)
                XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", NULD(XGrid1, i, "smik"))
                XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", NULD(XGrid1, i, "sfiyat"))
                SW = False
            End If

            ' Currency id 0 is treated as local: the amount equals the line total and the rate is
            ' 1. For a foreign currency, a zero rate is first forced to 1, so the division never
            ' divides by zero. For example, stutar 300 with rate 30 and no stored amount gives
            ' sdovtut 10.
            If NULN(XGrid1, i, "sdovtur") = 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
                XGrid1.GridView1.SetRowCellValue(i, "sdovtut", XGrid1.X_NULD(i, "stutar"))
                XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)
                SW = False
            Else
                SW = True
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(XGrid1, i, "sdovtur")))
                If NULD(XGrid1, i, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)
                If NULD(XGrid1, i, "sdovtut") = 0 Then
                    XGrid1.GridView1.SetRowCellValue(i, "sdovtut", XGrid1.X_NULD(i, "stutar") / XGrid1.X_NULD(i, "sdovkur"))
                End If
                SW = False
            End If

            ' The order-link lookup uses FTUR.Tag and K_ID.Text rather than the tur and id
            ' arguments, so those controls must already describe the note being loaded.
            SQLCMD = ""
            SQLCMD = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            SQLCMD &= " FROM " & KUL.tper & "sipbag"
            SQLCMD &= " WHERE "
            SQLCMD &= " a_fistur  = " & Val(FTUR.Tag) & " and "
            SQLCMD &= " a_fisid   = " & Val(K_ID.Text) & " and "
            SQLCMD &= " a_fissira = " & NULD(XGrid1, i, "sira") & " "
            SiparisKontrolTable = SQL_TABLO(SQLCMD, "T", False, False, False)
            SW = True
            ' Rows.Count serves as the condition here. Any matching sipbag row marks the line with
            ' a_sipdur "1", and no match gives "0".
            If SiparisKontrolTable.Rows.Count Then
                XGrid1.GridView1.SetRowCellValue(i, "a_sipdur", "1")
            Else
                XGrid1.GridView1.SetRowCellValue(i, "a_sipdur", "0")
            End If
            SW = False

            SW = True
            ' Types 40 and 94 recalculate with mode "D", and all other types with "H". The third
            ' argument is always empty here.
            If Val(FTUR.Tag) = 40 Or Val(FTUR.Tag) = 94 Then
                T_KALEM_HESAPLA(i, "D", "")
            Else
                T_KALEM_HESAPLA(i, "H", "")
            End If
            SW = False
        Next
        ' An empty note still gets one blank row so the user can start entering lines.
        If XGrid1.Rows.Count = 0 Then
            XGrid1.GridView1.AddNewRow()
        End If
        ' Str puts a leading space before a non-negative number, so five lines show as " 5".
        L_SATSAY.Text = Str(IslemDetayDataTable.Rows.Count)

    End Sub
    ''' <summary>
    ''' Reads the note types stored in maxid under SCIRS, sorted by name. The same table fills both
    ''' cb and CbMs1, and CbMs1's ticked ids drive Button2_Click.
    ''' </summary>
    Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim sqlcmd As String = ""
        Dim IslemTurleriDatatable As New DataTable
        sqlcmd = "Select a_gc, a_id, a_kod, a_adi"
        sqlcmd &= " From " & KUL.tper & "maxid"
        sqlcmd &= " Where  a_tur = N'SCIRS'"
        sqlcmd &= " Order By a_adi"
        IslemTurleriDatatable = SQL_TABLO(sqlcmd, "T", False, False, False)
        LCD_doldur(IslemTurleriDatatable, "a_id", "a_adi", cb)
        CbMs1.Ekle_Data(IslemTurleriDatatable, "a_id", "a_adi", True)
    End Sub
    ''' <summary>
    ''' Fills cb with the id and code of every row in tbl_doviz. The table name has no KUL prefix,
    ''' matching the currency-name lookups in stok_fisi.
    ''' </summary>
    Sub dov_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim sqlcmd As String
        Dim OdemePlanlariDataTable As New DataTable
        sqlcmd = "SELECT a_id, a_kod"
        sqlcmd &= " FROM tbl_doviz"


        OdemePlanlariDataTable = SQL_TABLO(sqlcmd, "T", False, False, False)
        LCD_doldur(OdemePlanlariDataTable, "a_id", "a_kod", cb)
    End Sub

    ''' <summary>
    ''' Builds and runs the list query for notes of the types ticked in CbMs1, then binds the result
    ''' to DGV1. With no type ticked, it only focuses CbMs1 and returns.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQLCMD As String = ""
        Dim ALTERR As New DataTable
        Dim ID As Long = 0
        Dim C_IDLER As String = ""
        Dim CLISTE As String = ""

        C_IDLER = CbMs1.X_Secilenler("ID")
        If C_IDLER = "" Then
            CbMs1.Focus()
            Exit Sub
        End If


        SQLCMD = ""
        SQLCMD = "SELECT "
        SQLCMD &= " stkcmas.a_tur, "
        SQLCMD &= " stkcmas.a_id, "
        SQLCMD &= " stkcmas.a_kod, "
        SQLCMD &= " stkcmas.a_bno, "
        SQLCMD &= " stkcmas.a_tarih, "
        SQLCMD &= " stkcmas.a_kesin, "
        SQLCMD &= " cari.a_kod AS c_kod, "
        SQLCMD &= " cari.a_adi AS c_adi, "
        SQLCMD &= " stkcmas.a_ack, "
        SQLCMD &= " stkcmas.a_tuttop, "
        SQLCMD &= " sube.a_adi AS a_subeadi, "
        SQLCMD &= " Faturasiz.FSIZ, "
        SQLCMD &= " Faturali.FLI ,"
        SQLCMD &= " stkcmas.a_fcari,"
        SQLCMD &= " stkcmas.a_fadres1 ,"
        SQLCMD &= " stkcmas.a_fadres2,"
        SQLCMD &= " stkcmas.a_fvno,"
        SQLCMD &= " stkcmas.a_fvda"
        SQLCMD &= " FROM "
        SQLCMD &= " " & KUL.tper & "stkcmas AS stkcmas INNER JOIN"
        ' The inner join on cari drops any note whose customer id has no cari row.
        SQLCMD &= " " & KUL.tfrm & "cari AS cari ON stkcmas.a_cari_id = cari.a_id LEFT OUTER JOIN"
        SQLCMD &= " ("
        ' A line counts as invoiced when a_fattur or a_fatid differs from the note's own type and
        ' id. It counts as not invoiced when both are equal.
        SQLCMD &= "SELECT COUNT(a_sira) AS FLI, a_tur, a_id"
        SQLCMD &= " FROM  " & KUL.tper & "stkcdet AS " & KUL.tper & "stkcdet_1"
        SQLCMD &= " WHERE ((a_fattur <> a_tur) OR (a_fatid <> a_id))"
        SQLCMD &= " GROUP BY a_tur, a_id) AS Faturali ON stkcmas.a_tur = Faturali.a_tur AND stkcmas.a_id = Faturali.a_id LEFT OUTER JOIN"
        SQLCMD &= " ("
        SQLCMD &= " SELECT COUNT(a_sira) AS FSIZ, a_tur, a_id"
        SQLCMD &= " FROM " & KUL.tper & "stkcdet "
        ' A line whose a_fattur or a_fatid is NULL satisfies neither this condition nor the
        ' invoiced one, so it is counted in neither FLI nor FSIZ.
        SQLCMD &= " WHERE (a_fattur = a_tur) AND (a_fatid = a_id)"
        SQLCMD &= " GROUP BY a_tur, a_id) AS Faturasiz ON stkcmas.a_tur = Faturasiz.a_tur AND stkcmas.a_id = Faturasiz.a_id "
        SQLCMD &= " LEFT OUTER JOIN " & KUL.tfrm & "sube AS sube ON stkcmas.a_sube_id = sube.a_id"
        ' The ids returned by X_Secilenler are placed directly inside IN (...). BETWEEN makes the
        ' date range inclusive at both ends, after both dates pass through TTAR.TR2UK.
        SQLCMD &= " WHERE (stkcmas.a_tur IN ( " & C_IDLER & ")) "
        SQLCMD &= " AND (stkcmas.a_tarih BETWEEN N'" & Replace(TTAR.TR2UK(TextBox1.Text), "'", "''") & "' AND N'" & Replace(TTAR.TR2UK(TextBox2.Text), "'", "''") & "') "
        ' With branches selected, the query lists notes of those branches plus notes with no
        ' branch. With none selected, it lists only notes with no branch.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQLCMD &= " AND (stkcmas.a_sube_id IN ( " & CbM_Sube.X_Secilenler("ID") & ") OR stkcmas.a_sube_id IS NULL)"
        Else
            SQLCMD &= " AND (stkcmas.a_sube_id IS NULL)"
        End If

        If Trim(TextBox4.Text) <> "" Then
            SQLCMD &= "  AND (stkcmas.a_kod = N'" & Replace(TextBox4.Text, "'", "''") & "')"
        End If
        If Trim(TextBox11.Text) <> "" Then
            SQLCMD &= "  AND (stkcmas.a_bno = N'" & Replace(TextBox11.Text, "'", "''") & "')"
        End If
        ' The customer filter uses TextBox14.Tag and applies only while TextBox14 has text. The
        ' address filter sits inside it and is added only when Label87.Tag is non-zero.
        If Trim(TextBox14.Text) <> "" Then
            SQLCMD &= "  AND (stkcmas.a_cari_id = " & Val(TextBox14.Tag) & ")"
            If Val(Label87.Tag) <> 0 Then
                SQLCMD &= "  AND (stkcmas.a_adresid = " & Val(Label87.Tag) & ")"
            End If
        End If
        If D_Combo.SelectedValue <> 0 Then
            SQLCMD &= "  AND (stkcmas.a_ambar_id = " & D_Combo.SelectedValue & ")"
        End If
        ' Approval is filtered only when ComboBox3 shows exactly XL_ONAYLI or XL_ONAYSIZ. Any
        ' other text adds no a_kesin filter.
        If ComboBox3.Text = XL_ONAYLI Then
            SQLCMD &= "  AND (stkcmas.a_kesin = 1 )"
        End If
        If ComboBox3.Text = XL_ONAYSIZ Then
            SQLCMD &= "  AND (stkcmas.a_kesin = 0 )"
        End If
        ' The labels are compared after translation by Sozlukde_Bul for L_LISAN. FLI and FSIZ are
        ' NULL for notes with no matching lines, so "<> 0" also excludes those notes.
        If ComboBox6.Text = Sozlukde_Bul("Faturası Kesilenler", L_LISAN) Then
            SQLCMD &= "  AND (Faturali.FLI <> 0 )"
        End If
        If ComboBox6.Text = Sozlukde_Bul("Faturası Kesilmeyenler", L_LISAN) Then 'Faturası Kesilmeyenler
            SQLCMD &= "  AND (Faturasiz.FSIZ <> 0 )"
        End If

        ' The final SQL text is copied to V_SQL before the query runs.
        V_SQL.Text = SQLCMD
        FARE(Me, 1)
        ALTERR = SQL_TABLO(SQLCMD, KUL.tper & "stkcmas", False, False, False)
        DGV1.DataSource = ALTERR
        ' The title shows the number of rows found, and toplam_bul runs only after DGV1 has been
        ' bound.
        Me.Text = "Satış İrsaliyesi  (" & ALTERR.Rows.Count & ") "
        FARE(Me, 0)
        toplam_bul()

        DGV1.Focus()
    End Sub

End Class
