' Posts the staged rows of tbl_gmuhent as ledger vouchers over a date range, taking the range in
' chunks whose length in days comes from CB_Gunsay. Each chunk runs the same sequence three times,
' for MA, TA and TE rows. The sequence reads the rows, either one per row or grouped depending on
' ComboBox2, writes a muhmas header with zero totals, writes muhdet lines and updates account
' balances. It then rewrites the header totals from muhdet and, when they balance, copies header
' and lines to mizmas and mizdet before setting a_kesin. After each kind, the chunk's source
' documents are passed to Muhasebelestir_Isaretle, and the locals ID, SIRA, BORC, ALACAK, KUR and
' DT are shared and overwritten by every block. TMP_SIL is called once after the loop.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts the staged rows of tbl_gmuhent into ledger vouchers, one chunk of CB_Gunsay days at a
    ''' time. Within each chunk, MA rows become a type 45 voucher, TA rows a type 46 voucher and TE
    ''' rows a type 47 voucher. Each kind gets at most one header per chunk, and the source
    ''' documents are marked after each kind is handled.
    ''' </summary>
    Sub MUH_MUHASEBELESTIR(ByVal BTAR As String, ByVal STAR As String, ByVal ACIKLAMA As String)

        ' Sorgu holds one complete SQL statement at a time. Each step below starts it with a fresh
        ' assignment and then appends clauses.
        Dim Sorgu As String = ""
        ' DT is reused for every read. It first holds the rows of a kind and then the distinct
        ' source documents of that kind, so the voucher rows are gone once marking starts.
        Dim DT As New DataTable
        Dim DT_M As New DataTable
        Dim DT_D As New DataTable
        Dim DT_A As New DataTable
        Dim DT_N As New DataTable

        ' varmi is a per-row flag. It is reset to 0 before each staged row and set to 1 once any
        ' of that row's line inserts reports success.
        Dim varmi As Integer = 0
        Dim J As Long
        ' SIRA numbers the lines of the current voucher. It restarts at 1 whenever a new header is
        ' written and is advanced inside the row loop.
        Dim SIRA As Long = 0
        ' ID keeps the voucher number of the last header written. The marking step after each kind
        ' reads it, and it is reassigned only when a kind has rows in the chunk.
        Dim ID As Long = 0
        Dim NUMERIK As Long = 0
        ' FNO is the text form of ID, zero-padded, and is written as both a_kod and a_bno of the
        ' header.
        Dim FNO As String
        Dim FTOP As Double = 0
        ' BORC and ALACAK first gather the debit and credit of stored rows. They are then
        ' overwritten by the sums read back from muhdet before the header update and the balance
        ' check.
        Dim BORC As Double
        Dim ALACAK As Double

        ' KUR is set for every row before it is used, so its starting value of 1 never reaches a
        ' query.
        Dim KUR As Double = 1
        ' DT_K receives the single-row result of each sum query.
        Dim DT_K As New DataTable

        ' Bt is the first day of the current chunk, Bt1 its last day and St1 the last day of the
        ' whole range. All three are whole dates because they come from ten-character strings.
        Dim Bt As Date
        Dim Bt1 As Date
        Dim St1 As Date
        ' TR_UK and TR_UK1 are the string forms of Bt and Bt1, produced by implicit Date-to-String
        ' conversion. They feed TTAR.TR2UK for every SQL date literal and appear unconverted in
        ' the default header text.
        Dim TR_UK As String = ""
        Dim TR_UK1 As String = ""
        Dim TR_UK2 As String = ""

        ' Only the first ten characters are kept, which drops any time part before the values are
        ' turned into dates.
        BTAR = Mid(BTAR, 1, 10)
        ' STAR gets the same ten-character trim as BTAR.
        STAR = Mid(STAR, 1, 10)
        ' Quotes are doubled because the description is placed inside an N'...' literal in the
        ' header insert.
        ACIKLAMA = Replace(ACIKLAMA, "'", "''")


        ' The assignment converts the string to Date implicitly, so BTAR must be in a form the
        ' current culture parses. A value it cannot parse throws here, before anything is written.
        Bt = Mid(BTAR, 1, 10)


        ' The chunk end is start + N - 1, so each chunk covers N days inclusive. For example, a
        ' start of 01.03 with N = 7 gives an end of 07.03.
        Bt1 = DateAdd(DateInterval.Day, Val(CB_Gunsay.SelectedValue) - 1, Bt)
        ' St1 is the inclusive last day of the range and also the value the chunk end is clipped
        ' to.
        St1 = Mid(STAR, 1, 10)

        ' Each pass of the loop posts one chunk, handling MA, then TA, then TE in that order, and
        ' ends by deciding whether another chunk follows.
        Do
            ' When the chunk end still lies before the range end, it is kept as it is. For
            ' example, with 01.03 to 10.03 and N = 7, the first pass covers 01.03 to 07.03
            ' unchanged.
            If Bt1 < St1 Then


            Else

                ' A chunk that would reach past the range is clipped to the range end, so the
                ' second pass of 01.03 to 10.03 with N = 7 runs from 08.03 to 10.03. If BTAR is
                ' already after STAR, the end is clipped below the start, BETWEEN matches no rows
                ' and the loop exits after one empty pass.
                Bt1 = St1
            End If

            ' TR_UK and TR_UK1 are refreshed on each pass. TR_UK is also read back at the end of
            ' the pass to compute the next chunk start.
            TR_UK = Bt
            TR_UK1 = Bt1
            TR_UK2 = St1

            ' The totals are reset for each chunk. They are later replaced by the sums read back
            ' from muhdet.
            BORC = 0
            ALACAK = 0

            ' In the separate mode, each staged row becomes its own voucher line, ordered by
            ' document number with debit rows first.
            If ComboBox2.Text = Sozlukde_Bul("Ayrı Kalacak", L_LISAN) Then
                Sorgu = ""
                ' In the separate mode the source keys a_tur and a_id come through on every row,
                ' unlike the merged query, which drops a_id.
                Sorgu = "SELECT" & " " & "a_mftur, a_tarih, a_vtarih, a_tur, a_id, a_mhid, a_mhkod," & " " & "a_ack, a_borc, a_alacak, a_bno," & " " & "a_did, a_dkur"
                Sorgu += " FROM tbl_gmuhent"
                ' Only MA rows are read here. The TA and TE rows of the same chunk are read by
                ' their own queries further down.
                Sorgu += " WHERE (a_mftur = N'MA') "
                ' BETWEEN includes both ends, and the next chunk starts the day after this one
                ' ends, so consecutive chunks neither overlap nor leave a day out.
                Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
                Sorgu += " ORDER BY " & " a_bno, a_borc DESC"
            End If
            ' In the merged mode, rows with the same account, dates, description, currency, rate,
            ' document number and type are summed into one line. The filter sits in HAVING because
            ' it applies to grouped columns.
            If ComboBox2.Text = Sozlukde_Bul("Belge Bazında Birleşir", L_LISAN) Then
                ' The grouping keys include a_tur and a_bno but not a_id. Rows from different
                ' source records that agree on every listed column are therefore summed into one
                ' line, while rows that differ in description or rate stay separate.
                Sorgu = "SELECT" & " " & "a_mftur, a_tarih, a_vtarih, a_mhid, a_mhkod," & " " & "a_ack, SUM(a_borc) AS a_borc, SUM(a_alacak) AS a_alacak ," & " " & "a_bno, a_did, a_dkur, a_tur"
                Sorgu += " FROM tbl_gmuhent"
                ' The GROUP BY runs over the staged rows of every kind, and only the HAVING clause
                ' narrows the result to the chunk's MA rows.
                Sorgu += " GROUP BY a_mftur, a_tarih, a_vtarih, a_mhkod, a_mhid, a_ack, a_did, a_dkur, a_bno, a_tur"
                Sorgu += " HAVING " & " (a_mftur = N'MA')"
                Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
                ' Merged lines follow the same order as the separate ones: by document number,
                ' with debit first.
                Sorgu += " ORDER BY " & " a_bno, " & " a_borc DESC"
            End If

            ' The chunk's MA rows are loaded once into DT, and the loop below walks them by index.
            DT = SQL_TABLO(Sorgu, "DT", False, False, False)

            ' With no MA rows the block is skipped, so the chunk gets no type 45 header, no lines
            ' and no balance update.
            If DT.Rows.Count > 0 Then

                ' A new voucher number is taken only when the chunk has MA rows, so empty chunks
                ' consume no number.
                ID = TSAY.MAX_FIS_MUH(45, 1)
                ' Str puts a leading space before a non-negative number, and Trim removes it
                ' before the length check.
                FNO = Trim(Str(ID))
                ' The number is left-padded with zeros to ten characters. For example, 123 becomes
                ' 0000000123, which is used as both a_kod and a_bno.
                If FNO.Length < 10 Then FNO = New String("0"c, 10 - FNO.Length) & FNO

                ' Line numbers restart at 1 for the new voucher.
                SIRA = 1

                Sorgu = ""
                ' Ledger tables carry the KUL.tper prefix, while the staging table tbl_gmuhent is
                ' named without it.
                Sorgu = "INSERT INTO" & " " & KUL.tper + "muhmas"
                Sorgu += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu) "
                Sorgu += " Select "
                ' The header is keyed by a_tur and a_id. The later sum, update, copy and a_kesin
                ' steps all select the voucher by this same pair.
                Sorgu += " " & 45 & " as a_tur,"
                Sorgu += " " & ID & " as a_id,"
                Sorgu += " N'" & FNO & "' as a_kod,"
                Sorgu += " N'" & FNO & "' as a_bno,"
                ' Without a user description, the header text names the chunk's first and last
                ' day.
                If ACIKLAMA = "" Then
                    Sorgu += " N'" & TR_UK & "-" & TR_UK1 & " Arası İşlemlerin Mahsubu' as a_ack,"
                Else
                    Sorgu += " N'" & ACIKLAMA & "' as a_ack,"
                End If
                ' The header is dated on the chunk's last day, not on the day the posting is run.
                Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                ' The journal number a_yevmno is set to the same value as a_id.
                Sorgu += " " & ID & " as a_yevmno,"
                ' The header starts with zero totals because the real totals are known only after
                ' the lines are written.
                Sorgu += " " & 0 & " as a_borc,"
                Sorgu += " " & 0 & " as a_alacak,"
                ' KUL.KOD is placed without quotes, so it is written as a numeric literal for both
                ' the creating and the modifying user.
                Sorgu += " " & KUL.KOD & " as a_cuser,"
                ' The creation and modification stamps take the same values: the date passes
                ' through TTAR.TR2UK and the time is the local short time string.
                Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                Sorgu += " " & KUL.KOD & " as a_muser,"
                Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                ' a_kesin starts at 0 and is raised to 1 only at the end of the copy step.
                Sorgu += " 0 as a_bloke,"
                Sorgu += " 0 as a_kesin,"
                ' The first ComboBox8 entry gives a_statu 3, and any other entry gives 2.
                If ComboBox8.SelectedIndex = 0 Then
                    Sorgu += " 3 as a_statu;"
                Else
                    Sorgu += " 2 as a_statu;"
                End If

                ' The header insert's result is not used, and the line inserts below run whichever
                ' way it goes.
                SQL_KOS(Sorgu, False)

                ' Each staged row yields one line, or two lines when it carries both a debit and a
                ' credit.
                For J = 0 To DT.Rows.Count - 1

                    ' The flag is cleared so that a success on the previous row does not carry
                    ' over.
                    varmi = 0

                    ' A zero rate is treated as 1. This keeps the divisions below defined and
                    ' makes the foreign amounts equal the local ones.
                    If NULD(DT, J, "a_dkur") = 0 Then
                        KUR = 1
                    Else
                        KUR = NULD(DT, J, "a_dkur")
                    End If

                    ' A row with both debit and credit is split into two lines, debit first and
                    ' then credit, each with its own SIRA. In the merged mode a_borc and a_alacak
                    ' are sums, so both can be non-zero.
                    If NULD(DT, J, "a_borc") <> 0 And NULD(DT, J, "a_alacak") <> 0 Then

                        ' This is the first of the two split lines. It carries only the debit,
                        ' with a_alacak and a_dtuta set to 0.
                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 45 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        ' a_sira and a_sirano are given the same value.
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        ' a_tarih on every line is the chunk's last day, matching the header.
                        ' a_btarih keeps the staged row's own date, so the original document date
                        ' is not lost.
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        ' TTAR.TR2UK is applied to each date taken from DT before it goes into the
                        ' literal.
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        ' An empty due date is stored as NULL rather than as an empty string.
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        ' The line's a_kod is the numeric a_mhid, while the balance call below
                        ' uses the a_mhkod value from the same row.
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        ' The description and document number from the staged row get their quotes
                        ' doubled, as ACIKLAMA did, because they go inside N'...' literals.
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & NULD(DT, J, "a_borc") & " as a_borc,"
                        Sorgu += " " & 0 & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        ' The currency id is copied unchanged. The rate written next is KUR, so a
                        ' stored rate of 0 appears here as 1.
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        ' The foreign amount is the local amount divided by the rate. For example,
                        ' 1500 at a rate of 30 gives 50.
                        Sorgu += " " & (NULD(DT, J, "a_borc") / KUR) & " as a_dtut,"
                        Sorgu += " " & 0 & " as a_dtuta,"
                        ' a_belgetur keeps the staged a_tur, which both modes select, so each line
                        ' still shows the kind of source document it came from.
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"
                        If SQL_KOS(Sorgu, False) = True Then

                            varmi = 1
                            SIRA = SIRA + 1

                        End If

                        ' This is the second split line. It carries only the credit, with a_borc
                        ' and a_dtut set to 0, and reuses the same account, dates and texts.
                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 45 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & 0 & " as a_borc,"
                        Sorgu += " " & NULD(DT, J, "a_alacak") & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & 0 & " as a_dtut,"
                        Sorgu += " " & (NULD(DT, J, "a_alacak") / KUR) & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        ' varmi becomes 1 if either half was stored, so the balance update below
                        ' also runs when only one half succeeded.
                        If SQL_KOS(Sorgu, False) = True Then varmi = 1

                    Else

                        ' Here at least one of the two amounts is zero, so a single line carries
                        ' both columns as read, including a row where both are zero.
                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 45 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & NULD(DT, J, "a_borc") & " as a_borc,"
                        Sorgu += " " & NULD(DT, J, "a_alacak") & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        ' Both foreign amounts use the same KUR. For a row with debit 0 and credit
                        ' 600 at a rate of 20, a_dtut is 0 and a_dtuta is 30.
                        Sorgu += " " & (NULD(DT, J, "a_borc") / KUR) & " as a_dtut,"
                        Sorgu += " " & (NULD(DT, J, "a_alacak") / KUR) & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        ' A failed insert leaves varmi at 0, so the row does not reach the account
                        ' balance.
                        If SQL_KOS(Sorgu, False) = True Then varmi = 1

                    End If

                    ' Every staged row advances SIRA once more, whether or not its insert
                    ' succeeded. This keeps a_sira in step with the row order.
                    SIRA = SIRA + 1

                    ' Account balances are changed only when at least one line for the row was
                    ' stored. The row's full debit and credit are passed together against a_mhkod.
                    If varmi = 1 Then

                        ' These running sums do not reach the header, because both variables are
                        ' reassigned from the muhdet query after the loop.
                        BORC += NULD(DT, J, "a_borc")
                        ALACAK += NULD(DT, J, "a_alacak")
                        ' HPS.F_HP_bakiye_isle is called once per staged row, not once per written
                        ' line.
                        HPS.F_HP_bakiye_isle(NULA(DT, J, "a_mhkod"), NULD(DT, J, "a_borc"), NULD(DT, J, "a_alacak"))

                    End If

                Next J


                ' Header totals are re-read from the lines actually stored in muhdet, not taken
                ' from the running BORC and ALACAK sums. A line whose insert failed therefore
                ' never counts toward the header or the balance check.
                Sorgu = ""
                ' The sums are filtered by the same a_tur and a_id as the header, so they cover
                ' exactly the lines stored under this voucher.
                Sorgu = "Select sum(a_borc)as Borc, sum(a_alacak) as Alacak "
                Sorgu += " FROM " & KUL.tper + "muhdet "
                Sorgu += " WHERE (a_tur = 45) AND (a_id = " & ID & ")"

                ' DT_K holds the one row that the aggregate query returns.
                DT_K = SQL_TABLO(Sorgu, "T", False, False, False)

                ' Only row 0 of DT_K is read, since the query has no GROUP BY and yields a single
                ' row.
                BORC = NULD(DT_K, 0, "Borc")
                ALACAK = NULD(DT_K, 0, "Alacak")

                Sorgu = ""
                Sorgu = "Update " & KUL.tper + "muhmas"
                ' The header receives the re-read totals, so muhmas agrees with its lines before
                ' the balance check runs.
                Sorgu += " SET a_borc = " & BORC & ", a_alacak = " & ALACAK & ""
                Sorgu += " WHERE (a_tur = 45) AND (a_id = " & ID & ")"

                ' The comparison below uses the local BORC and ALACAK, not a value read back from
                ' muhmas after this update.
                SQL_KOS(Sorgu, False)

                ' Only a voucher whose debit and credit agree after Kurus(..., 2) is copied to the
                ' trial-balance tables. An unequal voucher stays in muhmas and muhdet with a_kesin
                ' = 0.
                If Kurus(BORC, 2) = Kurus(ALACAK, 2) Then

                    Sorgu = ""
                    ' The header is copied by INSERT...SELECT from muhmas, so mizmas gets the
                    ' values just stored, including the updated totals and a_statu.
                    Sorgu += " INSERT INTO" & " " & KUL.tper + "mizmas " & " (a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, "
                    Sorgu += " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu)"
                    Sorgu += " SELECT a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, "
                    Sorgu += " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu"
                    Sorgu += " FROM   " & KUL.tper + "muhmas"
                    Sorgu += " WHERE  (a_tur = " & 45 & ") AND (a_id = " & ID & ")"

                    ' mizdet is copied only when the mizmas copy succeeds. a_kesin is set to 1
                    ' only after both copies succeed, so the copied mizmas and mizdet rows carry
                    ' a_kesin = 0 from the source.
                    If SQL_KOS(Sorgu, True) Then

                        Sorgu = ""
                        ' All lines of the voucher are copied in one statement, with the same
                        ' column mapping as muhdet.
                        Sorgu += " INSERT INTO" & " " & KUL.tper + "mizdet" & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, "
                        Sorgu += " a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_dtuta, a_belgetur)"
                        Sorgu += " SELECT a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, "
                        Sorgu += " a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur , a_dtuta, a_belgetur"
                        Sorgu += " FROM   " & KUL.tper + "muhdet"
                        Sorgu += " WHERE  (a_tur = " & 45 & ") AND (a_id = " & ID & ")"

                        ' The copy statements pass True as the second SQL_KOS argument, unlike the
                        ' other writes in this method.
                        If SQL_KOS(Sorgu, True) Then

                            Sorgu = ""
                            ' a_kesin is raised on the header first and then on the lines, each by
                            ' its own update whose result is not used.
                            Sorgu = "Update " & KUL.tper + "muhmas"
                            Sorgu += " SET a_kesin = 1"
                            Sorgu += " WHERE (a_tur = " & 45 & ") AND (a_id = " & ID & ")"

                            SQL_KOS(Sorgu, False)

                            Sorgu = ""
                            Sorgu = "Update " & KUL.tper + "muhdet"
                            Sorgu += " SET a_kesin = 1"
                            Sorgu += " WHERE (a_tur = " & 45 & ") AND (a_id = " & ID & ")"

                            SQL_KOS(Sorgu, False)

                        End If

                    End If

                End If

            End If


            ' Each distinct source document (a_tur, a_id) in this chunk's MA rows is marked with
            ' the voucher ID and type 45. If the chunk had no MA rows, this query returns none
            ' either, so nothing is marked.
            Sorgu = "SELECT" & " " & "a_tur,a_id"
            ' The document list is read without regard to ComboBox2, so the same source documents
            ' are marked in both modes.
            Sorgu += " FROM tbl_gmuhent"
            Sorgu += " WHERE " & " (a_mftur = N'MA')"
            Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
            ' GROUP BY a_tur, a_id yields each source document once, even when it has several
            ' staged rows.
            Sorgu += " GROUP BY a_tur,a_id"
            DT = SQL_TABLO(Sorgu, "T", False, False, False)

            For J = 0 To DT.Rows.Count - 1

                ' Every MA document of the chunk is marked with the one type 45 voucher that
                ' received its lines.
                Muhasebelestir_Isaretle(NULN(DT, J, "a_tur"), NULN(DT, J, "a_id"), ID, 45)

            Next J


            ' The TA block repeats the MA steps with type 46, and DT, ID, SIRA and the totals are
            ' overwritten here.
            If ComboBox2.Text = Sozlukde_Bul("Ayrı Kalacak", L_LISAN) Then
                Sorgu = ""
                Sorgu = "SELECT" & " " & "a_mftur, a_tarih, a_vtarih, a_tur, a_id, a_mhid, a_mhkod," & " " & "a_ack, a_borc, a_alacak, a_bno," & " " & "a_did, a_dkur"
                Sorgu += " FROM tbl_gmuhent"
                ' Only TA rows within the same chunk dates are read.
                Sorgu += " WHERE (a_mftur = N'TA') "
                Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
                ' TA lines are ordered by account code, with credit ascending within each account.
                Sorgu += " ORDER BY a_mhkod ,a_borc"
            End If
            ' The merged TA query groups on the same columns as the MA one, with a_ack and a_bno
            ' placed later in the column list.
            If ComboBox2.Text = Sozlukde_Bul("Belge Bazında Birleşir", L_LISAN) Then
                Sorgu = "SELECT" & " " & "a_mftur, a_tarih, a_vtarih, a_mhid, a_mhkod, " & " SUM(a_borc) AS a_borc, SUM(a_alacak) AS a_alacak ," & " " & "a_did, a_dkur, a_tur, a_ack, a_bno"
                Sorgu += " FROM tbl_gmuhent"
                Sorgu += " GROUP BY a_mftur, a_tarih, a_vtarih, a_mhkod, a_mhid, " & " a_did, a_dkur, a_tur, a_ack, a_bno"
                Sorgu += " HAVING " & " (a_mftur = N'TA')"
                Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
                ' Merged TA lines are ordered by account code only, unlike merged MA lines, which
                ' follow document number.
                Sorgu += " ORDER BY " & " a_mhkod "
            End If

            DT = SQL_TABLO(Sorgu, "DT", False, False, False)

            ' With no TA rows, the chunk gets no type 46 header and takes no number.
            If DT.Rows.Count > 0 Then

                ' The type 46 voucher gets its own number series, taken only when the chunk has TA
                ' rows.
                ID = TSAY.MAX_FIS_MUH(46, 1)
                FNO = Trim(Str(ID))
                If FNO.Length < 10 Then FNO = New String("0"c, 10 - FNO.Length) & FNO

                ' SIRA restarts for the type 46 voucher, although the MA loop left it past its own
                ' last line.
                SIRA = 1

                Sorgu = ""
                Sorgu = "INSERT INTO" & " " & KUL.tper + "muhmas"
                Sorgu += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu) "
                Sorgu += " Select "
                Sorgu += " " & 46 & " as a_tur,"
                Sorgu += " " & ID & " as a_id,"
                Sorgu += " N'" & FNO & "' as a_kod,"
                Sorgu += " N'" & FNO & "' as a_bno,"
                If ACIKLAMA = "" Then
                    ' The default text uses the same chunk days as the MA header, so a chunk's
                    ' vouchers share one description and one date.
                    Sorgu += " N'" & TR_UK & "-" & TR_UK1 & " Arası İşlemlerin Mahsubu' as a_ack,"
                Else
                    Sorgu += " N'" & ACIKLAMA & "' as a_ack,"
                End If
                Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                Sorgu += " " & ID & " as a_yevmno,"
                Sorgu += " " & 0 & " as a_borc,"
                Sorgu += " " & 0 & " as a_alacak,"
                Sorgu += " " & KUL.KOD & " as a_cuser,"
                Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                Sorgu += " " & KUL.KOD & " as a_muser,"
                Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                Sorgu += " 0 as a_bloke,"
                Sorgu += " 0 as a_kesin,"
                ' The status follows the same ComboBox8 rule as the MA header.
                If ComboBox8.SelectedIndex = 0 Then
                    Sorgu += " 3 as a_statu;"
                Else
                    Sorgu += " 2 as a_statu;"
                End If

                ' As for MA, the header insert's result is not used before the lines are written.
                SQL_KOS(Sorgu, False)


                ' The row loop matches the MA one, with the rate fallback, the split of two-sided
                ' rows, the SIRA stepping and the balance update, but writes 46 as a_tur.
                For J = 0 To DT.Rows.Count - 1

                    varmi = 0

                    If NULD(DT, J, "a_dkur") = 0 Then
                        KUR = 1
                    Else
                        KUR = NULD(DT, J, "a_dkur")
                    End If

                    ' A row with both a debit and a credit again becomes two lines, debit first
                    ' and then credit.
                    If NULD(DT, J, "a_borc") <> 0 And NULD(DT, J, "a_alacak") <> 0 Then

                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 46 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & NULD(DT, J, "a_borc") & " as a_borc,"
                        Sorgu += " " & 0 & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & (NULD(DT, J, "a_borc") / KUR) & " as a_dtut,"
                        Sorgu += " " & 0 & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"
                        ' SIRA moves on only when the debit half is stored, as in the MA loop.
                        If SQL_KOS(Sorgu, False) = True Then

                            varmi = 1
                            SIRA = SIRA + 1

                        End If

                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 46 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & 0 & " as a_borc,"
                        Sorgu += " " & NULD(DT, J, "a_alacak") & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & 0 & " as a_dtut,"
                        Sorgu += " " & (NULD(DT, J, "a_alacak") / KUR) & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        ' Either half being stored sets varmi.
                        If SQL_KOS(Sorgu, False) = True Then varmi = 1

                    Else

                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 46 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & NULD(DT, J, "a_borc") & " as a_borc,"
                        Sorgu += " " & NULD(DT, J, "a_alacak") & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & (NULD(DT, J, "a_borc") / KUR) & " as a_dtut,"
                        Sorgu += " " & (NULD(DT, J, "a_alacak") / KUR) & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        ' The one-line case covers rows where at least one amount is zero.
                        If SQL_KOS(Sorgu, False) = True Then varmi = 1

                    End If

                    ' SIRA advances once per row at the end, as for MA.
                    SIRA = SIRA + 1

                    If varmi = 1 Then

                        BORC += NULD(DT, J, "a_borc")
                        ALACAK += NULD(DT, J, "a_alacak")
                        ' The account balance gets the full row amounts once varmi is 1.
                        HPS.F_HP_bakiye_isle(NULA(DT, J, "a_mhkod"), NULD(DT, J, "a_borc"), NULD(DT, J, "a_alacak"))

                    End If

                Next J


                ' As for type 45, the header totals come from the stored type 46 lines.
                Sorgu = ""
                Sorgu = "Select sum(a_borc)as Borc, sum(a_alacak) as Alacak "
                Sorgu += " FROM " & KUL.tper + "muhdet "
                Sorgu += " WHERE (a_tur = 46) AND (a_id = " & ID & ")"

                ' The sums are read only for the type 46 voucher.
                DT_K = SQL_TABLO(Sorgu, "T", False, False, False)

                BORC = NULD(DT_K, 0, "Borc")
                ALACAK = NULD(DT_K, 0, "Alacak")

                Sorgu = ""
                Sorgu = "Update " & KUL.tper + "muhmas"
                Sorgu += " SET a_borc = " & BORC & ", a_alacak = " & ALACAK & ""
                Sorgu += " WHERE (a_tur = 46) AND (a_id = " & ID & ")"

                ' The type 46 header receives the re-read totals.
                SQL_KOS(Sorgu, False)

                ' An unequal type 46 voucher is not copied and keeps a_kesin = 0.
                If Kurus(BORC, 2) = Kurus(ALACAK, 2) Then

                    Sorgu = ""
                    Sorgu += " INSERT INTO" & " " & KUL.tper + "mizmas " & " (a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, "
                    Sorgu += " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu)"
                    Sorgu += " SELECT a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, "
                    Sorgu += " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu"
                    Sorgu += " FROM   " & KUL.tper + "muhmas"
                    Sorgu += " WHERE  (a_tur = " & 46 & ") AND (a_id = " & ID & ")"

                    ' mizdet is copied only after the mizmas copy returns True, as for type 45.
                    If SQL_KOS(Sorgu, True) Then

                        Sorgu = ""
                        Sorgu += " INSERT INTO" & " " & KUL.tper + "mizdet" & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, "
                        Sorgu += " a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_dtuta, a_belgetur)"
                        Sorgu += " SELECT a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, "
                        Sorgu += " a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur , a_dtuta, a_belgetur"
                        Sorgu += " FROM   " & KUL.tper + "muhdet"
                        Sorgu += " WHERE  (a_tur = " & 46 & ") AND (a_id = " & ID & ")"

                        ' a_kesin is raised only when both copies return True.
                        If SQL_KOS(Sorgu, True) Then

                            Sorgu = ""
                            Sorgu = "Update " & KUL.tper + "muhmas"
                            Sorgu += " SET a_kesin = 1"
                            Sorgu += " WHERE (a_tur = " & 46 & ") AND (a_id = " & ID & ")"

                            SQL_KOS(Sorgu, False)

                            Sorgu = ""
                            Sorgu = "Update " & KUL.tper + "muhdet"
                            Sorgu += " SET a_kesin = 1"
                            Sorgu += " WHERE (a_tur = " & 46 & ") AND (a_id = " & ID & ")"

                            SQL_KOS(Sorgu, False)

                        End If

                    End If

                End If


            End If

            ' TA source documents are marked with type 46 and the voucher ID.
            Sorgu = "SELECT" & " " & "a_tur,a_id"
            Sorgu += " FROM tbl_gmuhent"
            Sorgu += " WHERE " & " (a_mftur = N'TA')"
            Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
            Sorgu += " GROUP BY a_tur,a_id"
            ' The TA document list uses the same date bounds as the TA rows.
            DT = SQL_TABLO(Sorgu, "T", False, False, False)

            For J = 0 To DT.Rows.Count - 1

                ' ID here is the type 46 voucher, since the TA block reassigns it whenever the
                ' chunk has TA rows.
                Muhasebelestir_Isaretle(NULN(DT, J, "a_tur"), NULN(DT, J, "a_id"), ID, 46)

            Next J

            ' The TE block repeats the same steps with type 47.
            If ComboBox2.Text = Sozlukde_Bul("Ayrı Kalacak", L_LISAN) Then
                Sorgu = ""
                Sorgu = "SELECT" & " " & "a_mftur, a_tarih, a_vtarih, a_tur, a_id, a_mhid, a_mhkod," & " " & "a_ack, a_borc, a_alacak, a_bno," & " " & "a_did, a_dkur"
                Sorgu += " FROM tbl_gmuhent"
                Sorgu += " WHERE (a_mftur = N'TE') "
                Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
                ' TE lines in the separate mode follow the source document order: date, type, id,
                ' with debit first.
                Sorgu += " ORDER BY " & " a_tarih, a_tur, a_id, a_borc DESC"
            End If
            ' The merged TE query has the same shape as the merged TA query.
            If ComboBox2.Text = Sozlukde_Bul("Belge Bazında Birleşir", L_LISAN) Then
                Sorgu = "SELECT" & " " & "a_mftur, a_tarih, a_vtarih, a_mhid, a_mhkod, " & " SUM(a_borc) AS a_borc, SUM(a_alacak) AS a_alacak ," & " " & "a_did, a_dkur, a_tur, a_ack, a_bno"
                Sorgu += " FROM tbl_gmuhent"
                Sorgu += " GROUP BY a_mftur, a_tarih, a_vtarih, a_mhkod, a_mhid, " & " a_did, a_dkur, a_tur, a_ack, a_bno"
                Sorgu += " HAVING " & " (a_mftur = N'TE')"
                Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
                ' Merged TE lines are ordered by account code, as for TA.
                Sorgu += " ORDER BY " & " a_mhkod "
            End If

            DT = SQL_TABLO(Sorgu, "DT", False, False, False)

            ' With no TE rows, the chunk gets no type 47 voucher.
            If DT.Rows.Count > 0 Then

                ' The type 47 voucher gets its own number series, taken only when the chunk has TE
                ' rows.
                ID = TSAY.MAX_FIS_MUH(47, 1)
                FNO = Trim(Str(ID))
                If FNO.Length < 10 Then FNO = New String("0"c, 10 - FNO.Length) & FNO

                ' SIRA restarts at 1 for the type 47 voucher.
                SIRA = 1


                Sorgu = ""
                Sorgu = "INSERT INTO" & " " & KUL.tper + "muhmas"
                Sorgu += " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_yevmno, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu) "
                Sorgu += " Select "
                Sorgu += " " & 47 & " as a_tur,"
                Sorgu += " " & ID & " as a_id,"
                Sorgu += " N'" & FNO & "' as a_kod,"
                Sorgu += " N'" & FNO & "' as a_bno,"
                If ACIKLAMA = "" Then
                    ' This is the same default text as the other two headers of the chunk.
                    Sorgu += " N'" & TR_UK & "-" & TR_UK1 & " Arası İşlemlerin Mahsubu' as a_ack,"
                Else
                    Sorgu += " N'" & ACIKLAMA & "' as a_ack,"
                End If
                Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                Sorgu += " " & ID & " as a_yevmno,"
                Sorgu += " " & 0 & " as a_borc,"
                Sorgu += " " & 0 & " as a_alacak,"
                Sorgu += " " & KUL.KOD & " as a_cuser,"
                Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                Sorgu += " " & KUL.KOD & " as a_muser,"
                Sorgu += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                Sorgu += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                Sorgu += " 0 as a_bloke,"
                Sorgu += " 0 as a_kesin,"
                ' The status rule is the same as for the other kinds.
                If ComboBox8.SelectedIndex = 0 Then
                    Sorgu += " 3 as a_statu;"
                Else
                    Sorgu += " 2 as a_statu;"
                End If

                SQL_KOS(Sorgu, False)

                ' The same row loop runs again, with 47 as a_tur.
                For J = 0 To DT.Rows.Count - 1

                    varmi = 0

                    If NULD(DT, J, "a_dkur") = 0 Then
                        KUR = 1
                    Else
                        KUR = NULD(DT, J, "a_dkur")
                    End If


                    ' Two-sided rows are split into a debit line and a credit line.
                    If NULD(DT, J, "a_borc") <> 0 And NULD(DT, J, "a_alacak") <> 0 Then

                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 47 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & NULD(DT, J, "a_borc") & " as a_borc,"
                        Sorgu += " " & 0 & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & (NULD(DT, J, "a_borc") / KUR) & " as a_dtut,"
                        Sorgu += " " & 0 & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        ' SIRA advances after a stored debit half.
                        If SQL_KOS(Sorgu, False) = True Then

                            varmi = 1
                            SIRA = SIRA + 1

                        End If

                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 47 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & 0 & " as a_borc,"
                        Sorgu += " " & NULD(DT, J, "a_alacak") & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & 0 & " as a_dtut,"
                        Sorgu += " " & (NULD(DT, J, "a_alacak") / KUR) & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        ' varmi is set if either half was stored.
                        If SQL_KOS(Sorgu, False) = True Then varmi = 1

                    Else

                        ' A single line carries both amounts when at least one is zero.
                        Sorgu = ""
                        Sorgu = "INSERT INTO" & " " & KUL.tper + "muhdet"
                        Sorgu += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, a_alacak, a_bloke, a_kesin, a_did, a_dkur, a_dtut, a_dtuta, a_belgetur) "
                        Sorgu += " Select "
                        Sorgu += " " & 47 & " as a_tur,"
                        Sorgu += " " & ID & " as a_id,"
                        Sorgu += " " & SIRA & " as a_sira,"
                        Sorgu += " " & SIRA & " as a_sirano,"
                        Sorgu += " N'" & TTAR.TR2UK(TR_UK1) & "' as a_tarih,"
                        Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_tarih")) & "' as a_btarih,"
                        If NULA(DT, J, "a_vtarih") <> "" Then
                            Sorgu += " N'" & TTAR.TR2UK(NULA(DT, J, "a_vtarih")) & "' as a_vtarih,"
                        Else
                            Sorgu += " Null ,"
                        End If
                        Sorgu += " " & NULN(DT, J, "a_mhid") & " as a_kod,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_ack"), "'", "''") & "' as a_ack,"
                        Sorgu += " N'" & Replace(NULA(DT, J, "a_bno"), "'", "''") & "' as a_bno,"
                        Sorgu += " " & NULD(DT, J, "a_borc") & " as a_borc,"
                        Sorgu += " " & NULD(DT, J, "a_alacak") & " as a_alacak,"
                        Sorgu += " 0 as a_bloke,"
                        Sorgu += " 0 as a_kesin,"
                        Sorgu += " " & NULN(DT, J, "a_did") & " as a_did,"
                        Sorgu += " " & KUR & " as a_dkur,"
                        Sorgu += " " & (NULD(DT, J, "a_borc") / KUR) & " as a_dtut,"
                        Sorgu += " " & (NULD(DT, J, "a_alacak") / KUR) & " as a_dtuta,"
                        Sorgu += " " & NULN(DT, J, "a_tur") & " as a_belgetur;"

                        If SQL_KOS(Sorgu, False) = True Then varmi = 1

                    End If

                    ' SIRA steps once per staged row.
                    SIRA = SIRA + 1

                    If varmi = 1 Then

                        BORC += NULD(DT, J, "a_borc")
                        ALACAK += NULD(DT, J, "a_alacak")
                        ' The account balance is updated once per row that had a stored line.
                        HPS.F_HP_bakiye_isle(NULA(DT, J, "a_mhkod"), NULD(DT, J, "a_borc"), NULD(DT, J, "a_alacak"))

                    End If

                Next J


                ' As for type 45, the header totals come from the stored type 47 lines.
                Sorgu = ""
                ' The sums are read only for the type 47 voucher.
                Sorgu = "Select sum(a_borc)as Borc, sum(a_alacak) as Alacak "
                Sorgu += " FROM " & KUL.tper + "muhdet "
                Sorgu += " WHERE (a_tur = 47) AND (a_id = " & ID & ")"

                DT_K = SQL_TABLO(Sorgu, "T", False, False, False)

                BORC = NULD(DT_K, 0, "Borc")
                ALACAK = NULD(DT_K, 0, "Alacak")

                Sorgu = ""
                Sorgu = "Update " & KUL.tper + "muhmas"
                Sorgu += " SET a_borc = " & BORC & ", a_alacak = " & ALACAK & ""
                Sorgu += " WHERE (a_tur = 47) AND (a_id = " & ID & ")"

                ' The type 47 header receives the re-read totals.
                SQL_KOS(Sorgu, False)

                ' An unequal type 47 voucher is not copied and keeps a_kesin = 0.
                If Kurus(BORC, 2) = Kurus(ALACAK, 2) Then

                    Sorgu = ""
                    Sorgu += " INSERT INTO" & " " & KUL.tper + "mizmas " & " (a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, "
                    Sorgu += " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu)"
                    Sorgu += " SELECT a_tur, a_id, a_kod, a_bno, a_yevmno, a_tarih, a_ack, a_borc, a_alacak, a_cuser, a_cdate, a_ctime, "
                    Sorgu += " a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_statu"
                    Sorgu += " FROM   " & KUL.tper + "muhmas"
                    Sorgu += " WHERE  (a_tur = " & 47 & ") AND (a_id = " & ID & ")"

                    ' The type 47 header is copied to mizmas first, and its lines follow only when
                    ' this returns True.
                    If SQL_KOS(Sorgu, True) Then

                        Sorgu = ""
                        Sorgu += " INSERT INTO" & " " & KUL.tper + "mizdet" & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, "
                        Sorgu += " a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_dtuta, a_belgetur)"
                        Sorgu += " SELECT a_tur, a_id, a_sira, a_sirano, a_tarih, a_btarih, a_vtarih, a_kod, a_ack, a_bno, a_borc, "
                        Sorgu += " a_alacak, a_bloke, a_kesin, a_did, a_dtut, a_dkur , a_dtuta, a_belgetur"
                        Sorgu += " FROM   " & KUL.tper + "muhdet"
                        Sorgu += " WHERE  (a_tur = " & 47 & ") AND (a_id = " & ID & ")"

                        ' a_kesin on muhmas and muhdet is raised only after both type 47 copies
                        ' return True.
                        If SQL_KOS(Sorgu, True) Then

                            Sorgu = ""
                            Sorgu = "Update " & KUL.tper + "muhmas"
                            Sorgu += " SET a_kesin = 1"
                            Sorgu += " WHERE (a_tur = " & 47 & ") AND (a_id = " & ID & ")"

                            SQL_KOS(Sorgu, False)

                            Sorgu = ""
                            Sorgu = "Update " & KUL.tper + "muhdet"
                            Sorgu += " SET a_kesin = 1"
                            Sorgu += " WHERE (a_tur = " & 47 & ") AND (a_id = " & ID & ")"

                            SQL_KOS(Sorgu, False)


                        End If

                    End If

                End If


            End If

            ' TE source documents are marked with type 47 and the voucher ID.
            Sorgu = "SELECT" & " " & "a_tur,a_id"
            ' The TE document list uses the same date bounds as the TE rows.
            Sorgu += " FROM tbl_gmuhent"
            Sorgu += " WHERE " & " (a_mftur = N'TE')"
            Sorgu += " AND " & " (a_tarih BETWEEN '" & TTAR.TR2UK(TR_UK) & "' AND '" & TTAR.TR2UK(TR_UK1) & "')"
            Sorgu += " GROUP BY a_tur,a_id"
            DT = SQL_TABLO(Sorgu, "T", False, False, False)

            For J = 0 To DT.Rows.Count - 1

                ' Each TE document is marked with the type 47 voucher of this chunk.
                Muhasebelestir_Isaretle(NULN(DT, J, "a_tur"), NULN(DT, J, "a_id"), ID, 47)

            Next J

            ' The loop ends only after the clipped final chunk has been processed. A range shorter
            ' than one chunk is handled in a single pass.
            If Bt1 = St1 Then

                ' Leaving the loop here means the last chunk, which ended on St1, has had all
                ' three kinds posted and marked.
                Exit Do

            Else

                ' The next chunk starts N days after the previous start, read back from TR_UK. For
                ' example, 01.03 with N = 7 gives 08.03 to 14.03, and that end is clipped again on
                ' the next pass.
                Bt = DateAdd(DateInterval.Day, Val(CB_Gunsay.SelectedValue), CDate(TR_UK))
                ' The new end is again start + N - 1, and it is compared with St1 at the top of
                ' the next pass.
                Bt1 = DateAdd(DateInterval.Day, Val(CB_Gunsay.SelectedValue) - 1, Bt)


            End If

        Loop

        ' TMP_SIL runs once, after every chunk in the range has been posted.
        TMP_SIL()

    End Sub

End Class
