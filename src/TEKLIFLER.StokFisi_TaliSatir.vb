' Loads the top-level lines of a quotation (Teklifdet rows) into XGrid1, and pushes a parent
' line's stored values down into its sub-lines. A sub-line is a row whose a_refsira holds the
' a_sira of its parent line. stok_fisi queries and shows only lines with a null a_refsira.
' Tali_Satir_Guncelle reads the parent back from the database, not from the grid, so the parent
' row must already be saved before it is called. Both build SQL text by prefixing table names with
' eyaz.KUL.tfrm.
Imports DevExpress.XtraEditors
Imports EYAZ
Imports System.Data.SqlClient

Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites every sub-line of the grid row at RowHandle from its parent's stored values. The
    ''' parent is found by a_tur = FTUR.Tag, a_id = K_ID.Text and the row's "sira" value.
    ''' </summary>
    Sub Tali_Satir_Guncelle(ByVal RowHandle As Integer)

        Dim a As String = ""
        Dim tb As New DataTable
        Dim tbI As New DataTable
        Dim i As Integer = 0
        Dim mik As Double = 0
        Dim yenimik As Double = 0
        Dim yenicrp As Double = 0
        Dim yeniisktut As Double = 0
        Dim yenitutar As Double = 0
        Dim yenikdvtut As Double = 0
        Dim yenidtut As Double = 0
        Dim yenigsiskt As Double = 0

        a = ""
        a = "SELECT   a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_maladi, a_kapamik, "
        a += " a_durum, a_did, a_dtut, a_dkur, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_indirim, a_refsira"
        a += " FROM  " & eyaz.KUL.tfrm & "Teklifdet"
        a += " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & XGrid1.X_NULN(RowHandle, "sira") & ")"
        tbI = SQL_TABLO(a, , False)
        ' Both values are divisors below, so a zero quantity or multiplier stops the method before
        ' any sub-line is touched.
        If NULD(tbI, 0, "a_mik") = 0 OrElse NULD(tbI, 0, "a_sbrmcrp") = 0 Then Exit Sub


        a = ""
        a = "SELECT   a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_maladi, a_kapamik, "
        a += " a_durum, a_did, a_dtut, a_dkur, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_gsisko, a_gsiskt, a_indirim, a_refsira"
        a += " FROM  " & eyaz.KUL.tfrm & "Teklifdet"
        ' Same query with a_refsira instead of a_sira, so it returns the sub-lines of the parent
        ' read above. With no sub-lines the loop below does nothing.
        a += " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_refsira = " & XGrid1.X_NULN(RowHandle, "sira") & ")"
        tb = SQL_TABLO(a, , False)

        For i = 0 To tb.Rows.Count - 1

            ' The sub-line keeps its own unit quantity, and its base quantity is recomputed with
            ' the parent's multiplier. Example: child a_sbrmmik 2 and parent a_sbrmcrp 12 give
            ' yenimik 24, and mik is back to 2.
            yenimik = NULD(tb, i, "a_sbrmmik") * NULD(tbI, 0, "a_sbrmcrp")
            yenicrp = NULD(tbI, 0, "a_sbrmcrp")
            mik = yenimik / NULD(tbI, 0, "a_sbrmcrp")

            ' Each amount is prorated from the parent's amount per base unit, then rounded to 2
            ' places by kurus. Example: parent a_tutar 250 over a_mik 10, times yenimik 24, gives
            ' yenitutar 600.
            yeniisktut = kurus(NULD(tbI, 0, "a_isktut") / NULD(tbI, 0, "a_mik") * yenimik, 2)
            yenitutar = kurus(NULD(tbI, 0, "a_tutar") / NULD(tbI, 0, "a_mik") * yenimik, 2)
            yenikdvtut = kurus(NULD(tbI, 0, "a_kdvtut") / NULD(tbI, 0, "a_mik") * yenimik, 2)
            yenidtut = kurus(NULD(tbI, 0, "a_dtut") / NULD(tbI, 0, "a_mik") * yenimik, 2)
            yenigsiskt = kurus(NULD(tbI, 0, "a_gsiskt") / NULD(tbI, 0, "a_mik") * yenimik, 2)

            a = ""
            a = "UPDATE "
            a += " " & eyaz.KUL.tfrm & "Teklifdet"
            a += " SET "
            ' Customer, warehouse, rates, unit name and prices are copied unchanged from the
            ' parent. Only quantities and amounts come from the per-row computation.
            a += " a_cari_id   = " & NULN(tbI, 0, "a_cari_id") & ", "
            a += " a_ambar_id  = " & NULN(tbI, 0, "a_ambar_id") & ", "
            a += " a_gsisko  = " & NULD(tbI, 0, "a_gsisko") & ", "
            a += " a_gsiskt  = " & yenigsiskt & ", "
            a += " a_brmfiy  = " & NULD(tbI, 0, "a_brmfiy") & ", "
            a += " a_sbrmfiy = " & NULD(tbI, 0, "a_sbrmfiy") & ", "
            ' Single quotes in the unit name are doubled so the N'...' literal stays intact.
            a += " a_sbrm    = N'" & Replace(NULA(tbI, 0, "a_sbrm"), "'", "''") & "', "
            a += " a_sbrmcrp = " & NULD(tbI, 0, "a_sbrmcrp") & ", "
            a += " a_sbrmmik = " & mik & ", "

            a += " a_mik     = " & yenimik & ", "
            a += " a_kdv     = " & NULD(tbI, 0, "a_kdv") & ", "
            a += " a_kdvtut  = " & yenikdvtut & ", "
            a += " a_isk     = " & NULD(tbI, 0, "a_isk") & ", "
            a += " a_isktut  = " & yeniisktut & ", "
            a += " a_dtut    = " & yenidtut & ", "
            a += " a_tutar   = " & yenitutar & " "
            ' Each UPDATE targets one sub-line by its own a_sira, within the same a_tur and a_id
            ' as the parent.
            a += " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULN(tb, i, "a_sira") & ")"
            SQL_KOS(a)
        Next

    End Sub
    ''' <summary>
    ''' Fills XGrid1 with the top-level lines of the quotation identified by tur and id, then
    ''' recomputes totals and makes sure at least one row exists.
    ''' </summary>
    Sub stok_fisi(ByVal tur As Long, ByVal id As Long)

        Dim a As String = ""
        Dim tb As New DataTable
        Dim miktar As Long = 0
        Dim kalan As Long = 0

        a = ""

        a = "SELECT "

        ' Constant columns such as bos, sidnew and S give the grid fixed fields that no table
        ' supplies.
        a &= " '' As bos , "


        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_tur, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_id, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_sira as sira, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_sirano as sirano, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_stok_id as sid, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_mik as smik, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_kapamik as skar, "
        ' Remaining quantity is computed in SQL as ordered quantity minus a_kapamik, so it never
        ' needs to be stored.
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_mik - " & eyaz.KUL.tfrm & "Teklifdet.a_kapamik as skalan, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_brmfiy as sfiyat, "

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_kdv as skdvo, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_kdvtut as skdvtut, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isk as sisko, "

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isk1 as sisko1, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isk2 as sisko2, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isk3 as sisko3, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isk4 as sisko4, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isk5 as sisko5, "

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isktut as sisktut, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_tutar as stutar, "

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_kdvtut as tut_kdv, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_isktut as tut_isk, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_tutar as tut_top, "

        ' The amount excluding VAT is derived as a_tutar minus a_kdvtut.
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_tutar  - " & eyaz.KUL.tfrm & "Teklifdet.a_kdvtut as a_kdvsiztut, "


        a &= " 0 As sidnew , "
        a &= " '' As S , "
        a &= " '' As bos , "


        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_ack as sack, "
        a &= " " & eyaz.KUL.tfrm & "stok.a_kod as skod, "
        a &= " " & eyaz.KUL.tfrm & "stok.a_adi as sadi, "
        a &= " " & eyaz.KUL.tfrm & "stok.a_birim as sbrm, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_sbrm as sabirim, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_sbrmcrp as sbrmcarp, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_sbrmmik as sbrmmik, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_sbrmfiy as sbrmfiy, "

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_indirim, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_gsisko, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_gsiskt, "

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_did as sdovtur, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_dkur as sdovkur, "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_dtut as sdovtut, "
        a &= "   tbl_doviz.a_kod as sdovadi , "
        ' Unit price expressed in the line's currency, found by dividing by the stored exchange
        ' rate a_dkur.
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_brmfiy / " & eyaz.KUL.tfrm & "Teklifdet.a_dkur as sdovtutharic,"

        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_grpid as tekgrupid, "
        a &= " " & eyaz.KUL.tfrm & "teklifgrup.a_adi as tekgrupadi,"
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_pozno as pozkod,"
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_perid as perid , "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_reftur, "
        a &= " " & eyaz.KUL.tfrm & "stok.a_reftip,  "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_kapsam "


        ' Left joins keep lines that have no matching stock, currency or group record, and those
        ' joined columns come back NULL.
        a &= " FROM " & eyaz.KUL.tfrm & "Teklifdet LEFT JOIN"
        a &= " " & eyaz.KUL.tfrm & "stok ON " & eyaz.KUL.tfrm & "Teklifdet.a_stok_id = " & eyaz.KUL.tfrm & "stok.a_id LEFT OUTER JOIN"
        a &= " tbl_doviz ON " & eyaz.KUL.tfrm & "Teklifdet.a_did = tbl_doviz.a_id LEFT OUTER JOIN"
        a &= " " & eyaz.KUL.tfrm & "teklifgrup  ON " & eyaz.KUL.tfrm & "Teklifdet.a_grpid =" & eyaz.KUL.tfrm & "teklifgrup.a_id"

        a &= " WHERE "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_tur = " & tur & " AND "
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_id = " & id & " AND "
        ' Sub-lines are left out here, so only parent lines appear in the grid.
        a &= " " & eyaz.KUL.tfrm & "Teklifdet.a_refsira IS NULL "


        ' Rows are ordered by a_sirano, the display order, rather than by a_sira, the key used by
        ' Tali_Satir_Guncelle.
        a &= " ORDER BY " & eyaz.KUL.tfrm & "Teklifdet.a_sirano  "

        ' FARE(Me, 1) and FARE(Me, 0) bracket the query and binding.
        FARE(Me, 1)

        tb = SQL_TABLO(a, , True, True, True)
        XGrid1.DataSource = tb
        FARE(Me, 0)
        ' toplam_bul runs after binding so it sees the newly loaded rows.
        toplam_bul()

        ' An empty result gets one blank new row, so the grid is never left with zero rows to
        ' edit.
        If XGrid1.Rows.Count = 0 Then
            XGrid1.GridView1.AddNewRow()
        End If
    End Sub

End Class
