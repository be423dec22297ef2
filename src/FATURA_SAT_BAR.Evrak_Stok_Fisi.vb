' Saves and reloads one stock document (stkcmas header, stkcdet lines) for this form, with all
' data moving between form controls, the tablo table, the XGrid1 grid and the database through SQL
' text. EVRAK_EKLE validates the header fields and makes sure the document number is not already
' used for the current type. It then inserts the header under an id from TSAY.MAX_FIS_SCFAT and
' reads the row back to confirm this user owns it, retrying with a new id otherwise. stok_fisi
' rebuilds tablo and the grid from the stored lines of a given type and id, then fixes up each
' grid row for order links and currency and recalculates it. Both rely on form state: FTUR.Tag
' holds the document type, K_ID.Text the id, and stok_fisi's order-link lookup reads those rather
' than its own arguments.
Imports eyaz.eyazdll4
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports MySql.Data.MySqlClient

Partial Public Class FATURA_SAT_BAR
    Inherits Form

    ''' <summary>
    ''' Returns True only when the header row is inserted and confirmed as this user's; every
    ''' validation or insert failure returns False with no row kept.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim SQL As String = ""
        Dim T_EVRAK_NU As New DataTable, ETUR As Long = 0, K_TABLO As New DataTable, SAY As Integer = 0
        EVRAK_EKLE = False
        ' Number, customer (TextBox19.Tag) and depot are checked in this order, and the first
        ' failure warns, focuses where it can and stops.
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "işlem numarası boş olamaz.", "T") : TextBox7.Focus() : Return False
        If Val(TextBox19.Tag) = 0 Then SORU("Uyarı", "Cari hesap hatalı yada eksik", "T") : TextBox19.Focus() : Return False
        If KUL.ID_DEPO = 0 Then SORU("Uyarı", "Depo kodu hatalı yada eksik", "T") : Return False
' This loop repeats while a header with the same type and number exists. Each repeat raises SAY,
' and once SAY passes 100, IslemNoGetir(1) is called on every further round before the number is
' checked again.
DNG:
        SQL = "SELECT a_tur, a_kod"
        SQL = SQL & " FROM " & KUL.tper & "stkcmas"
        ' Doubling single quotes keeps the user's number inside the N'...' literal; the same
        ' replace is applied to every free-text field in the insert.
        SQL = SQL & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "';"
        T_EVRAK_NU = SQL_TABLO(SQL, "T", False, False, False)
        If T_EVRAK_NU.Rows.Count <> 0 Then
            SAY = SAY + 1 : If SAY > 100 Then IslemNoGetir(1)
            GoTo DNG
        End If
' DNG4 is re-entered from the ownership check below, so a retry draws a fresh id but skips the
' number check above.
DNG4:
        ETUR = Val(FTUR.Tag)
        ' The id is drawn per type; K_ID.Tag keeps a copy of the same text.
        K_ID.Text = TSAY.MAX_FIS_SCFAT(ETUR, 1)
        K_ID.Tag = K_ID.Text

        SQL = "" 'stok fisi
        SQL = "INSERT INTO " & KUL.tper & "stkcmas"
        ' The column list and the aliased SELECT values below must stay in the same order, because
        ' INSERT ... SELECT matches them by position, not by alias.
        SQL += " (a_tur, a_id, a_fl_id, a_kod, a_bno, a_ack, a_adresid, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_kdvyuv, a_oivt, a_sube_id, a_did, a_dkur, a_dtut) "
        SQL += " Select "
        SQL += " " & Val(FTUR.Tag) & " as a_tur,"
        SQL += " " & K_ID.Text & " as a_id,"
        SQL += " " & 0 & " as a_fl_id,"
        SQL += " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        SQL += " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_bno,"
        SQL += " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        SQL += " " & 0 & " as a_adresid,"
        SQL += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        SQL += " " & Val(TextBox19.Tag) & " as a_cari_id,"
        SQL += " " & KUL.ID_DEPO & " as a_ambar_id,"
        ' Totals come from the displayed labels rather than being recomputed from the grid. Each
        ' passes through V_SIL and then Val, and Val yields 0 for text with no leading number.
        SQL += " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        SQL += " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        SQL += " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        SQL += " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        SQL += " " & KUL.KOD & " as a_cuser,"
        ' Creation and modification stamps are both set to the same current date and time, and
        ' both users are KUL.KOD.
        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQL += " " & KUL.KOD & " as a_muser,"
        SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQL += " N'" & Now.ToShortTimeString & "' as a_mtime,"
        SQL += " 0 as a_bloke,"
        SQL += " 0 as a_kesin,"
        SQL += " N'" & Replace(TextBox15.Text, "'", "''") & "' as a_fcari,"
        SQL += " N'" & Replace(TextBox16.Text, "'", "''") & "' as a_fadres1,"
        SQL += " N'" & Replace(TextBox17.Text, "'", "''") & "' as a_fadres2,"
        SQL += " N'" & Replace(TextBox18.Text, "'", "''") & "' as a_fvno,"
        SQL += " N'" & Replace(TextBox21.Text, "'", "''") & "' as a_fvda,"
        SQL += " 'A' as a_ka,"
        ' Dispatch number, due date and dispatch date are not read from their own fields; the
        ' number is 0 and both dates reuse the document date in TextBox5.
        SQL += " N'" & 0 & "' as a_irsaliye,"
        SQL += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_irsaliyetar,"
        SQL += " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_vadetarihi,"
        SQL += " " & 0 & " as a_fattur,"
        SQL += " " & 0 & " as a_katur,"
        SQL += " " & 0 & " as a_kayer,"
        SQL += " " & 0 & " as a_taksay,"
        SQL += " " & 0 & " as a_dkatur,"
        SQL += " " & 0 & " as a_dkayer,"
        SQL += " " & 0 & " as a_dtaksay,"
        SQL += " " & 0 & " as a_harpuan,"
        SQL += " " & Val(V_SIL(KDVT_OR.Text)) & " as a_kdvtevora,"
        SQL += " " & Val(V_SIL(KDVT_TUT.Text)) & " as a_kdvtevtut,"
        SQL += " " & Val(V_SIL(Label51.Text)) & " as a_otvtop,"
        SQL += " " & Val(V_SIL(KDVT_YUV.Text)) & " as a_kdvyuv,"
        SQL += " " & Val(V_SIL(Label76.Text)) & " as a_oivt,"
        ' A branch value of 0 is stored as SQL NULL rather than 0.
        If KUL.ID_SUBE = 0 Then
            SQL += "  Null As a_sube_id, "
        Else
            SQL += "  " & KUL.ID_SUBE & " as a_sube_id, "
        End If
        SQL += " " & Val(ComboBox23.SelectedValue) & " as a_did,"
        ' The value from Tsayi1.D_Deger() is concatenated without quotes, so its text must already
        ' be a valid SQL number.
        SQL += " " & Tsayi1.D_Deger() & " as a_dkur,"
        SQL += " " & Val(V_SIL(Label92.Text)) & " as a_dtut;"
        ' If SQL_KOS reports failure, the function returns False without reading anything back.
        If SQL_KOS(SQL) Then
            SQL = ""
            SQL = "SELECT a_tur, a_id, a_cuser"
            SQL = SQL & " FROM " & KUL.tper & "stkcmas"
            SQL = SQL & " WHERE "
            SQL = SQL & "      a_tur = " & Val(FTUR.Tag) & ""
            SQL = SQL & " AND  a_id  = " & Val(K_ID.Text) & ""
            ' This read goes through SQL_TABLO_2005 on B_SQL, not through SQL_TABLO as the number
            ' check does.
            K_TABLO = SQL_TABLO_2005(B_SQL, SQL, "T", False, False, False, False)

            ' The row is read back after the insert. If its a_cuser is not this user, another user
            ' saved the same a_tur/a_id first, so this user's row is deleted and control returns to
            ' DNG4 to draw a new id and insert again.
            If NULN(K_TABLO, 0, "a_cuser") <> Val(KUL.KOD) Then
                ' The delete also matches a_cuser and a_kod, so it can only remove the row this
                ' call inserted, never the other user's row with the same id.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkcmas WHERE a_tur = @TUR AND a_id = @ID AND a_cuser = @KUL AND a_kod = @KOD",
                    "@TUR", CLng(Val(FTUR.Tag)), "@ID", CLng(Val(K_ID.Text)), "@KUL", CLng(Val(KUL.KOD)), "@KOD", TextBox7.Text)
                GoTo DNG4
            Else
                ' On success the form is marked with X_ESKI_KAYIT in red, the document is locked
                ' through Belge_Kilitle, and the number field becomes read-only so it cannot
                ' change after saving.
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                EVRAK_EKLE = True : Belge_Kilitle("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
                TextBox7.ReadOnly = True
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads the lines of document (tur, id) into tablo and XGrid1. FTUR.Tag and K_ID.Text must
    ''' already name the same document, because the order-link lookup below reads them.
    ''' </summary>
    Sub stok_fisi(tur As Long, id As Long)
        Dim sql As String = ""
        Dim kayit As New DataTable, kayitlar As New DataSet, dr As DataRow
        Dim sayac As Integer = 0
        Dim cTABLO As New DataTable

        ' Both the backing table and the grid rows are cleared first, so lines from the previous
        ' document never mix with the new ones.
        tablo.Rows.Clear()
        XGrid1.GridView1.SelectAll() : XGrid1.GridView1.DeleteSelectedRows()

        ' irsaliye_bagla runs before the lines are read.
        irsaliye_bagla(tur, id)

        sql = ""
        sql = "SELECT "
        sql += " " & KUL.tper & "stkcdet.a_tur, "
        sql += " " & KUL.tper & "stkcdet.a_id, "
        sql += " " & KUL.tper & "stkcdet.a_sira As sira, "
        sql += " " & KUL.tper & "stkcdet.a_sirano As sirano, "
        sql += " " & KUL.tper & "stkcdet.a_stok_id as sid, "
        sql += " " & KUL.tper & "stkcdet.a_mik as smik, "
        sql += " " & KUL.tper & "stkcdet.a_brmfiy as sfiyat, "
        sql += " " & KUL.tper & "stkcdet.a_kdv as skdvo, "
        sql += " " & KUL.tper & "stkcdet.a_kdvtut as skdvtut, "
        sql += " " & KUL.tper & "stkcdet.a_isk as sisko, "
        sql += " " & KUL.tper & "stkcdet.a_isk1 as sisko1, "
        sql += " " & KUL.tper & "stkcdet.a_isk2 as sisko2, "
        sql += " " & KUL.tper & "stkcdet.a_isk3 as sisko3, "
        sql += " " & KUL.tper & "stkcdet.a_isk4 as sisko4, "
        sql += " " & KUL.tper & "stkcdet.a_isk5 as sisko5, "
        sql += " " & KUL.tper & "stkcdet.a_isktut as sisktut, "
        sql += " " & KUL.tper & "stkcdet.a_tutar as stutar, "
        sql += " " & KUL.tper & "stkcdet.a_otv as otvy, "
        sql += " " & KUL.tper & "stkcdet.a_otvtut as otvt, "
        sql += " " & KUL.tper & "stkcdet.a_perid as per_id, "
        sql += " " & KUL.tper & "stkcdet.a_ack as sack, "
        sql += " " & KUL.tper & "stkcdet.a_sbrm as sabirim, "
        sql += " " & KUL.tper & "stkcdet.a_sbrmcrp as sbrmcarp, "
        sql += " " & KUL.tper & "stkcdet.a_sbrmmik as sbrmmik, "
        sql += " " & KUL.tper & "stkcdet.a_sbrmfiy as sbrmfiy, "
        sql += " " & KUL.tper & "stkcdet.a_did as sdovtur, "
        sql += " " & KUL.tper & "stkcdet.a_dtut as sdovtut, "
        sql += " " & KUL.tper & "stkcdet.a_dkur as sdovkur, "
        sql += " " & KUL.tfrm & "stok.a_kod as skod, "
        sql += " " & KUL.tfrm & "stok.a_adi as sadi, "
        sql += " " & KUL.tfrm & "stok.a_birim as sbrm, "
        sql += " " & KUL.tfrm & "stok.a_tur as sstur, "
        sql += " " & KUL.tfrm & "stok.a_opsgun as sopsgun, "
        sql += " " & KUL.tper & "stkcdet.a_oivy as oivy, "
        sql += " " & KUL.tper & "stkcdet.a_oivt as oivt, "
        sql += " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        sql += " " & KUL.tper & "stkcdet.a_ambar_id, "
        sql += " " & KUL.tper & "stkcdet.a_indirim, "
        sql += " " & KUL.tper & "stkcdet.a_gsisko, "
        sql += " " & KUL.tper & "stkcdet.a_gsiskt, "
        sql += " '' As sdovadi ,"
        sql += " '' As a_sipdur ,"
        sql += " 0.00 As sdovtutharic, "
        sql += " " & KUL.tper & "stkcdet.a_fatfiyat, "
        sql += " " & KUL.tfrm & "stok.a_reftip, "
        sql += " 0 As MMSEV ,"
        sql += " " & KUL.tfrm & "stok.a_selo, "
        sql += " " & KUL.tfrm & "otv.a_tur AS a_otvturu"
        sql += " FROM  "
        ' stkcdet drives the joins: the right outer joins keep every line even when its stock or
        ' special-tax row is missing, and those columns then come back null. The warehouse is
        ' left-joined.
        sql += " " & KUL.tfrm & "otv RIGHT OUTER JOIN"
        sql += " " & KUL.tfrm & "stok ON " & KUL.tfrm & "otv.a_id = " & KUL.tfrm & "stok.a_otvid RIGHT OUTER JOIN"
        sql += " " & KUL.tper & "stkcdet LEFT OUTER JOIN"
        sql += " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkcdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id ON " & KUL.tfrm & "stok.a_id = " & KUL.tper & "stkcdet.a_stok_id"
        sql += " WHERE "
        sql += " " & KUL.tper & "stkcdet.a_tur = " & tur & " AND "
        sql += " " & KUL.tper & "stkcdet.a_id = " & id & " AND "
        ' Only lines with no a_refsira are loaded.
        sql += " " & KUL.tper & "stkcdet.a_refsira IS NULL "
        sql += " ORDER BY " & KUL.tper & "stkcdet.a_sirano"
        FARE(Me, 1)
        kayit = SQL_TABLO(sql, "T", False, False, False)
        ' eb_sira tracks the highest sira seen; after the loop it is raised by one, so with sira
        ' 1, 2 and 5 the next new line gets 6.
        Dim say As Long = 0 : eb_sira = 0
        For sayac = 0 To kayit.Rows.Count - 1
            say = say + 1
            If eb_sira < NULN(kayit, sayac, "sira") Then eb_sira = NULN(kayit, sayac, "sira")

            dr = tablo.NewRow
            dr("a_tur") = NULN(kayit, sayac, "a_tur")
            dr("a_id") = NULN(kayit, sayac, "a_id")
            dr("bos") = ""
            dr("sira") = Trim(NULA(kayit, sayac, "sira"))
            dr("sirano") = NULN(kayit, sayac, "sirano")
            dr("sid") = Trim(NULA(kayit, sayac, "sid"))
            dr("skod") = Trim(NULA(kayit, sayac, "skod"))
            dr("sadi") = Trim(NULA(kayit, sayac, "sadi"))
            dr("smik") = NULD(kayit, sayac, "smik")
            dr("sbrm") = Trim(NULA(kayit, sayac, "sbrm"))
            dr("sfiyat") = NULD(kayit, sayac, "sfiyat")
            dr("skdvo") = NULD(kayit, sayac, "skdvo")
            dr("sisko") = NULD(kayit, sayac, "sisko")
            dr("sisko1") = NULD(kayit, sayac, "sisko1")
            dr("sisko2") = NULD(kayit, sayac, "sisko2")
            dr("sisko3") = NULD(kayit, sayac, "sisko3")
            dr("sisko4") = NULD(kayit, sayac, "sisko4")
            dr("sisko5") = NULD(kayit, sayac, "sisko5")
            dr("sack") = NULA(kayit, sayac, "sack")
            ' The grid amount is recomputed as quantity × unit price (3 × 10 = 30), while tut_top
            ' keeps the stored a_tutar.
            dr("stutar") = NULD(kayit, sayac, "smik") * NULD(kayit, sayac, "sfiyat")
            dr("sisktut") = NULD(kayit, sayac, "sisktut")
            dr("skdvtut") = NULD(kayit, sayac, "skdvtut")
            dr("sdovtur") = NULN(kayit, sayac, "sdovtur")
            dr("sdovadi") = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(kayit, sayac, "sdovtur"))
            dr("sdovtut") = NULD(kayit, sayac, "sdovtut")
            dr("sdovkur") = NULD(kayit, sayac, "sdovkur")
            ' The unit foreign amount without VAT is sdovtut / (1 + VAT% / 100) / quantity; for
            ' 118, 18 and 2 that is 118 / 1.18 / 2 = 50. A zero quantity gives 0 instead of
            ' dividing.
            dr("sdovtutharic") = If(NULD(kayit, sayac, "smik") <> 0, NULD(kayit, sayac, "sdovtut") / (1 + NULD(kayit, sayac, "skdvo") / 100) / NULD(kayit, sayac, "smik"), 0)
            dr("sdovtutharic") = kurus(Val(dr("sdovtutharic")), 2)

            dr("a_indirim") = NULD(kayit, sayac, "a_indirim")
            dr("a_gsisko") = NULD(kayit, sayac, "a_gsisko")
            dr("a_gsiskt") = NULD(kayit, sayac, "a_gsiskt")
            dr("itur") = tur
            dr("ino") = id
            dr("tut_kdv") = NULD(kayit, sayac, "skdvtut")
            dr("tut_isk") = NULD(kayit, sayac, "sisktut")
            dr("tut_top") = NULD(kayit, sayac, "stutar")
            dr("otvy") = NULD(kayit, sayac, "otvy")
            dr("otvt") = NULD(kayit, sayac, "otvt")
            dr("oivy") = NULD(kayit, sayac, "oivy")
            dr("oivt") = NULD(kayit, sayac, "oivt")
            dr("per_id") = NULN(kayit, sayac, "per_id")
            dr("per_ad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(kayit, sayac, "per_id"))
            dr("sstur") = Trim(NULA(kayit, sayac, "sstur"))
            dr("a_ambar_adi") = NULA(kayit, sayac, "a_ambar_adi")
            dr("a_ambar_id") = NULN(kayit, sayac, "a_ambar_id")
            dr("a_fatfiyat") = NULD(kayit, sayac, "a_fatfiyat")
            dr("a_otvturu") = NULA(kayit, sayac, "a_otvturu")
            ' With no secondary unit stored, the line falls back to the stock's own unit with
            ' factor 1, and quantity and price are copied unchanged.
            If Trim(NULA(kayit, sayac, "sabirim")) <> "" Then
                dr("sabirim") = Trim(NULA(kayit, sayac, "sabirim"))
                dr("sbrmcarp") = NULD(kayit, sayac, "sbrmcarp")
                dr("sbrmmik") = NULD(kayit, sayac, "sbrmmik")
                dr("sbrmfiy") = NULD(kayit, sayac, "sbrmfiy")
            Else
                dr("sabirim") = Trim(NULA(kayit, sayac, "sbrm"))
                dr("sbrmcarp") = 1
                dr("sbrmmik") = NULD(kayit, sayac, "smik")
                dr("sbrmfiy") = NULD(kayit, sayac, "sfiyat")
            End If

            ' This per-unit amount divides the stored a_tutar, not the recomputed stutar, by
            ' quantity; 59 over 2 gives 29.5, and a zero quantity gives 0.
            dr("sbrmfykdv") = If(NULD(kayit, sayac, "smik") <> 0, NULD(kayit, sayac, "stutar") / NULD(kayit, sayac, "smik"), 0)
            dr("a_reftip") = NULA(kayit, sayac, "a_reftip")
            dr("MMSEV") = 0

            dr("a_selo") = NULN(kayit, sayac, "a_selo")
            dr("sopsgun") = NULN(kayit, sayac, "sopsgun")
            tablo.Rows.Add(dr)
        Next

        eb_sira = eb_sira + 1
        FARE(Me, 1)
        XGrid1.DataSource = tablo
        FARE(Me, 0)
        ' An empty document still gets one blank row for entry.
        If XGrid1.Rows.Count = 0 Then XGrid1.GridView1.AddNewRow()
        ' SW is True only while the rows are adjusted and recalculated below, and is reset to
        ' False after the loop.
        SW = True
        For sayac = 0 To XGrid1.Rows.Count - 1
            sql = ""
            sql = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
            sql = sql & " FROM " & KUL.tper & "sipbag"
            sql = sql & " WHERE "
            sql = sql & " a_fistur  = " & Val(FTUR.Tag) & " and "
            sql = sql & " a_fisid   = " & Val(K_ID.Text) & " and "
            ' A line counts as order-linked when sipbag has a row for this document and its sira.
            ' a_sipdur is then "1", otherwise "0".
            sql = sql & " a_fissira = " & XGrid1.X_NULN(sayac, "sira") & " "
            cTABLO = SQL_TABLO(sql, "T", False, False, False)
            If cTABLO.Rows.Count <> 0 Then
                XGrid1.GridView1.SetRowCellValue(sayac, "a_sipdur", "1")
            Else
                XGrid1.GridView1.SetRowCellValue(sayac, "a_sipdur", "0")
            End If

            ' A line with currency 0 uses the code for id 0, a rate of 1 and the local amount as
            ' its foreign amount.
            If NULN(XGrid1, sayac, "sdovtur") = 0 Then
                XGrid1.GridView1.SetRowCellValue(sayac, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
                XGrid1.GridView1.SetRowCellValue(sayac, "sdovtut", XGrid1.X_NULD(sayac, "stutar"))
                XGrid1.GridView1.SetRowCellValue(sayac, "sdovkur", 1)
            Else
                XGrid1.GridView1.SetRowCellValue(sayac, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(XGrid1, sayac, "sdovtur")))
                ' A zero rate is replaced by 1 before the division on the next line, so it never
                ' divides by zero. A missing foreign amount becomes amount / rate, so 300 at rate
                ' 30 gives 10.
                If NULD(XGrid1, sayac, "sdovkur") = 0 Then XGrid1.GridView1.SetRowCellValue(sayac, "sdovkur", 1)
                If NULD(XGrid1, sayac, "sdovtut") = 0 Then XGrid1.GridView1.SetRowCellValue(sayac, "sdovtut", XGrid1.X_NULD(sayac, "stutar") / XGrid1.X_NULD(sayac, "sdovkur"))
            End If

            ' Types 10 and 12 recalculate each line with mode "D"; every other type uses "H".
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                T_KALEM_HESAPLA(sayac, "D", "")
            Else
                T_KALEM_HESAPLA(sayac, "H", "")
            End If
        Next

        SW = False
        ' The count shown in L_SATSAY includes the blank row added when the grid is empty.
        If XGrid1.Rows.Count = 0 Then XGrid1.GridView1.AddNewRow()
        L_SATSAY.Text = Str(XGrid1.Rows.Count)
        FARE(Me, 0)
    End Sub
End Class
