' Rebuilds the faturakapat table, which links invoices to their cash and bank payment records.
' Reads go through SQL_TABLO and writes through SQL_KOS, all as SQL text. Control runs straight
' through: two cleanup passes, then BANKA_VISA_TAHSILAT, then a bulk flag update, then one loop
' over the stkhmas rows still flagged 'K'. Inside the loop, an invoice's a_gc and a_katur choose
' which nakitgc a_tur values are looked up. The first row found feeds the inserted link, and the
' related nakitgc rows are then repointed to it. The string s and the tables FTbl and FTbl1 are
' reused by every step, while progress goes to pb1 and TLOG and result messages go to TextBox1.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class A_BAKIM_H
    Inherits Form

    '---------------------------------------------------------------------------------------------------------
    Public Sub Fatura_TahOde_Evrak_Baglantiları()
        ' Rebuilds invoice payment links in four steps. First it deletes faturakapat rows whose
        ' invoice or payment record is gone, then it runs BANKA_VISA_TAHSILAT. Next it marks
        ' stkcmas and stkgmas documents with a_kesin = 0 as 'A'. Last, for each stkhmas row still
        ' 'K', it inserts one faturakapat link, repoints the matching nakitgc records and marks
        ' the invoice 'A'.
        Dim s As String = ""

        ' FTbl holds the primary nakitgc record for the current invoice. Only its row 0 is read,
        ' by the insert and by every repointing update in that branch.
        Dim FTbl As New DataTable
        ' FTbl1 is reused three ways: by both orphan scans, then inside the loop for each
        ' secondary nakitgc lookup. Each assignment replaces whatever it held before.
        Dim FTbl1 As New DataTable
        Dim FTbl2 As New DataTable
        Dim SORTbl As New DataTable
        Dim sqlTbl As New DataTable
        Dim i As Integer = 0
        Dim i1 As Integer = 0
        Dim k As Integer = 0
        Dim uzunluk As String = ""
        Dim evrak As String = ""
        Dim tur_q As Integer = 0
        Dim id_q As Integer = 0
        ' tur_k and id_k carry the current stkhmas invoice key. They are used as the nakitgc
        ' a_yertur/a_yerid filter, as a_ftur/a_fid of the new link, and in the final a_ka updates.
        Dim tur_k As Integer = 0
        Dim id_k As Integer = 0
        ' ktip_s takes the text of a_gc. Only the exact values "C" and "G" lead to a branch.
        Dim ktip_s As String = ""
        Dim ktur As Integer = 0
        Dim ktaksay As Integer = 0
        ' LOOP_MAX starts as the stkhmas row count and is later limited for the progress bar. It
        ' is a Long so the comparison against the cap works for any row count.
        Dim LOOP_MAX As Long = 0
        Dim say As Long = 0
        LOOP_MAX = 0

        ' The bar is reset to 0 before any work starts. It is reset again only on the normal
        ' finish at the end of the method.
        N_Value(pb1, 0)

        s = ""
        ' Only links with a_ftur 10 are checked against stkcmas here. The LEFT JOIN with IS NULL
        ' keeps the links whose invoice row no longer exists.
        s += "SELECT faturakapat.a_ftur, faturakapat.a_fid, faturakapat.a_sira, faturakapat.a_etur, faturakapat.a_eid, faturakapat.a_refid, faturakapat.a_tarih, faturakapat.a_ack, "
        s += " faturakapat.a_tutar, stkcmas.a_tur AS F_TUR, stkcmas.a_id AS F_ID"
        s += " FROM "
        ' Every table name is built as KUL.tper followed by the table name. All statements in this
        ' method use that same prefix, so they act on one set of tables.
        s += " " & eyaz.eyazdll4.KUL.tper & "faturakapat AS faturakapat LEFT OUTER JOIN"
        s += " " & eyaz.eyazdll4.KUL.tper & "stkcmas AS stkcmas ON faturakapat.a_ftur = stkcmas.a_tur AND faturakapat.a_fid = stkcmas.a_id"
        s += " WHERE (faturakapat.a_ftur = 10) AND (stkcmas.a_tur IS NULL)"
        ' The query result is loaded into a DataTable before any delete runs. The loop below
        ' therefore walks a fixed list and is not affected by the rows it removes.
        FTbl1 = SQL_TABLO(s, "T", False, False, False)
        '
        For i = 0 To FTbl1.Rows.Count - 1
            s = ""
            s = "DELETE "
            s = s & " FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
            ' (a_ftur, a_fid, a_sira) is the key, so each delete removes only the one orphaned
            ' link row.
            s = s & " WHERE (a_ftur = " & eyaz.eyazdll4.NULN(FTbl1, i, "a_ftur") & ") AND (a_fid = " & eyaz.eyazdll4.NULN(FTbl1, i, "a_fid") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(FTbl1, i, "a_sira") & ")"
            ' Each orphaned link is deleted with its own statement. For example, three orphans
            ' found give three separate DELETE calls.
            SQL_KOS(s, False)
        Next

        s = ""
        ' This pass checks every link regardless of invoice type and drops those whose
        ' a_etur/a_eid has no nakitgc row. FTbl1 is reused, discarding the earlier result.
        s = "SELECT faturakapat.a_ftur, faturakapat.a_fid, faturakapat.a_sira, faturakapat.a_etur, faturakapat.a_eid, nakitgc.a_tur, nakitgc.a_id"
        s += " FROM "
        s += " " & eyaz.eyazdll4.KUL.tper & "faturakapat AS faturakapat LEFT OUTER JOIN"
        ' The payment side of a link is matched by a_etur/a_eid against the nakitgc key
        ' a_tur/a_id.
        s += " " & eyaz.eyazdll4.KUL.tper & "nakitgc AS nakitgc ON faturakapat.a_etur = nakitgc.a_tur AND faturakapat.a_eid = nakitgc.a_id"
        s += " WHERE(nakitgc.a_tur Is NULL)"
        ' Links already deleted by the first pass cannot appear here, because this query runs
        ' after those deletes have executed.
        FTbl1 = SQL_TABLO(s, "T", False, False, False)
        '
        For i = 0 To FTbl1.Rows.Count - 1
            s = ""
            s = "DELETE "
            s = s & " FROM " & eyaz.eyazdll4.KUL.tper & "faturakapat"
            s = s & " WHERE (a_ftur = " & eyaz.eyazdll4.NULN(FTbl1, i, "a_ftur") & ") AND (a_fid = " & eyaz.eyazdll4.NULN(FTbl1, i, "a_fid") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(FTbl1, i, "a_sira") & ")"
            SQL_KOS(s, False)
        Next

        ' Called after both orphan passes, so the remaining link rows all point at existing
        ' records.
        BANKA_VISA_TAHSILAT()

        ' Documents with a_kesin = 0 are marked 'A' before the closed-invoice scan below.
        s = ""
        s = "Update " & eyaz.eyazdll4.KUL.tper & "stkcmas"
        s += " SET a_ka = N'A'"
        s += " WHERE (a_kesin = 0) "
        ' This update has no invoice filter. Every stkcmas row with a_kesin = 0 is set to 'A' on
        ' every run, including rows set on earlier runs.
        SQL_KOS(s, False)

        s = ""
        s = "Update " & eyaz.eyazdll4.KUL.tper & "stkgmas"
        s += " SET a_ka = N'A'"
        s += " WHERE (a_kesin = 0) "
        ' The same rule is applied to stkgmas, so both document tables leave this step with the
        ' same flag for a_kesin = 0.
        SQL_KOS(s, False)


        s = ""
        s = "SELECT "
        s += " a_gc, a_tur, a_id, a_tarih,"
        s += " a_ka, a_katur, a_kayer, "
        s += " a_dkatur, a_dkayer, a_dtaksay, a_taksay"
        s += " FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas"
        ' Only invoices flagged 'K' are processed. Each one processed below is switched to 'A',
        ' unless its branch skips ahead with Continue For.
        s += " WHERE (a_ka = N'K')"
        sqlTbl = SQL_TABLO(s, "T", False, False, False)
        ' LOOP_MAX is taken from the full row count before the cap below is applied.
        LOOP_MAX = sqlTbl.Rows.Count
        '
        If LOOP_MAX = 0 Then
            ' With no 'K' invoices the method ends here. No link is inserted, TLOG is not written,
            ' and pb1 stays at the 0 set at the start.
            N_TextEkle(Me.TextBox1, "Kapalı Fatura Bulunamadı.")
            Exit Sub
        End If

        ' The cap applies to the progress bar only; the loop below runs over the full row count
        ' held in say.
        If LOOP_MAX > 32000 Then LOOP_MAX = 32000
        ' Any exception while setting the range is swallowed and processing continues.
        Try
            ' The bar runs from 0 to the capped LOOP_MAX. For 500 rows the range is 0 to 500 and
            ' the bar advances once per invoice.
            N_MinMax(pb1, 0, LOOP_MAX)
        Catch ex As Exception
        End Try

        say = sqlTbl.Rows.Count - 1
        ' say is Count - 1, so for 100 rows the log runs from 0/99 to 99/99.
        For i = 0 To say
            '
            N_Text(TLOG, "Fatura Ödeme Tahsilat Bağlantıları Oluşturuluyor. " & i & "/" & say)
            '
            tur_k = NULN(sqlTbl, i, "a_tur")
            ' NULN reads the column as a number, and the result is stored in an Integer.
            id_k = NULN(sqlTbl, i, "a_id")
            '
            ktur = NULN(sqlTbl, i, "a_katur")
            ' ktaksay is used only when a_katur is 3.
            ktaksay = NULN(sqlTbl, i, "a_taksay")
            ' a_gc is read with NULA as text, unlike the numeric columns above.
            ktip_s = NULA(sqlTbl, i, "a_gc")
            '
            Select Case ktip_s
                ' a_gc chooses between 'C' and 'G'. Within each, a_katur 1 takes the KASA path and
                ' 2 or 3 the BANKA path; any other value inserts nothing.
                Case "C"
                    ' ktur comes from a_katur. Values other than 1, 2 or 3 fall through both inner
                    ' Select Case blocks without inserting anything.
                    Select Case ktur
                        Case 1
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            ' The invoice type and id are the lookup key. Only row 0 of the result
                            ' feeds the insert and the updates.
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 29L & ")"
                            ' On the cash path of a 'C' invoice, the primary record is the nakitgc
                            ' row of type 29 attached to this invoice.
                            FTbl = SQL_TABLO(s, "T", False, False, False)
                            ' Continue For also skips the a_ka updates and the progress step at
                            ' the end of the loop body. An invoice with no primary record
                            ' therefore stays 'K' and is picked up again on the next run.
                            If FTbl.Rows.Count = 0 Then Continue For
                            '
                            s = ""
                            ' Exactly 15 values follow, matching the column list. a_sira is always
                            ' 1; on this path a_cstur and a_cekimturu are empty and a_cekimtaksit
                            ' is 0.
                            s = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat "
                            s += " ("
                            s += " a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit"
                            s += " )"
                            s += " VALUES "
                            s += " ("
                            s += " " & tur_k & ", "
                            s += " " & id_k & ", "
                            s += " " & 1 & ", "
                            s += " N'KASA', "
                            ' On the KASA path, a_refid is filled from the primary record's
                            ' a_kasa_id.
                            s += " " & NULN(FTbl, 0, "a_kasa_id") & ", "
                            s += " " & NULN(FTbl, 0, "a_tur") & ", "
                            s += " " & NULN(FTbl, 0, "a_id") & ", "
                            s += " N'" & "', "
                            s += " " & 0 & ", "
                            s += " " & 0 & ", "
                            ' The link date is copied from the payment record's own a_tarih, not
                            ' taken from the current date.
                            s += " N'" & TTAR.TR2UK(NULA(FTbl, 0, "a_tarih")) & "', "
                            ' Single quotes are doubled because the text is inlined into an SQL
                            ' string literal.
                            s += " N'" & Replace(NULA(FTbl, 0, "a_ack"), "'", "''") & "', "
                            ' The amount from NULD is written as a bare number, not a quoted
                            ' literal.
                            s += " " & NULD(FTbl, 0, "a_mebla") & ", "
                            s += " N'" & "', "
                            s += " " & 0 & " "
                            s += " )"
                            SQL_KOS(s, False)
                            '
                            s = ""
                            ' The primary record's a_yertur and a_yerid are repointed to its own
                            ' key, which takes it off the invoice key. FTbl still holds the values
                            ' read before this update, so the lines below use the original key.
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'KASA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            ' The WHERE uses the primary's own a_tur/a_id, so this update changes
                            ' exactly that one record.
                            s += " WHERE (a_tur = " & NULN(FTbl, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl, 0, "a_id") & ")"
                            SQL_KOS(s, False)
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            ' The secondary record, of type 23, is found with the same invoice key
                            ' as the primary. It is still attached to the invoice because only the
                            ' primary has been repointed so far.
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 23L & ")"
                            FTbl1 = SQL_TABLO(s, "T", False, False, False)
                            '
                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'KASA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            ' Only row 0 of the secondary lookup is repointed. If several type 23
                            ' rows share the invoice key, the others keep pointing at the invoice.
                            s += " WHERE (a_tur = " & NULN(FTbl1, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl1, 0, "a_id") & ")"
                            SQL_KOS(s, False)
                            '
                        Case 2, 3
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            ' On the bank path of a 'C' invoice, the primary record is of type 65.
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 65L & ")"
                            FTbl = SQL_TABLO(s, "T", False, False, False)
                            If FTbl.Rows.Count = 0 Then Continue For
                            '
                            s = ""
                            s = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat "
                            s += " ("
                            s += " a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit"
                            s += " )"
                            s += " VALUES "
                            s += " ("
                            s += " " & tur_k & ", "
                            s += " " & id_k & ", "
                            s += " " & 1 & ", "
                            s += " N'BANKA', "
                            ' On the BANKA path, a_refid comes from a_banka_id instead of
                            ' a_kasa_id.
                            s += " " & NULN(FTbl, 0, "a_banka_id") & ", "
                            s += " " & NULN(FTbl, 0, "a_tur") & ", "
                            s += " " & NULN(FTbl, 0, "a_id") & ", "
                            s += " N'" & "', "
                            s += " " & 0 & ", "
                            s += " " & 0 & ", "
                            s += " N'" & TTAR.TR2UK(NULA(FTbl, 0, "a_tarih")) & "', "
                            s += " N'" & Replace(NULA(FTbl, 0, "a_ack"), "'", "''") & "', "
                            s += " " & NULD(FTbl, 0, "a_mebla") & ", "
                            ' Only 2 or 3 reach this branch, so exactly one of these pairs is
                            ' appended and the value count stays at 15. With 3, the instalment
                            ' count from a_taksay is stored.
                            If ktur = 2 Then
                                ' Example: a 'C' invoice with tur 10, id 500 and a_katur 2 whose
                                ' type 65 record has id 812. This inserts the link (10, 500, 1,
                                ' 'BANKA', …, 'Tek', 0). The type 23 and type 66 rows of that
                                ' invoice are then repointed to a_yertur 65, a_yerid 812.
                                s += " N'Tek', "
                                s += " " & 0 & " "
                            End If
                            If ktur = 3 Then
                                s += " N'Taksit', "
                                s += " " & ktaksay & " "
                            End If
                            s += " )"
                            SQL_KOS(s, False)
                            '
                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'BANKA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl, 0, "a_id") & ")"
                            ' After this update the primary no longer matches a_yertur = tur_k and
                            ' a_yerid = id_k. The lookups below therefore return only secondary
                            ' records.
                            SQL_KOS(s, False)
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 23L & ")"
                            ' The bank path repoints two secondary types. Type 23 is handled here
                            ' and type 66 below, and both are moved under the primary's key.
                            FTbl1 = SQL_TABLO(s, "T", False, False, False)
                            '
                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'BANKA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl1, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl1, 0, "a_id") & ")"
                            SQL_KOS(s, False)
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 66L & ")"
                            ' Type 66 records are looked up only on the bank path of a 'C'
                            ' invoice.
                            FTbl1 = SQL_TABLO(s, "T", False, False, False)
                            '
                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'BANKA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl1, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl1, 0, "a_id") & ")"
                            ' Like the type 23 update above, this takes its target from FTbl and
                            ' its WHERE key from the newly read FTbl1.
                            SQL_KOS(s, False)
                            '
                    End Select

                ' Mirrors the 'C' branch with different nakitgc a_tur values for the primary and
                ' secondary records.
                Case "G"
                    '
                    Select Case ktur
                        Case 1
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            ' On the cash path of a 'G' invoice, the primary record is of type 30.
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 30L & ")"
                            FTbl = SQL_TABLO(s, "T", False, False, False)
                            If FTbl.Rows.Count = 0 Then Continue For
                            '
                            s = ""
                            s = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat "
                            s += " ("
                            s += " a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit"
                            s += " )"
                            s += " VALUES "
                            s += " ("
                            s += " " & tur_k & ", "
                            s += " " & id_k & ", "
                            s += " " & 1 & ", "
                            s += " N'KASA', "
                            s += " " & NULN(FTbl, 0, "a_kasa_id") & ", "
                            s += " " & NULN(FTbl, 0, "a_tur") & ", "
                            s += " " & NULN(FTbl, 0, "a_id") & ", "
                            s += " N'" & "', "
                            s += " " & 0 & ", "
                            s += " " & 0 & ", "
                            s += " N'" & TTAR.TR2UK(NULA(FTbl, 0, "a_tarih")) & "', "
                            s += " N'" & Replace(NULA(FTbl, 0, "a_ack"), "'", "''") & "', "
                            s += " " & NULD(FTbl, 0, "a_mebla") & ", "
                            s += " N'" & "', "
                            s += " " & 0 & " "
                            s += " )"
                            SQL_KOS(s, False)
                            '
                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'KASA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl, 0, "a_id") & ")"
                            SQL_KOS(s, False)
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 24L & ")"
                            ' For 'G' invoices the secondary record is of type 24, where 'C'
                            ' invoices use type 23.
                            FTbl1 = SQL_TABLO(s, "T", False, False, False)
                            '
                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'KASA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl1, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl1, 0, "a_id") & ")"
                            ' This is the last statement of the 'G' cash path. Control then drops
                            ' to the shared a_ka updates.
                            SQL_KOS(s, False)

                        Case 2, 3
                            '
                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 74L & ")"
                            ' On the bank path of a 'G' invoice, the primary record is of type 74.
                            FTbl = SQL_TABLO(s, "T", False, False, False)
                            If FTbl.Rows.Count = 0 Then Continue For

                            s = ""
                            s = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "faturakapat "
                            s += " ("
                            s += " a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit"
                            s += " )"
                            s += " VALUES "
                            s += " ("
                            s += " " & tur_k & ", "
                            s += " " & id_k & ", "
                            s += " " & 1 & ", "
                            s += " N'BANKA', "
                            s += " " & NULN(FTbl, 0, "a_banka_id") & ", "
                            s += " " & NULN(FTbl, 0, "a_tur") & ", "
                            s += " " & NULN(FTbl, 0, "a_id") & ", "
                            s += " N'" & "', "
                            s += " " & 0 & ", "
                            s += " " & 0 & ", "
                            s += " N'" & TTAR.TR2UK(NULA(FTbl, 0, "a_tarih")) & "', "
                            s += " N'" & Replace(NULA(FTbl, 0, "a_ack"), "'", "''") & "', "
                            s += " " & NULD(FTbl, 0, "a_mebla") & ", "
                            If ktur = 2 Then
                                s += " N'Tek', "
                                s += " " & 0 & " "
                            End If
                            If ktur = 3 Then
                                s += " N'Taksit', "
                                s += " " & ktaksay & " "
                            End If
                            s += " )"
                            SQL_KOS(s, False)

                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'BANKA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl, 0, "a_id") & ")"
                            SQL_KOS(s, False)


                            s = "SELECT a_tur, a_id, a_yertur, a_yerid, a_yer, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_ack, a_mebla  "
                            s += " FROM " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " WHERE (a_yertur = " & tur_k & ") AND (a_yerid = " & id_k & ") AND (a_tur = " & 24L & ")"
                            ' The 'G' bank path repoints one secondary type, 24. The 'C' bank path
                            ' repoints two.
                            FTbl1 = SQL_TABLO(s, "T", False, False, False)

                            s = ""
                            s = "Update " & eyaz.eyazdll4.KUL.tper & "nakitgc"
                            s += " SET a_yer = N'BANKA'"
                            s += "  , a_yertur = " & NULN(FTbl, 0, "a_tur") & " "
                            s += "  , a_yerid  = " & NULN(FTbl, 0, "a_id") & " "
                            s += " WHERE (a_tur = " & NULN(FTbl1, 0, "a_tur") & ") AND (a_id = " & NULN(FTbl1, 0, "a_id") & ")"
                            ' The type 24 row found in FTbl1 takes on the type 74 primary's key as
                            ' its a_yertur/a_yerid.
                            SQL_KOS(s, False)
                            '
                    End Select
            End Select
            ' Marking the invoice 'A' in all three tables stops the next run from selecting it
            ' again as 'K' and inserting a second link with a_sira 1. This runs even when a_gc or
            ' a_katur matched no branch and nothing was inserted.
            s = ""
            ' The a_ka updates use only the key (tur_k, id_k), so any row with that key in each
            ' table is switched to 'A'.
            s = "Update " & eyaz.eyazdll4.KUL.tper & "stkhmas"
            s += " SET a_ka = N'A'"
            s += " WHERE (a_tur = " & tur_k & ") AND (a_id = " & id_k & ") "
            SQL_KOS(s, False)

            s = ""
            ' The same key is also updated in stkcmas and stkgmas, so all three document tables
            ' agree for this invoice.
            s = "Update " & eyaz.eyazdll4.KUL.tper & "stkcmas"
            s += " SET a_ka = N'A'"
            s += " WHERE (a_tur = " & tur_k & ") AND (a_id = " & id_k & ") "
            SQL_KOS(s, False)

            s = ""
            s = "Update " & eyaz.eyazdll4.KUL.tper & "stkgmas"
            s += " SET a_ka = N'A'"
            s += " WHERE (a_tur = " & tur_k & ") AND (a_id = " & id_k & ") "
            SQL_KOS(s, False)

            ' The bar range is capped at 32000 and this guard keeps the value below that cap. With
            ' more rows the loop still processes every invoice, but the bar stops advancing: for
            ' 40000 rows it stops at 31999.
            If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)

        Next i

        ' The completion message is appended only when the loop runs to its end. The early exit
        ' above writes a different message.
        N_TextEkle(Me.TextBox1, "Fatura Ödeme Tahsilat Bağlantıları Oluşturuldu.")
        ' The bar is reset so that the next maintenance step starts from 0.
        N_Value(pb1, 0)

    End Sub

End Class
