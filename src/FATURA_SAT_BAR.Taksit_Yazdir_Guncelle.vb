' Extends the invoice form with routines that prepare an installment printout, align line depots
' and copy a line onto its sub-lines. Taksit_Yazdir gathers the selected customer's installment
' schedule, today's installment payment total, today's latest cash receipt number and up to 100
' open balances. It writes these as tbl_gtaktahsil rows under type 73 and the user's code, then
' passes that key pair to sinifmatbu for printing. Depo_Guncelle, after the user confirms, moves
' every line of the current slip to the slip depot and reloads the grid through stok_fisi.
' Tali_Satir_Guncelle copies one line's values onto the lines that point to it by a_refsira,
' scaling the amounts to each child's quantity.
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' YAZDIR receives only Tid and Kid, the same key pair under which this routine deletes and
    ''' then inserts the tbl_gtaktahsil rows.
    ''' </summary>
    Sub Taksit_Yazdir()
        Dim i, Kid As Int64
        Dim rs As New Data.DataTable
        Dim row As Data.DataRow
        Dim sira As Int64 = 0
        Dim sql As String
        Dim rs1, sonra As New Data.DataTable
        Dim sodenen As Double = 0
        Dim sonod As String = ""
        Dim borctar(110) As String
        Dim Tid As Int64
        Kid = Val(KUL.KOD)
        ' Type code 73 must match the literal a_tur = 73 in the DELETE below. If one changes
        ' without the other, earlier rows stay behind.
        Tid = 73

        ' sonra is an in-memory staging copy of the schedule. a_sodenen and isaret are always set
        ' to 0 here, and only its columns read in the insert loop reach the database.
        sonra.Columns.Add("bos", GetType(String))
        sonra.Columns.Add("sira", GetType(String))
        sonra.Columns.Add("a_gun", GetType(Int16))
        sonra.Columns.Add("a_ttarih", GetType(String))
        sonra.Columns.Add("a_borcu", GetType(Double))
        sonra.Columns.Add("a_otarih", GetType(String))
        sonra.Columns.Add("a_odenen", GetType(Double))
        sonra.Columns.Add("a_sodenen", GetType(Double))
        sonra.Columns.Add("a_odetur", GetType(String))
        sonra.Columns.Add("a_kalan", GetType(Double))
        sonra.Columns.Add("a_ack", GetType(String))
        sonra.Columns.Add("a_tur", GetType(Double))
        sonra.Columns.Add("a_id", GetType(Double))
        sonra.Columns.Add("a_sira", GetType(Double))
        sonra.Columns.Add("isaret", GetType(Double))
        sonra.Columns.Add("a_fisno", GetType(Double))

        sql = ""
        sql = ""
        sql = sql + " SELECT a_tur, a_id, a_sira, a_cari, a_tbtarih, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_odetur, a_kalan, a_ack, a_fisno"
        sql = sql + " FROM " & KUL.tper & "takdet"
        sql = sql + " WHERE a_cari = " & Val(TextBox19.Tag) & ""
        ' The window runs from 1 January of last year to 31 December two years ahead. For example,
        ' in 2024 it covers 01.01.2023 to 31.12.2026. Dates are built in dd.mm.yyyy form and
        ' converted by TR2UK for the query.
        sql = sql + " AND a_ttarih Between  N'" & TTAR.TR2UK("01.01." & Now.Year - 1) & "' And N'" & TTAR.TR2UK("31.12." & Now.Year + 2) & "'"
        sql = sql + " ORDER BY a_ttarih"
        rs = SQL_TABLO(sql, "T", False, False, False)

        sonra.Clear()
        ' eb_sira is a class-level counter, reset here and used as the 1-based row number in the
        ' sira column.
        eb_sira = 0
        For i = 0 To rs.Rows.Count - 1
            eb_sira = eb_sira + 1
            row = sonra.NewRow
            row("bos") = ""
            row("sira") = eb_sira
            row("a_gun") = Val(Trim(NULA(rs, i, "a_gun")))
            ' Dates go through KTAR for the staging table and are converted back by TR2UK when
            ' inserted.
            row("a_ttarih") = TTAR.KTAR(Trim(NULA(rs, i, "a_ttarih")))
            row("a_borcu") = Val(Trim(NULA(rs, i, "a_borcu")))
            row("a_otarih") = TTAR.KTAR(Trim(NULA(rs, i, "a_otarih")))
            row("a_odenen") = Val(Trim(NULA(rs, i, "a_odenen")))
            row("a_sodenen") = 0
            row("a_odetur") = Trim(NULA(rs, i, "a_odetur"))
            row("a_kalan") = Val(Trim(NULA(rs, i, "a_kalan")))
            row("a_ack") = Trim(NULA(rs, i, "a_ack"))
            row("a_tur") = Val(Trim(NULA(rs, i, "a_tur")))
            row("a_id") = Val(Trim(NULA(rs, i, "a_id")))
            row("a_sira") = Val(Trim(NULA(rs, i, "a_sira")))
            row("a_fisno") = Val(Trim(NULA(rs, i, "a_fisno")))
            row("isaret") = 0
            sonra.Rows.Add(row)
        Next

        sql = ""
        ' This user's earlier print rows are removed first, so repeated prints do not pile up. The
        ' insert below numbers a_sira from 1 again.
        sql = "DELETE FROM tbl_gtaktahsil"
        sql = sql + " WHERE (a_tur = 73) AND (a_id = " & Val(KUL.KOD) & ")"
        SQL_KOS(sql, False)

        sql = ""
        ' Sums today's payment entries for this customer's installments. takdetode is joined to
        ' takdet on a_tur, a_id and a_sira only to filter by customer. Grouping on a single date
        ' yields at most one row.
        sql = "SELECT " & KUL.tper & "takdetode.a_otarih, SUM(" & KUL.tper & "takdetode.a_odenen) AS Odeme_Top"
        sql = sql + " FROM " & KUL.tper & "takdetode INNER JOIN"
        sql = sql + " " & KUL.tper & "takdet ON " & KUL.tper & "takdetode.a_tur = " & KUL.tper & "takdet.a_tur AND " & KUL.tper & "takdetode.a_id = " & KUL.tper & "takdet.a_id AND "
        sql = sql + " " & KUL.tper & "takdetode.a_sira = " & KUL.tper & "takdet.a_sira"
        sql = sql + " WHERE(" & KUL.tper & "takdet.a_cari = " & Val(TextBox19.Tag) & ")"
        sql = sql + " AND (" & KUL.tper & "takdetode.a_otarih = N'" & TTAR.TR2UK(TTAR.Tarih) & "')"
        sql = sql + " GROUP BY " & KUL.tper & "takdetode.a_otarih"
        sql = sql + " ORDER BY " & KUL.tper & "takdetode.a_otarih"
        rs1 = SQL_TABLO(sql, "TABLO", False, False, False)
        ' sodenen is written into both a_odeme and a_topode of every inserted row.
        sodenen = NULD(rs1, 0, "Odeme_Top")

        sql = ""
        ' Takes the receipt number of the highest-a_id cash entry dated today for this customer
        ' with a_yer TAKSIT, a_yertur 24 and a_tur 23. Only the first row is read.
        sql = "Select a_islemno"
        sql = sql + " FROM " & KUL.tper & "nakitgc"
        sql = sql + " WHERE (a_cari_id = " & Val(TextBox19.Tag) & ") "
        sql = sql + " AND (a_yer = N'TAKSIT') "
        sql = sql + " AND (a_yertur = 24) "
        sql = sql + " AND (a_tarih = N'" & TTAR.TR2UK(TTAR.Tarih) & "') "
        sql = sql + " AND (a_tur = 23)"
        sql = sql + " ORDER BY a_id DESC"
        rs1 = SQL_TABLO(sql, "TABLO", False, False, False)
        sonod = NULA(rs1, 0, "a_islemno")

        ' Slots 1 to 100 map to columns a_t1 to a_t100. Slot 0 is never used.
        For i = 1 To 100
            borctar(i) = ""
        Next

        sql = ""
        ' Unlike the schedule query above, this one takes every open installment regardless of due
        ' date.
        sql = "SELECT a_tur, a_cari, a_ttarih, a_kalan"
        sql = sql + " FROM " & KUL.tper & "takdet"
        sql = sql + " WHERE   (a_cari = " & Val(TextBox19.Tag) & ") AND (a_kalan > 0)"
        sql = sql + " ORDER BY a_ttarih"
        rs1 = SQL_TABLO(sql, "BORC", False, False, False)
        For i = 0 To rs1.Rows.Count - 1
            ' Each slot holds the due date, two spaces, then the remaining amount formatted with
            ' thousands grouping and right-aligned by Yasla. The 101st and later open installments
            ' are dropped.
            If i + 1 <= 100 Then borctar(i + 1) = NULA(rs1, i, "a_ttarih") & "  " & Yasla(Format(NULD(rs1, i, "a_kalan"), "##,###.#0"), "10", "SAG")
        Next

        ' Inserts one row per staged installment, keyed by Tid, Kid and a_sira = i + 1. The header
        ' values and the a_t1 to a_t100 list are repeated identically on every row.
        For i = 0 To sonra.Rows.Count - 1
            sql = ""
            sql = "INSERT INTO tbl_gtaktahsil (a_tur, a_id, a_sira, a_user, a_cid, a_kid, a_fid, a_tarih, "
            sql = sql + " a_eborc, a_odeme, a_tkalan, a_gun, a_ttarih, a_borcu, a_otarih, a_odenen, a_sodenen, "
            sql = sql + " a_odetur, a_kalan, a_ack, a_topode, a_fisno, "
            sql = sql + " a_t1, a_t2, a_t3, a_t4, a_t5, a_t6, a_t7, a_t8, a_t9, a_t10, "
            sql = sql + " a_t11, a_t12, a_t13, a_t14, a_t15, a_t16, a_t17, a_t18, a_t19, a_t20,"
            sql = sql + " a_t21, a_t22, a_t23, a_t24, a_t25, a_t26, a_t27, a_t28, a_t29, a_t30,"
            sql = sql + " a_t31, a_t32, a_t33, a_t34, a_t35, a_t36, a_t37, a_t38, a_t39, a_t40,"
            sql = sql + " a_t41, a_t42, a_t43, a_t44, a_t45, a_t46, a_t47, a_t48, a_t49, a_t50,"
            sql = sql + " a_t51, a_t52, a_t53, a_t54, a_t55, a_t56, a_t57, a_t58, a_t59, a_t60,"
            sql = sql + " a_t61, a_t62, a_t63, a_t64, a_t65, a_t66, a_t67, a_t68, a_t69, a_t70,"
            sql = sql + " a_t71, a_t72, a_t73, a_t74, a_t75, a_t76, a_t77, a_t78, a_t79, a_t80,"
            sql = sql + " a_t81, a_t82, a_t83, a_t84, a_t85, a_t86, a_t87, a_t88, a_t89, a_t90,"
            sql = sql + " a_t91, a_t92, a_t93, a_t94, a_t95, a_t96, a_t97, a_t98, a_t99, a_t100)"
            sql = sql + " Values ( "
            sql = sql + " " & Tid & " ,"
            sql = sql + " " & Kid & " ,"
            sql = sql + " " & i + 1 & " ,"
            sql = sql + " " & Val(KUL.KOD) & " ,"
            sql = sql + " " & Val(TextBox19.Tag) & " ,"
            sql = sql + " " & KUL.ID_KASA & " ,"
            sql = sql + " " & Val(KUL.FIRMA) & " ,"
            sql = sql + " N'" & TTAR.TR2UK(TTAR.Tarih) & "' ,"
            sql = sql + " " & 0 & " ,"
            sql = sql + " " & sodenen & " ,"
            ' a_tkalan is taken from the text shown in Label5, passed through V_SIL before Val.
            sql = sql + " " & Val(V_SIL(Label5.Text)) & " ,"
            sql = sql + " " & NULN(sonra, i, "a_gun") & " ,"
            sql = sql + " N'" & TTAR.TR2UK(NULA(sonra, i, "a_ttarih")) & "' ,"
            sql = sql + " " & NULD(sonra, i, "a_borcu") & " ,"
            sql = sql + " N'" & TTAR.TR2UK(NULA(sonra, i, "a_otarih")) & "' ,"
            sql = sql + " " & NULD(sonra, i, "a_odenen") & " ,"
            sql = sql + " " & NULD(sonra, i, "a_sodenen") & " ,"
            ' Free-text fields double their single quotes so they stay inside the N'...' literal.
            sql = sql + " N'" & Replace(NULA(sonra, i, "a_odetur"), "'", "''") & "' ,"
            sql = sql + " " & NULD(sonra, i, "a_kalan") & " ,"
            sql = sql + " N'" & Replace(NULA(sonra, i, "a_ack"), "'", "''") & "', "
            sql = sql + " " & sodenen & " ,"
            sql = sql + " N'" & Replace(sonod, "'", "''") & "', "
            ' Slots 1 to 99 are each followed by a comma, while slot 100 closes the list without
            ' one.
            For sira = 1 To 99
                sql = sql + " N'" & borctar(sira) & "', "
            Next
            sql = sql + " N'" & borctar(100) & "' "
            sql = sql + " )"
            SQL_KOS(sql, False)
        Next

        Dim Sins As New sinifmatbu

        ' Printing starts only after every staged row has been inserted.
        Sins.YAZDIR(Tid, Kid, "yaz.bat")

    End Sub

    ''' <summary>
    ''' Compares each grid line's depot with the slip depot KUL.ID_DEPO. Lines with depot 0 do not
    ''' count as a difference, yet after confirmation every line, including those, is set to the
    ''' slip depot.
    ''' </summary>
    Sub Depo_Guncelle()
        Dim sql As String
        Dim sat_depo_var As Boolean = False
        Dim SIRA As Int32 = 0
        ' Does nothing while Button7 is disabled.
        If Button7.Enabled = False Then Exit Sub

        If KUL.ID_DEPO <> Nothing Then
            For SIRA = 0 To XGrid1.Rows.Count - 1
                If NULN(XGrid1, SIRA, "a_ambar_id") <> 0 Then
                    If NULN(XGrid1, SIRA, "a_ambar_id") <> KUL.ID_DEPO Then sat_depo_var = True
                End If
            Next

            If sat_depo_var = True Then
                If SORU("Uyarı", Sozlukde_Bul("Fiş Deposu ile Satır Depolarında Fark Var. Satır Depoları Güncellensin mi?", L_LISAN), "HE") = XL_Hayir Then Exit Sub
                For SIRA = 0 To XGrid1.Rows.Count - 1
                    sql = ""
                    sql = "Update " & KUL.tper & "stkcdet"
                    sql = sql + " SET "
                    sql = sql + " a_ambar_id =  " & KUL.ID_DEPO & " "
                    ' Each line is matched by slip type, slip id and the grid's sira column. The
                    ' result of SQL_KOS is not acted on.
                    sql = sql + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & NULN(XGrid1, SIRA, "sira") & ""
                    If SQL_KOS(sql) = True Then
                    End If
                Next

                ' The bound table and the grid rows are both cleared before stok_fisi reloads the
                ' slip. This way the grid shows the depots just written.
                tablo.Rows.Clear()
                XGrid1.GridView1.SelectAll()
                XGrid1.GridView1.DeleteSelectedRows()

                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

            End If
        End If
    End Sub

    ''' <summary>
    ''' Both combo boxes rerun TEKLIF_BUL whenever their selection changes.
    ''' </summary>
    Private Sub ComboBox1x_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1x.SelectedIndexChanged
        TEKLIF_BUL()
    End Sub

    Private Sub ComboBox24_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox24.SelectedIndexChanged
        TEKLIF_BUL()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        GroupBox9.Visible = False
        TextBox9.Focus()
    End Sub

    ''' <summary>
    ''' Treats the line at RowHandle as the parent and rewrites every line whose a_refsira equals
    ''' the parent's sira. Rates, prices, unit, depot, customer and currency are copied from the
    ''' parent, while amounts are scaled to each child's quantity.
    ''' </summary>
    Sub Tali_Satir_Guncelle(ByVal RowHandle As Integer)
        Dim rs, rs1 As New Data.DataTable
        Dim xx As Integer = 0
        Dim MidMiktar, toplammiktar As Double
        Dim TumuSBrmCrp As Double
        Dim T_Iskontosuz, T_Iskontotutari As Double
        Dim T_Kdv_T, T_Dov_T, T_OTV_T As Double
        Dim T_Gis_T As Double
        Dim T_OIV_T As Double
        Dim sql As String = ""


        sql = ""
        sql = "SELECT   a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, "
        sql = sql + " a_ack, a_durum, a_atar, a_perid, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,"
        sql = sql + " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsiskt, a_gsisko, a_refsira"
        sql = sql + " FROM " & KUL.tper & "stkcdet"
        sql = sql + " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & XGrid1.X_NULN(RowHandle, "sira") & ")"
        rs1 = SQL_TABLO(sql, "T", False, False, False)
        ' Stops when the parent's quantity or unit factor is 0, because both are used as divisors
        ' below.
        If NULD(rs1, 0, "a_mik") = 0 OrElse NULD(rs1, 0, "a_sbrmcrp") = 0 Then Exit Sub

        sql = ""
        sql = "SELECT   a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, "
        sql = sql + " a_ack, a_durum, a_atar, a_perid, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh,"
        sql = sql + " a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt, a_gsiskt, a_gsisko, a_refsira"
        sql = sql + " FROM " & KUL.tper & "stkcdet"
        sql = sql + " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_refsira = " & XGrid1.X_NULN(RowHandle, "sira") & ")"
        rs = SQL_TABLO(sql, "T", False, False, False)

        For xx = 0 To rs.Rows.Count - 1
            ' A child's quantity is its unit quantity times the parent's unit factor. For example,
            ' a_sbrmmik 2 with factor 12 gives toplammiktar 24.
            toplammiktar = NULD(rs, xx, "a_sbrmmik") * NULD(rs1, 0, "a_sbrmcrp")

            TumuSBrmCrp = NULD(rs1, 0, "a_sbrmcrp")

            ' Dividing back by the same factor gives the child's own a_sbrmmik again, so 24 / 12 =
            ' 2.
            MidMiktar = toplammiktar / NULD(rs1, 0, "a_sbrmcrp")

            ' Each amount is the parent's per-quantity amount times the child quantity, rounded to
            ' 2 decimals by kurus. For example, parent a_tutar 250 over a_mik 10 with toplammiktar
            ' 24 gives 600.
            T_Iskontotutari = kurus(NULD(rs1, 0, "a_isktut") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)
            T_Iskontosuz = kurus(NULD(rs1, 0, "a_tutar") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)
            T_Kdv_T = kurus(NULD(rs1, 0, "a_kdvtut") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)
            T_Dov_T = kurus(NULD(rs1, 0, "a_dtut") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)
            T_OTV_T = kurus(NULD(rs1, 0, "a_otvtut") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)
            T_OIV_T = kurus(NULD(rs1, 0, "a_oivt") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)
            T_Gis_T = kurus(NULD(rs1, 0, "a_gsiskt") / NULD(rs1, 0, "a_mik") * toplammiktar, 2)

            sql = ""
            sql = "UPDATE "
            sql = sql + " " & KUL.tper & "stkcdet"
            sql = sql + " SET "
            sql = sql + " a_cari_id   = " & NULN(rs1, 0, "a_cari_id") & ", "

            sql = sql + " a_ambar_id  = " & NULN(rs1, 0, "a_ambar_id") & ", "
            sql = sql + " a_otvtut    = " & T_OTV_T & ", "
            sql = sql + " a_oivt      = " & T_OIV_T & ", "

            sql = sql + " a_gsisko  = " & NULD(rs1, 0, "a_gsisko") & ", "
            sql = sql + " a_gsiskt  = " & T_Gis_T & ", "

            sql = sql + " a_brmfiy  = " & NULD(rs1, 0, "a_brmfiy") & ", "
            sql = sql + " a_sbrmfiy = " & NULD(rs1, 0, "a_sbrmfiy") & ", "

            sql = sql + " a_sbrm    = N'" & Replace(NULA(rs1, 0, "a_sbrm"), "'", "''") & "', "
            sql = sql + " a_sbrmcrp = " & NULD(rs1, 0, "a_sbrmcrp") & ", "
            sql = sql + " a_sbrmmik = " & MidMiktar & ", "

            sql = sql + " a_mik     = " & toplammiktar & ", "

            sql = sql + " a_kdv     = " & NULD(rs1, 0, "a_kdv") & ", "
            sql = sql + " a_kdvtut  = " & T_Kdv_T & ", "

            sql = sql + " a_isk     = " & NULD(rs1, 0, "a_isk") & ", "
            sql = sql + " a_isk1    = " & NULD(rs1, 0, "a_isk1") & ", "
            sql = sql + " a_isk2    = " & NULD(rs1, 0, "a_isk2") & ", "
            sql = sql + " a_isk3    = " & NULD(rs1, 0, "a_isk3") & ", "
            sql = sql + " a_isk4    = " & NULD(rs1, 0, "a_isk4") & ", "
            sql = sql + " a_isk5    = " & NULD(rs1, 0, "a_isk5") & ", "
            sql = sql + " a_isktut  = " & T_Iskontotutari & ", "
            sql = sql + " a_tutar   = " & T_Iskontosuz & ", "
            sql = sql + " a_did     = " & NULN(rs1, 0, "a_did") & ", "
            sql = sql + " a_dtut    = " & T_Dov_T & ", "
            sql = sql + " a_dkur    = " & NULD(rs1, 0, "a_dkur") & " "

            ' Only the child line is updated, matched by its own a_sira within the same slip. The
            ' parent row is left unchanged.
            sql = sql + " WHERE  (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ") AND (a_sira = " & NULN(rs, xx, "a_sira") & ")"

            SQL_KOS(sql, False)
        Next
    End Sub
End Class
