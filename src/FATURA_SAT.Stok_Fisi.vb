' Loads the detail lines of one stock slip, selected by type and id, into the form's tablo
' DataTable, binds it to XGrid1, and then finishes each grid row with order-link status, currency
' defaults and a T_KALEM_HESAPLA recalculation. stok_fisi must clear the old rows first, because
' it rebuilds both the table and the grid from scratch on every call. It also leaves eb_sira one
' above the highest loaded sira, for numbering new lines. The three *_doldur methods fill combo
' boxes from lookup tables.
Imports eyaz.eyazdll4
Imports System.Math
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Views.Layout
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient


Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order of work: clear, call irsaliye_bagla, query the lines, build tablo rows, bind, then
    ''' walk the bound grid rows.
    ''' </summary>
    Public Sub stok_fisi(ByVal tur As Long, ByVal id As Long)

        Dim sql As String
        Dim Dtset As New DataTable
        Dim Dset As New DataSet
        Dim Drow As DataRow
        Dim sf As Long
        Dim i As Integer = 0
        Dim TEMI As New DataTable
        ' Both the table and the grid are emptied so that a reload replaces the previous slip's
        ' lines instead of appending to them.
        tablo.Rows.Clear()
        XGrid1.GridView1.SelectAll()
        XGrid1.GridView1.DeleteSelectedRows()

        irsaliye_bagla(tur, id)


        sql = ""
        sql = "SELECT "
        ' Each table name is prefixed with KUL.tper or KUL.tfrm, so the same query reads whichever
        ' prefixed tables those values name.
        sql &= " " & KUL.tper & "stkcdet.a_tur, "
        sql &= " " & KUL.tper & "stkcdet.a_id, "
        sql &= " " & KUL.tper & "stkcdet.a_sira As sira, "
        sql &= " " & KUL.tper & "stkcdet.a_sirano As sirano, "
        sql &= " " & KUL.tper & "stkcdet.a_stok_id as sid, "
        sql &= " " & KUL.tper & "stkcdet.a_mik as smik, "
        sql &= " " & KUL.tper & "stkcdet.a_brmfiy as sfiyat, "
        sql &= " " & KUL.tper & "stkcdet.a_kdv as skdvo, "
        sql &= " " & KUL.tper & "stkcdet.a_kdvtut as skdvtut, "
        sql &= " " & KUL.tper & "stkcdet.a_isk as sisko, "
        sql &= " " & KUL.tper & "stkcdet.a_isk1 as sisko1, "
        sql &= " " & KUL.tper & "stkcdet.a_isk2 as sisko2, "
        sql &= " " & KUL.tper & "stkcdet.a_isk3 as sisko3, "
        sql &= " " & KUL.tper & "stkcdet.a_isk4 as sisko4, "
        sql &= " " & KUL.tper & "stkcdet.a_isk5 as sisko5, "

        sql &= " " & KUL.tper & "stkcdet.a_isktut as sisktut, "
        sql &= " " & KUL.tper & "stkcdet.a_tutar as stutar, "
        sql &= " " & KUL.tper & "stkcdet.a_otv as otvy, "
        sql &= " " & KUL.tper & "stkcdet.a_otvtut as otvt, "
        sql &= " " & KUL.tper & "stkcdet.a_perid as per_id, "
        sql &= " " & KUL.tper & "stkcdet.a_ack as sack, "
        sql &= " " & KUL.tper & "stkcdet.a_sbrm as sabirim, "
        sql &= " " & KUL.tper & "stkcdet.a_sbrmcrp as sbrmcarp, "
        sql &= " " & KUL.tper & "stkcdet.a_sbrmmik as sbrmmik, "
        sql &= " " & KUL.tper & "stkcdet.a_sbrmfiy as sbrmfiy, "
        sql &= " " & KUL.tper & "stkcdet.a_did as sdovtur, "
        sql &= " " & KUL.tper & "stkcdet.a_dtut as sdovtut, "
        sql &= " " & KUL.tper & "stkcdet.a_dkur as sdovkur, "
        sql &= " " & KUL.tfrm & "stok.a_kod as skod, "
        sql &= " " & KUL.tfrm & "stok.a_adi as sadi, "
        sql &= " " & KUL.tfrm & "stok.a_birim as sbrm, "
        sql &= " " & KUL.tfrm & "stok.a_tur as sstur, "
        sql &= " " & KUL.tfrm & "stok.a_opsgun as sopsgun, "
        sql &= " " & KUL.tper & "stkcdet.a_oivy as oivy, "
        sql &= " " & KUL.tper & "stkcdet.a_oivt as oivt, "
        sql &= " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        sql &= " " & KUL.tper & "stkcdet.a_ambar_id, "
        sql &= " " & KUL.tper & "stkcdet.a_indirim, "
        sql &= " " & KUL.tper & "stkcdet.a_gsisko, "
        sql &= " " & KUL.tper & "stkcdet.a_gsiskt, "
        sql &= " " & KUL.tper & "stkcdet.a_reftur, "
        ' These constant columns give the result a slot for values that are filled in per row
        ' later (sdovadi, a_sipdur, sdovtutharic, MMSEV).
        sql += " '' As sdovadi ,"
        sql += " '' As a_sipdur ,"
        sql += " 0.00 As sdovtutharic, "
        sql &= " " & KUL.tper & "stkcdet.a_fatfiyat, "
        sql &= " " & KUL.tfrm & "stok.a_reftip, "
        sql += " 0 As MMSEV ,"
        sql &= " " & KUL.tfrm & "stok.a_selo, "
        sql &= " " & KUL.tfrm & "otv.a_tur AS a_otvturu"
        sql += " FROM  "
        ' The right outer joins keep every stkcdet line even when its stock card or otv row is
        ' missing, and the ambar left join keeps lines with no warehouse match.
        sql &= " " & KUL.tfrm & "otv RIGHT OUTER JOIN"
        sql &= " " & KUL.tfrm & "stok ON " & KUL.tfrm & "otv.a_id = " & KUL.tfrm & "stok.a_otvid RIGHT OUTER JOIN"
        sql &= " " & KUL.tper & "stkcdet LEFT OUTER JOIN"
        sql &= " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkcdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id ON "
        sql &= KUL.tfrm & "stok.a_id = " & KUL.tper & "stkcdet.a_stok_id"

        sql += " WHERE "
        sql &= " " & KUL.tper & "stkcdet.a_tur = " & tur & " AND "
        sql &= " " & KUL.tper & "stkcdet.a_id = " & id & " AND "
        ' Only lines whose a_refsira is NULL or 0 are loaded, so lines that carry a nonzero
        ' a_refsira are left out of the grid.
        sql &= " (" & KUL.tper & "stkcdet.a_refsira IS NULL  OR ISNULL(" & KUL.tper & "stkcdet.a_refsira,0) = 0 ) "
        sql &= " ORDER BY " & KUL.tper & "stkcdet.a_sirano"

        FARE(Me, 1)
        Dtset = SQL_TABLO(sql, "T", False, False, False)

        sf = 0 : eb_sira = 0
        For i = 0 To Dtset.Rows.Count - 1
            sf = sf + 1
            ' eb_sira ends the loop holding the largest sira value seen among the loaded lines.
            If eb_sira < NULN(Dtset, i, "sira") Then eb_sira = NULN(Dtset, i, "sira")
            Drow = tablo.NewRow
            Drow.Item("a_tur") = NULN(Dtset, i, "a_tur")
            Drow.Item("a_id") = NULN(Dtset, i, "a_id")
            Drow.Item("bos") = ""
            Drow.Item("sira") = Trim(NULA(Dtset, i, "sira"))
            Drow.Item("sirano") = NULN(Dtset, i, "sirano")
            Drow.Item("sid") = Trim(NULA(Dtset, i, "sid"))
            Drow.Item("skod") = Trim(NULA(Dtset, i, "skod"))
            Drow.Item("sadi") = Trim(NULA(Dtset, i, "sadi"))
            Drow.Item("smik") = NULD(Dtset, i, "smik")
            Drow.Item("sbrm") = Trim(NULA(Dtset, i, "sbrm"))
            Drow.Item("sfiyat") = NULD(Dtset, i, "sfiyat")
            Drow.Item("skdvo") = NULD(Dtset, i, "skdvo")
            Drow.Item("sisko") = NULD(Dtset, i, "sisko")
            Drow.Item("sisko1") = NULD(Dtset, i, "sisko1")
            Drow.Item("sisko2") = NULD(Dtset, i, "sisko2")
            Drow.Item("sisko3") = NULD(Dtset, i, "sisko3")
            Drow.Item("sisko4") = NULD(Dtset, i, "sisko4")
            Drow.Item("sisko5") = NULD(Dtset, i, "sisko5")
            Drow.Item("sack") = NULA(Dtset, i, "sack")
            ' stutar in the grid is recomputed as quantity × unit price, while the stored a_tutar
            ' goes to tut_top instead.
            Drow.Item("stutar") = NULD(Dtset, i, "smik") * NULD(Dtset, i, "sfiyat")
            Drow.Item("sisktut") = NULD(Dtset, i, "sisktut")
            Drow.Item("skdvtut") = NULD(Dtset, i, "skdvtut")
            Drow.Item("sdovtur") = NULN(Dtset, i, "sdovtur")
            Drow.Item("sdovadi") = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(Dtset, i, "sdovtur"))
            Drow.Item("sdovtut") = NULD(Dtset, i, "sdovtut")
            Drow.Item("sdovkur") = NULD(Dtset, i, "sdovkur")
            ' This is the currency amount with VAT removed, per unit. For example, sdovtut 118,
            ' skdvo 18 and smik 2 give 118 / 1.18 = 100, then 100 / 2 = 50. A zero quantity yields
            ' 0 instead of dividing by zero.
            Drow.Item("sdovtutharic") = If(NULD(Dtset, i, "smik") <> 0, NULD(Dtset, i, "sdovtut") / (1 + NULD(Dtset, i, "skdvo") / 100) / NULD(Dtset, i, "smik"), 0)
            Drow.Item("sdovtutharic") = kurus(Val(Drow.Item("sdovtutharic")), 2)
            Drow.Item("a_indirim") = NULD(Dtset, i, "a_indirim")
            Drow.Item("a_gsisko") = NULD(Dtset, i, "a_gsisko")
            Drow.Item("a_gsiskt") = NULD(Dtset, i, "a_gsiskt")
            Drow.Item("itur") = tur
            Drow.Item("ino") = id
            Drow.Item("tut_kdv") = NULD(Dtset, i, "skdvtut")
            Drow.Item("tut_isk") = NULD(Dtset, i, "sisktut")
            Drow.Item("tut_top") = NULD(Dtset, i, "stutar")

            Drow.Item("otvy") = NULD(Dtset, i, "otvy")
            Drow.Item("otvt") = NULD(Dtset, i, "otvt")
            Drow.Item("oivy") = NULD(Dtset, i, "oivy")
            Drow.Item("oivt") = NULD(Dtset, i, "oivt")

            Drow.Item("per_id") = NULN(Dtset, i, "per_id")
            Drow.Item("per_ad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(Dtset, i, "per_id"))
            Drow.Item("sstur") = Trim(NULA(Dtset, i, "sstur"))
            Drow.Item("a_ambar_adi") = NULA(Dtset, i, "a_ambar_adi")
            Drow.Item("a_ambar_id") = NULN(Dtset, i, "a_ambar_id")
            Drow.Item("a_fatfiyat") = NULD(Dtset, i, "a_fatfiyat")
            Drow.Item("a_otvturu") = NULA(Dtset, i, "a_otvturu")

            ' If the line has its own unit, its stored multiplier, quantity and price are kept.
            ' Otherwise the stock card's unit is used with multiplier 1 and the line's own
            ' quantity and price.
            If Trim(NULA(Dtset, i, "sabirim")) <> "" Then
                Drow.Item("sabirim") = Trim(NULA(Dtset, i, "sabirim"))
                Drow.Item("sbrmcarp") = NULD(Dtset, i, "sbrmcarp")
                Drow.Item("sbrmmik") = NULD(Dtset, i, "sbrmmik")
                Drow.Item("sbrmfiy") = NULD(Dtset, i, "sbrmfiy")

            Else
                Drow.Item("sabirim") = Trim(NULA(Dtset, i, "sbrm"))
                Drow.Item("sbrmcarp") = 1
                Drow.Item("sbrmmik") = NULD(Dtset, i, "smik")
                Drow.Item("sbrmfiy") = NULD(Dtset, i, "sfiyat")

            End If

            ' This is the stored line total per unit. For example, stutar 236 with smik 2 gives
            ' 118, and a zero quantity gives 0.
            Drow.Item("sbrmfykdv") = If(NULD(Dtset, i, "smik") <> 0, NULD(Dtset, i, "stutar") / NULD(Dtset, i, "smik"), 0)
            Drow.Item("a_reftip") = NULA(Dtset, i, "a_reftip")
            Drow.Item("MMSEV") = 0
            Drow.Item("a_selo") = NULN(Dtset, i, "a_selo")
            Drow.Item("a_reftur") = NULA(Dtset, i, "a_reftur")
            Drow.Item("sopsgun") = NULN(Dtset, i, "sopsgun")
            tablo.Rows.Add(Drow)
        Next
        ' The next line number comes after the highest loaded sira. With no rows loaded, eb_sira
        ' becomes 1.
        eb_sira += 1

        FARE(Me, 1)
        XGrid1.DataSource = tablo

        FARE(Me, 0)
        ' An empty slip still gets one blank row to type into.
        If XGrid1.Rows.Count = 0 Then
            XGrid1.GridView1.AddNewRow()
        End If
        ' SW is True only while the loop below sets cell values, and it is set back to False right
        ' after.
        SW = True
        For i = 0 To XGrid1.Rows.Count - 1
            'SIPARIS SEVKIYAT BAGLANTISINI GOSTER
            sql = ""
            ' The order-link lookup uses the form's FTUR.Tag and K_ID.Text together with the row's
            ' sira, not the tur and id parameters.
            sql = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            sql &= " FROM " & KUL.tper & "sipbag"
            sql += " WHERE "
            sql &= " a_fistur  = " & Val(FTUR.Tag) & " and "
            sql &= " a_fisid   = " & Val(K_ID.Text) & " and "
            sql &= " a_fissira = " & XGrid1.X_NULN(i, "sira") & " "
            TEMI = SQL_TABLO(sql, "T", False, False, False)
            ' a_sipdur is "1" when at least one sipbag row matches this line, and "0" otherwise.
            If TEMI.Rows.Count <> 0 Then
                XGrid1.GridView1.SetRowCellValue(i, "a_sipdur", "1")
            Else
                XGrid1.GridView1.SetRowCellValue(i, "a_sipdur", "0")
            End If

            ' A currency id of 0 means the line is in the base amount, so the currency amount
            ' copies stutar and the rate is 1.
            If NULN(XGrid1, i, "sdovtur") = 0 Then
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
                XGrid1.GridView1.SetRowCellValue(i, "sdovtut", XGrid1.X_NULD(i, "stutar"))
                XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)

            Else
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(XGrid1, i, "sdovtur")))
                If NULD(XGrid1, i, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)
                If NULD(XGrid1, i, "sdovtut") = 0 Then XGrid1.GridView1.SetRowCellValue(i, "sdovtut", XGrid1.X_NULD(i, "stutar") / XGrid1.X_NULD(i, "sdovkur"))

            End If
            ' FTUR.Tag values 10 and 12 recalculate with "D". Every other type uses "H".
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                T_KALEM_HESAPLA(i, "D", "")
            Else
                T_KALEM_HESAPLA(i, "H", "")
            End If

        Next
        SW = False
        If XGrid1.Rows.Count = 0 Then
            XGrid1.GridView1.AddNewRow()
        End If
        ' Str puts a leading space before non-negative numbers, so the label text starts with a
        ' space.
        L_SATSAY.Text = Str(XGrid1.Rows.Count)

        FARE(Me, 0)
    End Sub


    ''' <summary>
    ''' Lists the maxid rows whose a_tur is 'SCFAT', sorted by a_adi, and passes a_id and a_adi to
    ''' LCD_doldur for the given combo.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)
        Dim sql As String = ""
        Dim TEMI As New DataTable
        sql = "Select a_gc, a_id, a_kod, a_adi"
        sql &= " From " & KUL.tper & "maxid"
        sql += " Where  a_tur = N'SCFAT'"
        sql += " Order By a_adi"
        TEMI = SQL_TABLO(sql, "T", False, False, False)
        LCD_doldur(TEMI, "a_id", "a_adi", cb)
    End Sub
    ''' <summary>
    ''' Puts every tbl_doviz row, by a_id and a_kod, into the combo through LCD_doldur. No filter or
    ''' order is applied.
    ''' </summary>
    Public Sub dov_doldur(ByRef cb As ComboBox)
        Dim sql As String
        Dim TEMI As New DataTable

        sql = "SELECT a_id, a_kod"
        sql += " FROM tbl_doviz"
        TEMI = SQL_TABLO(sql, "T", False, False, False)

        LCD_doldur(TEMI, "a_id", "a_kod", cb)
    End Sub
    ''' <summary>
    ''' Fills three combos in parallel from faturatur, sorted by name. ComboBox6 starts with a blank
    ''' entry, ComboBox7 with XL_Tumu, and ComboBox8 with "0", and each then receives one entry per
    ''' row. Because of this, the same index in ComboBox6 and ComboBox8 refers to the same record,
    ''' which lets a name position be mapped to its a_id.
    ''' </summary>
    Public Sub faturatur_doldur()
        Dim sql As String = ""
        Dim Dtset As DataTable
        Dim sf As Integer = 0
        sql = "Select a_id, a_kod, a_adi"
        sql &= " From " & KUL.tfrm & "faturatur"
        sql += " Order By a_adi"
        Dtset = SQL_TABLO(sql)


        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
        ComboBox7.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(" ")
        ComboBox8.Items.Add("0")
        If Dtset.Rows.Count > 0 Then
            For sf = 0 To Dtset.Rows.Count - 1
                ComboBox6.Items.Add(NULA(Dtset, sf, "a_adi"))
                ComboBox7.Items.Add(NULA(Dtset, sf, "a_adi"))
                ComboBox8.Items.Add(NULN(Dtset, sf, "a_id"))
            Next
        End If
        ' ComboBox7 starts with the XL_Tumu entry selected.
        ComboBox7.Text = XL_Tumu
    End Sub

End Class
