' Loads the stored lines of one stock document, selected by type and id, into the invoice line
' grid and prepares the form's combo lists. stok_fisi clears the grid, runs irsaliye_bagla, reads
' the detail lines joined to stock and warehouse data, and copies each line into tablo with
' derived price and unit fields. It then binds tablo to XGrid1 and, for each grid row, sets the
' order-link flag, fills in currency fields and recalculates the line with T_KALEM_HESAPLA.
' eb_sira is left at one above the highest line number read, for the next new line. tur_doldur and
' dov_doldur each fill a combo box from one lookup table.
Imports eyaz.eyazdll4

Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    Public Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        Dim sql As String = ""
        Dim dt As New DataTable
        Dim satir As DataRow
        Dim i As Integer = 0
        Dim dtBag As New DataTable

        ' Both the backing table and the grid are emptied so that lines from a previously shown
        ' document cannot mix with the new ones.
        tablo.Rows.Clear()
        XGrid1.GridView1.SelectAll()
        XGrid1.GridView1.DeleteSelectedRows()

        ' irsaliye_bagla runs with the same type and id before the detail query.
        irsaliye_bagla(tur, id)

        sql = ""
        sql = "SELECT "
        ' Detail and link tables take the KUL.tper prefix, while stok, ambar and personel take
        ' KUL.tfrm.
        sql = sql & " " & KUL.tper & "stkgdet.a_tur, "
        sql = sql & " " & KUL.tper & "stkgdet.a_id, "
        sql = sql & " " & KUL.tper & "stkgdet.a_sira As sira, "
        sql = sql & " " & KUL.tper & "stkgdet.a_sirano As sirano, "
        sql = sql & " " & KUL.tper & "stkgdet.a_stok_id as sid, "
        sql = sql & " " & KUL.tper & "stkgdet.a_mik as smik, "
        sql = sql & " " & KUL.tper & "stkgdet.a_brmfiy as sfiyat, "
        sql = sql & " " & KUL.tper & "stkgdet.a_kdv as skdvo, "
        sql = sql & " " & KUL.tper & "stkgdet.a_kdvtut as skdvtut, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isk as sisko, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isk1 as sisko1, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isk2 as sisko2, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isk3 as sisko3, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isk4 as sisko4, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isk5 as sisko5, "
        sql = sql & " " & KUL.tper & "stkgdet.a_isktut as sisktut, "
        sql = sql & " " & KUL.tper & "stkgdet.a_tutar as stutar, "
        sql = sql & " " & KUL.tper & "stkgdet.a_otv as otvy, "
        sql = sql & " " & KUL.tper & "stkgdet.a_otvtut as otvt, "
        sql = sql & " " & KUL.tper & "stkgdet.a_perid as per_id, "
        sql = sql & " " & KUL.tper & "stkgdet.a_ack as sack, "
        sql = sql & " " & KUL.tper & "stkgdet.a_sbrm as sabirim, "
        sql = sql & " " & KUL.tper & "stkgdet.a_sbrmcrp as sbrmcarp, "
        sql = sql & " " & KUL.tper & "stkgdet.a_sbrmmik as sbrmmik, "
        sql = sql & " " & KUL.tper & "stkgdet.a_sbrmfiy as sbrmfiy, "
        sql = sql & " " & KUL.tper & "stkgdet.a_did as sdovtur, "
        sql = sql & " " & KUL.tper & "stkgdet.a_dtut as sdovtut, "
        sql = sql & " " & KUL.tper & "stkgdet.a_dkur as sdovkur, "
        sql = sql & " " & KUL.tfrm & "stok.a_kod as skod, "
        sql = sql & " " & KUL.tfrm & "stok.a_adi as sadi, "
        sql = sql & " " & KUL.tfrm & "stok.a_birim as sbrm, "
        sql = sql & " " & KUL.tfrm & "stok.a_tur as sstur, "
        sql = sql & " " & KUL.tfrm & "stok.a_opsgun as sopsgun, "
        sql = sql & " " & KUL.tper & "stkgdet.a_oivy as oivy, "
        sql = sql & " " & KUL.tper & "stkgdet.a_oivt as oivt, "
        sql = sql & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        sql = sql & " " & KUL.tper & "stkgdet.a_ambar_id, "
        sql = sql & " " & KUL.tper & "stkgdet.a_indirim, "
        sql = sql & " " & KUL.tper & "stkgdet.a_reftur, "
        sql = sql & " " & KUL.tper & "stkgdet.a_gsisko, "
        sql = sql & " " & KUL.tper & "stkgdet.a_gsiskt, "
        ' These constant columns only give the result set the same shape as tablo; their real
        ' values are set inside the loop below.
        sql &= " '' As sdovadi ,"
        sql &= " 0.00 As sdovtutharic, "
        sql = sql & " " & KUL.tfrm & "stok.a_reftip, "
        sql &= " 0 As MMSEV, "
        sql = sql & " " & KUL.tfrm & "stok.a_selo"
        ' The outer joins keep a detail line even when its stock or warehouse row is missing; the
        ' stock and warehouse columns then come back null.
        sql = sql & " FROM " & KUL.tper & "stkgdet LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkgdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
        sql = sql & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkgdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        sql &= " WHERE "
        sql = sql & " " & KUL.tper & "stkgdet.a_tur = " & tur & " AND "
        sql = sql & " " & KUL.tper & "stkgdet.a_id = " & id & " AND "
        ' Only lines whose a_refsira is null or 0 are loaded.
        sql = sql & " ISNULL(" & KUL.tper & "stkgdet.a_refsira ,0) = 0 "
        sql = sql & " ORDER BY " & KUL.tper & "stkgdet.a_sirano "

        FARE(Me, 1)
        dt = SQL_TABLO(sql, "T", False, False, False)

        ' eb_sira records the largest sira read. For lines numbered 1, 2 and 5 it ends at 6 after
        ' the loop; with no lines it ends at 1.
        eb_sira = 0
        For i = 0 To dt.Rows.Count - 1
            If eb_sira < NULN(dt, i, "sira") Then eb_sira = NULN(dt, i, "sira")

            satir = tablo.NewRow()
            satir("a_tur") = NULN(dt, i, "a_tur")
            satir("a_id") = NULN(dt, i, "a_id")
            satir("bos") = ""
            satir("sira") = Trim(NULA(dt, i, "sira"))
            satir("sirano") = NULN(dt, i, "sirano")
            satir("sid") = Trim(NULA(dt, i, "sid"))
            satir("skod") = Trim(NULA(dt, i, "skod"))
            satir("sadi") = Trim(NULA(dt, i, "sadi"))
            satir("smik") = NULD(dt, i, "smik")
            satir("sbrm") = Trim(NULA(dt, i, "sbrm"))
            satir("sfiyat") = NULD(dt, i, "sfiyat")
            satir("skdvo") = NULD(dt, i, "skdvo")
            satir("sisko") = NULD(dt, i, "sisko")
            satir("sisko1") = NULD(dt, i, "sisko1")
            satir("sisko2") = NULD(dt, i, "sisko2")
            satir("sisko3") = NULD(dt, i, "sisko3")
            satir("sisko4") = NULD(dt, i, "sisko4")
            satir("sisko5") = NULD(dt, i, "sisko5")
            satir("sack") = NULA(dt, i, "sack")
            ' The grid amount is recomputed as quantity times unit price, while the stored amount
            ' is kept separately in tut_top.
            satir("stutar") = NULD(dt, i, "smik") * NULD(dt, i, "sfiyat")
            satir("sisktut") = NULD(dt, i, "sisktut")
            satir("skdvtut") = NULD(dt, i, "skdvtut")
            satir("sdovtur") = NULN(dt, i, "sdovtur")
            satir("sdovadi") = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(dt, i, "sdovtur"))
            satir("sdovtut") = NULD(dt, i, "sdovtut")
            satir("sdovkur") = NULD(dt, i, "sdovkur")
            ' This is the foreign amount per unit, without VAT. For sdovtut 118, skdvo 18 and smik
            ' 2 it gives 118 / 1.18 / 2 = 50, which is passed to kurus with 2. A zero quantity
            ' gives 0 and avoids dividing by zero.
            satir("sdovtutharic") = If(NULD(dt, i, "smik") <> 0, NULD(dt, i, "sdovtut") / (1 + NULD(dt, i, "skdvo") / 100) / NULD(dt, i, "smik"), 0)
            satir("sdovtutharic") = kurus(Val(satir("sdovtutharic")), 2)
            satir("a_indirim") = NULD(dt, i, "a_indirim")
            satir("a_gsisko") = NULD(dt, i, "a_gsisko")
            satir("a_gsiskt") = NULD(dt, i, "a_gsiskt")
            satir("sopsgun") = NULN(dt, i, "sopsgun")
            satir("itur") = tur
            satir("ino") = id
            satir("tut_kdv") = NULD(dt, i, "skdvtut")
            satir("tut_isk") = NULD(dt, i, "sisktut")
            satir("tut_top") = NULD(dt, i, "stutar")
            satir("otvy") = NULD(dt, i, "otvy")
            satir("otvt") = NULD(dt, i, "otvt")
            satir("oivy") = NULD(dt, i, "oivy")
            satir("oivt") = NULD(dt, i, "oivt")
            satir("per_id") = NULN(dt, i, "per_id")
            satir("per_ad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(dt, i, "per_id"))
            satir("sstur") = Trim(NULA(dt, i, "sstur"))
            satir("a_ambar_adi") = NULA(dt, i, "a_ambar_adi")
            satir("a_ambar_id") = NULN(dt, i, "a_ambar_id")

            ' When no second unit is stored, the line falls back to the main stock unit with
            ' multiplier 1, taking its quantity and price from the main fields.
            If Trim(NULA(dt, i, "sabirim")) <> "" Then
                satir("sabirim") = Trim(NULA(dt, i, "sabirim"))
                satir("sbrmcarp") = NULD(dt, i, "sbrmcarp")
                satir("sbrmmik") = NULD(dt, i, "sbrmmik")
                satir("sbrmfiy") = NULD(dt, i, "sbrmfiy")
            Else
                satir("sabirim") = Trim(NULA(dt, i, "sbrm"))
                satir("sbrmcarp") = 1
                satir("sbrmmik") = NULD(dt, i, "smik")
                satir("sbrmfiy") = NULD(dt, i, "sfiyat")
            End If

            satir("a_reftip") = NULA(dt, i, "a_reftip")
            satir("a_reftur") = NULA(dt, i, "a_reftur")
            satir("MMSEV") = 0
            satir("a_selo") = NULN(dt, i, "a_selo")
            ' This is the unit price taken from the stored line total. For stutar 236 and smik 2
            ' it gives 118. A zero quantity gives 0.
            satir("sbrmfykdv") = If(NULD(dt, i, "smik") <> 0, NULD(dt, i, "stutar") / NULD(dt, i, "smik"), 0)

            tablo.Rows.Add(satir)
        Next
        eb_sira = eb_sira + 1

        FARE(Me, 1)
        XGrid1.DataSource = tablo
        FARE(Me, 0)

        ' An empty document still gets one blank row so that the user has a line to edit.
        If XGrid1.Rows.Count = 0 Then XGrid1.GridView1.AddNewRow()

        For i = 0 To XGrid1.Rows.Count - 1
            sql = ""
            ' The link check uses the form's FTUR.Tag and K_ID.Text rather than the tur and id
            ' parameters. The row's sira is the key that matches a_fissira.
            sql = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            sql = sql & " FROM " & KUL.tper & "sipbag"
            sql &= " WHERE "
            sql = sql & " a_fistur  = " & Val(FTUR.Tag) & " and "
            sql = sql & " a_fisid   = " & Val(K_ID.Text) & " and "
            sql = sql & " a_fissira = " & NULD(XGrid1, i, "sira") & " "
            dtBag = SQL_TABLO(sql, "T", False, False, False)

            SW = True
            ' a_sipdur is "1" when at least one sipbag row links to this line, and "0" otherwise.
            If dtBag.Rows.Count <> 0 Then
                XGrid1.GridView1.SetRowCellValue(i, "a_sipdur", "1")
            Else
                XGrid1.GridView1.SetRowCellValue(i, "a_sipdur", "0")
            End If
            SW = False

            ' When the currency id is 0, the foreign amount equals the local amount and the rate
            ' is set to 1.
            If NULN(XGrid1, i, "sdovtur") = 0 Then
                SW = True
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
                XGrid1.GridView1.SetRowCellValue(i, "sdovtut", XGrid1.X_NULD(i, "stutar"))
                XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)
                SW = False
            Else
                SW = True
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(XGrid1, i, "sdovtur")))
                ' A zero rate is replaced by 1 before the division on the next line. For stutar
                ' 300 and rate 30, a missing sdovtut becomes 10.
                If NULD(XGrid1, i, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)
                If NULD(XGrid1, i, "sdovtut") = 0 Then XGrid1.GridView1.SetRowCellValue(i, "sdovtut", XGrid1.X_NULD(i, "stutar") / XGrid1.X_NULD(i, "sdovkur"))
                SW = False
            End If

            SW = True
            ' A FTUR.Tag value of 54 calculates each line with "D", and every other value uses
            ' "H".
            If Val(FTUR.Tag) = 54 Then
                T_KALEM_HESAPLA(i, "D", "")
            Else
                T_KALEM_HESAPLA(i, "H", "")
            End If
            SW = False
        Next

        If XGrid1.Rows.Count = 0 Then XGrid1.GridView1.AddNewRow()
        ' Str puts a leading space before a non-negative number, so the label reads " 3" for three
        ' rows.
        L_SATSAY.Text = Str(XGrid1.Rows.Count)
        FARE(Me, 0)
    End Sub

    Public Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim sql As String = ""
        Dim dt As New DataTable

        ' Only maxid entries with a_tur 'SGFAT' are listed, sorted by a_adi, and a_id serves as
        ' the value behind each a_adi caption.
        sql = "Select a_gc, a_id, a_kod, a_adi"
        sql = sql & " From " & KUL.tper & "maxid"
        sql &= " Where  a_tur = N'SGFAT'"
        sql &= " Order By a_adi"
        dt = SQL_TABLO(sql, "T", False, False, False)
        LCD_doldur(dt, "a_id", "a_adi", cb)
    End Sub

    Public Sub dov_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim sql As String
        Dim dt As New DataTable

        ' Every tbl_doviz row is listed in the order the database returns it. The table name
        ' carries no KUL prefix, unlike the other queries here.
        sql = "SELECT a_id, a_kod"
        sql &= " FROM tbl_doviz"
        dt = SQL_TABLO(sql, "T", False, False, False)
        LCD_doldur(dt, "a_id", "a_kod", cb)
    End Sub
End Class
