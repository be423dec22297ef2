' Builds a two-week collection report per customer. Each receivable row with a nonzero remaining
' amount is sorted by its due date into this week, next week, later or overdue, and is added into
' this user's rows of tbl_gaytahsilatliste, with one row per customer and year. The input is
' ordered by a_cari_id, so the per-customer running sums live in local variables and are reset
' whenever the id changes, and the overdue average days are written at that point. The stored rows
' are then joined with the customer table and shown in r_haftatahliste.frx.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_tahliste
    Inherits System.Windows.Forms.Form

    Sub hafta()
        ' RAPOR
        Dim Y_RAPOR_YARAT As New RAPOR_YARAT()

        Dim sql As String

        Dim j As Integer = 0
        Dim n As Integer = 0

        Dim tablo1 As New DataTable

        Dim yil As Int64 = 0
        Dim yil1 As Int64 = 0

        Dim cari As Int64 = 0
        Dim cari0 As Int64 = 0

        Dim tut As Double = 0
        Dim ode As Double = 0
        Dim kalan As Double = 0

        Dim gec As Double = 0

        Dim ytut01 As Double = 0

        Dim aytut As Double = 0

        Dim ki1 As Integer = 0

        Dim guntk As Long

        Dim gtut As Long

        Dim tar1 As Date
        Dim tar2 As Date
        Dim tar3 As Date
        Dim tar4 As Date
        Dim tar5 As Date

        ' Running overdue remaining total for the current customer. a_geckalantop is set to this
        ' value, not incremented by it.
        Dim ort As Double
        ' key(1) and key(2) are the current customer's running remaining totals for this week and
        ' next week, indexed by ki1, so only slots 1 and 2 are filled.
        Dim key(2) As Double
        Dim kalant As Double = 0

        ' gtoplam adds up overdue days and gtoplam2 counts overdue rows for the current customer,
        ' and their ratio becomes a_gecgun.
        Dim gtoplam As Long = 0
        Dim gtoplam2 As Long = 0

        Dim CariTable As New DataTable

        ' Two seven-day windows: this week is tar1 to tar1+6, next week is tar1+7 to tar1+13.
        tar1 = TTAR.TARIH
        tar2 = DateAdd(DateInterval.Day, 6, tar1)
        tar3 = DateAdd(DateInterval.Day, 1, tar2)
        tar4 = DateAdd(DateInterval.Day, 6, tar3)

        ' ki1 picks the target columns. The values 1 and 2 name a_tuttop1 or a_tuttop2 and their
        ' partners, 13 picks the later (sonra) totals and 0 picks the overdue (gec) totals.
        ki1 = 1

        yil = Year(TTAR.TAR)
        ' yil1 keeps the report date's year for the whole run and is the lower bound both for
        ' stored years and for the final select.
        yil1 = Year(TTAR.TAR)

        sql = ""
        ' Clears this user's earlier results so a rerun does not add to them.
        sql = "DELETE FROM tbl_gaytahsilatliste"
        sql = sql & " WHERE(a_user = " & KUL.KOD & ")"

        SQL_KOS(sql, False)

        ' Muavin (hareketlerin cariye göre toplandığı) göre tablo yapılıyor
        sql = ""
        ' Grouping includes a_vadetarihi itself, so each result row is one customer and one due
        ' date, and WEEK and YEAR only restate that date.
        sql = "SELECT TOP 100 PERCENT a_cari_id, { fn WEEK(a_vadetarihi) } AS hafta, YEAR(a_vadetarihi) AS yil, a_vadetarihi,"
        sql = sql & " SUM(a_tuttop) AS toplam,"
        sql = sql & "  SUM(a_odenetop) AS odenen,"
        sql = sql & " SUM(a_kalantop) AS kalan"

        ' Alınacaklar listesi

        sql = sql & " FROM tbl_gtahsilatliste"
        sql = sql & " GROUP BY a_cari_id, { fn WEEK(a_vadetarihi) }, YEAR(a_vadetarihi), a_vadetarihi"
        ' Ordering by a_cari_id first is what lets the loop detect the end of a customer through a
        ' change of id.
        sql = sql & " ORDER BY a_cari_id, YEAR(a_vadetarihi), { fn WEEK(a_vadetarihi) }"

        tablo1 = SQL_TABLO(sql, "T", False, False, False)

        ' With no receivable rows, no report is opened.
        If tablo1.Rows.Count > 0 Then

            For j = 0 To tablo1.Rows.Count - 1

                yil = NULN(tablo1, j, "yil")

                ' A missing due year falls back to the chosen date's year when sorting by date,
                ' otherwise to the report year.
                If yil = 0 Then
                    If ComboBox2.Text = Sozlukde_Bul("Tarih", L_LISAN) Then
                        yil = Year(Ttextbox1.TextBox1.Text)
                    Else
                        yil = Year(TTAR.TAR)
                    End If
                End If

                ' The year is never earlier than the report date's year.
                If yil1 > yil Then
                    yil = yil1
                End If

                cari = NULN(tablo1, j, "a_cari_id")

                ' Rows arrive ordered by a_cari_id, so a change of id means the previous customer
                ' (cari0) is finished. Its overdue days total is divided by its overdue row count,
                ' e.g. 10 and 20 days give 30 / 2 = 15, and the per-customer running sums are
                ' reset.
                If cari <> cari0 Then
                    key(1) = 0
                    key(2) = 0
                    kalant = 0
                    ort = 0
                    If gtoplam2 <> 0 Then
                        sql = ""
                        sql = "Update tbl_gaytahsilatliste"
                        sql = sql & " SET a_gecgun = " & (gtoplam / gtoplam2) & ""
                        ' There is no a_yil filter, so every year row of that customer receives
                        ' the same average.
                        sql = sql & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & cari0 & ")"

                        SQL_KOS(sql, False)
                    End If
                    gtoplam = 0
                    gtoplam2 = 0
                End If

                ' cari0 starts at 0, so a first row with a nonzero id also takes the reset path,
                ' and nothing is written then because gtoplam2 is still 0.
                cari0 = cari

                tut = NULD(tablo1, j, "toplam")
                ode = NULD(tablo1, j, "odenen")
                kalan = NULD(tablo1, j, "kalan")

                sql = NULA(tablo1, j, "a_vadetarihi")
                ' An empty due date is treated as KUL.btar.
                If sql = "" Then
                    tar5 = CDate(KUL.btar)
                Else
                    tar5 = CDate(sql)
                End If

                ' Rows with zero remaining are skipped entirely, so their total and paid amounts
                ' reach no column.
                If kalan <> 0 Then

                    ' Both ends are inclusive, so a due date equal to tar2 counts as this week.
                    If tar5 >= tar1 And tar5 <= tar2 Then
                        ki1 = 1
                        key(ki1) = key(ki1) + kalan
                    ElseIf tar5 >= tar3 And tar5 <= tar4 Then
                        ki1 = 2
                        key(ki1) = key(ki1) + kalan
                    ElseIf tar5 > tar3 Then
                        ' Only dates after tar4 get here, because dates from tar3 to tar4 matched
                        ' the branch above.
                        ki1 = 13
                        kalant = kalant + kalan

                    Else
                        ki1 = 0
                        ' Days from the due date to the start of this week, e.g. due 10 days
                        ' before tar1 adds 10.
                        gtoplam = gtoplam + DateDiff(DateInterval.Day, tar5, tar1, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        gtoplam2 = gtoplam2 + 1
                        ort = ort + kalan
                    End If

                    sql = ""
                    ' The row key is user, customer and year, so a customer whose due dates fall
                    ' in different years gets one row per year, while the running totals above are
                    ' kept per customer.
                    sql = "IF NOT EXISTS (SELECT * FROM tbl_gaytahsilatliste WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & cari & ") AND (a_yil = " & yil & "))"
                    sql = sql & " INSERT INTO tbl_gaytahsilatliste"
                    sql = sql & " (a_user, a_cari_id, a_yil)"
                    sql = sql & " VALUES(" & KUL.KOD & ", " & cari & ", " & yil & ")"

                    SQL_KOS(sql, False)

                    Select Case ki1
                        Case 0
                            sql = ""
                            sql = "Update tbl_gaytahsilatliste"
                            ' Total and paid are added to what the row already holds, but
                            ' remaining and days are overwritten with the customer's running
                            ' values, which already include the earlier rows. The days value is
                            ' later replaced by the average once the customer ends.
                            sql = sql & " SET " _
                                & " a_gectuttop = ISNULL(a_gectuttop, 0) + " & tut & ", a_gecodenetop = ISNULL(a_gecodenetop, 0) + " & ode & ", a_geckalantop = " _
                                & ort & ", a_gecgun = " & gtoplam & ""
                            sql = sql & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & cari & ") AND (a_yil = " & yil & ")"

                            SQL_KOS(sql)
                        Case 13
                            sql = ""
                            sql = "Update tbl_gaytahsilatliste"
                            ' This follows the overdue pattern: total and paid accumulate in the
                            ' row, and remaining is set to the running later total.
                            sql = sql & " SET " _
                                & " a_sonratuttop = ISNULL(a_sonratuttop, 0) + " & tut & ", a_sonraodenetop = ISNULL(a_sonraodenetop, 0) + " & ode & ", a_sonrakalantop = " _
                                & kalant & ""
                            sql = sql & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & cari & ") AND (a_yil = " & yil & ")"

                            SQL_KOS(sql)
                        Case Else
                            sql = ""
                            sql = "Update tbl_gaytahsilatliste"
                            ' The column names are built from ki1, so for example ki1 = 2 gives
                            ' a_tuttop2, a_odenetop2 and a_kalantop2.
                            sql = sql & " SET " _
                                & " a_tuttop" & ki1 & " = ISNULL(a_tuttop" & ki1 & ", 0) + " & tut & ", a_odenetop" & ki1 & " = ISNULL(a_odenetop" & ki1 & ", 0) + " & ode & ", a_kalantop" & ki1 _
                                & " = " & key(ki1) & ""
                            sql = sql & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & cari & ") AND (a_yil = " & yil & ")"

                            SQL_KOS(sql)
                    End Select

                End If

            Next

            ' No id change follows the last customer, so its average is written here. For example,
            ' overdue rows of 5, 10 and 15 days give 30 / 3 = 10.
            If gtoplam2 <> 0 Then
                sql = ""
                sql = "Update tbl_gaytahsilatliste"
                sql = sql & " SET a_gecgun = " & (gtoplam / gtoplam2) & ""
                sql = sql & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & cari0 & ")"

                SQL_KOS(sql, False)
            End If

            sql = ""


            sql = sql & " SELECT "

            ' Quotes in the company name are doubled so the SQL literal stays closed.
            sql = sql & " tbl_gaytahsilatliste.a_user, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma,"

            sql = sql & " tbl_gaytahsilatliste.a_tuttop1 AS TUT1, tbl_gaytahsilatliste.a_odenetop1 AS ODE1, tbl_gaytahsilatliste.a_kalantop1 AS KALAN1,"

            sql = sql & " tbl_gaytahsilatliste.a_tuttop2 AS TUT2, tbl_gaytahsilatliste.a_odenetop2 AS ODE2, tbl_gaytahsilatliste.a_kalantop2 AS KALAN2,"

            ' The week labels are the dates converted to text in the current culture's date
            ' format, because a Date joined to a string converts that way.
            sql = sql & " N'" & tar1 & " - " & tar2 & "' AS AD1,"

            sql = sql & " N'" & tar3 & " - " & tar4 & "' AS AD2,"

            sql = sql & " tbl_gaytahsilatliste.a_sonratuttop, tbl_gaytahsilatliste.a_sonraodenetop, tbl_gaytahsilatliste.a_sonrakalantop,"

            sql = sql & " tbl_gaytahsilatliste.a_gectuttop, tbl_gaytahsilatliste.a_gecodenetop, tbl_gaytahsilatliste.a_geckalantop, tbl_gaytahsilatliste.a_gecgun "
            sql = sql & " FROM tbl_gaytahsilatliste INNER JOIN"

            sql = sql & " " & KUL.tfrm & "cari ON tbl_gaytahsilatliste.a_cari_id = " & KUL.tfrm & "cari.a_id"


            ' No stored year is earlier than yil1, the report date's year.
            sql = sql & " WHERE(tbl_gaytahsilatliste.a_user = " & KUL.KOD & ") AND (a_yil >= " & yil1 & ")"

            ' If neither sort option matches, no ORDER BY is added.
            If ComboBox4.Text = Sozlukde_Bul("Cari Kodu", L_LISAN) Then

                sql = sql & " ORDER BY dbo." & KUL.tfrm & "cari.a_kod"

            End If

            If ComboBox4.Text = Sozlukde_Bul("Cari Adı", L_LISAN) Then

                sql = sql & " ORDER BY dbo." & KUL.tfrm & "cari.a_adi"

            End If


            CariTable = SQL_TABLO(sql, "CARI", True, True, True)

            Dim AdetT As New DataTable
            ' This is a one-row table whose single column holds the number of customer rows
            ' returned, and it is passed to the report as R_VERI1.
            AdetT.Columns.Add("adet")
            ' Str puts a leading space before a positive count.
            AdetT.Rows.Add(Str(CariTable.Rows.Count))

            Dim Rpr As New FR_Goster

            Rpr.R_TUR = "DATA1"
            Rpr.R_DOSYA = "r_haftatahliste.frx"
            Rpr.R_VERI = CariTable
            Rpr.R_VERI1 = AdetT
            Rpr.R_SQL = ""
            Rpr.MdiParent = F_ANA
            Rpr.Show()

        End If
    End Sub


End Class
