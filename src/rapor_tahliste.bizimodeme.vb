' Builds a per-user worklist in tbl_gtahsilatliste for one account (cari), then spreads that
' account's total of outgoing funds over the listed entries in order. ComboBox2 picks the
' selection mode. In "Gün" mode, stkhmas rows are kept by their age in days against TextBox2. In
' "Tarih" mode, they are kept by a due-date range. Both modes first copy qualifying nakitgc rows.
' The final pass then updates every open row of this user and account with day counts, paid amount
' and remainder.
Imports eyaz.eyazdll4
Partial Public Class rapor_tahliste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lower and upper bounds of the due-date range used only in "Tarih" mode; their inner TextBox1
    ''' text is passed through TTAR.TR2UK and escaped before going into SQL.
    ''' </summary>
    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Ttextbox2 As eyaz.TbTarih

    ''' <summary>
    ''' Every inserted row is tagged with a_user = Val(KUL.KOD), and the final read and update
    ''' filter on the same value, so the allocation only touches this user's rows.
    ''' </summary>
    Public Sub bizimodeme(ByVal cari As Int64)
        Dim toplam, kalan As Double
        Dim sql As String
        Dim dt, dt1 As DataTable
        dt = New DataTable
        dt1 = New DataTable
        Dim s As Integer
        Dim tarih, tarih1 As Date
        Dim farkgun, farkgun1, farkgun2 As Int64
        ' sec is set only inside a matching Case; if ComboBox3.Text is none of the five operators,
        ' sec keeps its previous value, starting as False.
        Dim sec As Boolean = False
        Dim toplam1 As Double
        ' The mode text is compared with the dictionary translation, so the check follows the
        ' current interface language.
        If ComboBox2.Text = Sozlukde_Bul("Gün", L_LISAN) Then
            sql = ""
            ' Copies nakitgc rows of type 23 with gc 'C' for this account, starting the remaining
            ' amount at the full a_mebla.
            sql = "INSERT INTO tbl_gtahsilatliste"
            sql += " (a_user, a_gc, a_tur, a_id, a_bno, a_tarih, a_vadetarihi, a_cari_id, a_ambar_id, a_tuttop, a_ka, a_kalantop)"
            sql += " SELECT " & Val(KUL.KOD) & " As a_user, a_gc, a_tur, a_id, a_belgeno, a_tarih, a_vtarih, a_cari_id, 0, a_mebla, 'A' AS Expr3, a_mebla AS mebla"
            sql += " FROM " & KUL.tper & "nakitgc"
            ' The a_yer group always contains 'CARI'; each checked box adds an OR inside the
            ' parenthesis, which is closed after the last check.
            sql += " WHERE (a_cari_id = " & cari & ")" & " AND (a_tur = 23) AND (a_gc = N'C')" & " AND (a_yer = N'CARI'"
            If CheckBox7.Checked Then sql += " or a_yer = N'CARI-VİRMAN' "
            If CheckBox1.Checked Then sql += " or a_yer = N'KASA' "
            If CheckBox2.Checked Then sql += " or a_yer = N'ÇEK GİRİŞİ' or a_yer = N'CEKSENET' or a_yer=N'ÇSBORDRO' "
            If CheckBox3.Checked Then sql += " or a_yer = N'BANKA' "
            If CheckBox5.Checked Then sql += " or a_yer = N'CARI-DEVİR' "
            sql += ")"
            sql += " ORDER BY a_tarih"
            SQL_KOS(sql)

            sql = ""
            ' Fetches candidate stkhmas rows; the age filter is applied per row in code, and each
            ' kept row is inserted separately.
            sql = "SELECT a_gc, a_tur, a_id, a_tarih, a_vadetarihi, a_cari_id"
            sql += " FROM " & KUL.tper & "stkhmas"
            sql += " WHERE (a_cari_id = " & cari & ") AND (a_gc = N'G')" & " AND (a_ka = N'A')"
            sql += " ORDER BY a_tarih"
            dt = SQL_TABLO(sql)
            If dt.Rows.Count > 0 Then
                For s = 0 To dt.Rows.Count - 1
                    tarih = NULA(dt, s, "a_tarih")
                    ' A row without a due date uses KUL.btar instead.
                    If NULA(dt, s, "a_vadetarihi") = "" Then tarih1 = KUL.btar Else tarih1 = NULA(dt, s, "a_vadetarihi")
                    ' Only farkgun drives the filter. Example: a_tarih 1 March and TTAR.TARIH 31
                    ' March give 30, and with ">=" and TextBox2 "30" the row is kept; non-numeric
                    ' TextBox2 text makes Val return 0.
                    farkgun = DateDiff("d", tarih, TTAR.TARIH)
                    farkgun1 = DateDiff("d", tarih, tarih1)
                    farkgun2 = DateDiff("d", tarih1, TTAR.TARIH)
                    Select Case ComboBox3.Text
                        Case ">"
                            If farkgun > Val(TextBox2.Text) Then sec = True Else sec = False
                        Case ">="
                            If farkgun >= Val(TextBox2.Text) Then sec = True Else sec = False
                        Case "<"
                            If farkgun < Val(TextBox2.Text) Then sec = True Else sec = False
                        Case "<="
                            If farkgun <= Val(TextBox2.Text) Then sec = True Else sec = False
                        Case "="
                            If farkgun = Val(TextBox2.Text) Then sec = True Else sec = False
                    End Select
                    ' Re-selects the same row by a_tur and a_id, with a_kalantop starting at
                    ' a_tuttop.
                    If sec = True Then
                        sql = ""
                        sql = "INSERT INTO tbl_gtahsilatliste"
                        sql += " (a_user, a_gc, a_tur, a_id, a_bno, a_tarih, a_vadetarihi, a_cari_id, a_fattur, a_ambar_id, a_tuttop, a_ka, a_kalantop)"
                        sql += " SELECT " & Val(KUL.KOD) & " As a_user, a_gc, a_tur, a_id, a_bno, a_tarih, a_vadetarihi, a_cari_id, a_fattur, a_ambar_id, a_tuttop, a_ka, a_tuttop"
                        sql += " FROM " & KUL.tper & "stkhmas"
                        sql += " WHERE (a_ka = N'A')" & " AND (a_tur = " & NULN(dt, s, "a_tur") & ") AND (a_id = " & NULN(dt, s, "a_id") & ") AND (a_gc = N'G') AND (a_cari_id = " & cari & ")"
                        sql += " ORDER BY a_tarih"
                        SQL_KOS(sql)
                    End If
                Next
            End If
        End If

        ' Same nakitgc copy as above; the stkhmas rows are instead filtered in SQL by a_vadetarihi
        ' between the two boxes, inclusive of both ends.
        If ComboBox2.Text = Sozlukde_Bul("Tarih", L_LISAN) Then
            sql = ""
            sql = "INSERT INTO tbl_gtahsilatliste"
            sql += " (a_user, a_gc, a_tur, a_id, a_bno, a_tarih, a_vadetarihi, a_cari_id, a_ambar_id, a_tuttop, a_ka, a_kalantop)"
            sql += " SELECT " & Val(KUL.KOD) & " As a_user, a_gc, a_tur, a_id, a_belgeno, a_tarih, a_vtarih, a_cari_id, 0, a_mebla, 'A' AS Expr3, a_mebla AS mebla"
            sql += " FROM " & KUL.tper & "nakitgc"
            sql += " WHERE (a_cari_id = " & cari & ")" & " AND (a_tur = 23) AND (a_gc = N'C')" & " AND (a_yer = N'CARI' "
            If CheckBox7.Checked Then sql += " or a_yer = N'CARI-VİRMAN' "
            If CheckBox1.Checked Then sql += " or a_yer = N'KASA' "
            If CheckBox2.Checked Then sql += " or a_yer = N'ÇEK GİRİŞİ' or a_yer = N'CEKSENET' or a_yer=N'ÇSBORDRO' "
            If CheckBox3.Checked Then sql += " or a_yer = N'BANKA' "
            If CheckBox5.Checked Then sql += " or a_yer = N'CARI-DEVİR' "
            sql += ")"
            sql += " ORDER BY a_tarih"
            SQL_KOS(sql)

            sql = ""
            sql = "INSERT INTO tbl_gtahsilatliste"
            sql += " (a_user, a_gc, a_tur, a_id, a_bno, a_tarih, a_vadetarihi, a_cari_id, a_fattur, a_ambar_id, a_tuttop, a_ka, a_kalantop)"
            sql += " SELECT " & Val(KUL.KOD) & " as a_user, a_gc, a_tur, a_id, a_bno, a_tarih, a_vadetarihi, a_cari_id, a_fattur, a_ambar_id, a_tuttop, a_ka, a_tuttop"
            sql += " FROM " & KUL.tper & "stkhmas"
            sql += " WHERE (a_ka = N'A')" & " AND (a_gc = N'G')" & " AND (a_cari_id = " & cari & ")" & " AND (a_vadetarihi BETWEEN N'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' AND N'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "')"
            sql += " ORDER BY a_tarih"
            SQL_KOS(sql)
        End If

        ' toplam1 collects the amount to distribute: nakitgc type 24 rows not tagged 'FATURA',
        ' plus stkhmas rows with gc 'C'.
        sql = ""
        sql = "SELECT SUM(a_mebla) AS toplam"
        sql += " FROM " & KUL.tper & "nakitgc"
        sql += " WHERE (a_tur = 24)" & " AND (a_yer <> 'FATURA') AND (a_cari_id = " & cari & ")"
        dt = SQL_TABLO(sql)
        toplam1 = NULD(dt, 0, "toplam")
        sql = ""
        sql = "SELECT SUM(a_tuttop) AS toplam"
        sql += " FROM " & KUL.tper & "stkhmas"
        sql += " WHERE (a_gc = N'C') AND (a_cari_id = " & cari & ")" & " AND (a_ka = N'A')"
        dt = SQL_TABLO(sql)
        toplam1 += NULD(dt, 0, "toplam")
        ' An aggregate without GROUP BY returns one row, so this block normally runs even when the
        ' sum is empty.
        If dt.Rows.Count > 0 Then

            sql = ""
            sql = "SELECT a_kalantop, a_tarih, a_vadetarihi, a_gc, a_tur, a_id"
            sql += " FROM tbl_gtahsilatliste"
            ' Only rows still owing are read; CheckBox4 chooses due-date order over document-date
            ' order, which decides which rows are paid first.
            sql += " WHERE(a_kalantop <> 0)" & " AND (a_cari_id = " & cari & ") AND (a_user = " & Val(KUL.KOD) & ")"
            If CheckBox4.Checked Then
                sql += " ORDER BY a_vadetarihi"
            Else
                sql += " ORDER BY a_tarih"
            End If
            dt1 = SQL_TABLO(sql)
            If dt1.Rows.Count > 0 Then
                For s = 0 To dt1.Rows.Count - 1
                    ' Entries are paid in order from toplam1. Example: toplam1 150, rows 100 and
                    ' 80. The first row is paid 100 with 0 left, leaving toplam1 at 50. The second
                    ' is paid 50 with 30 left, and toplam1 drops to 0. Any later row is paid 0 and
                    ' keeps its full amount. An amount equal to toplam1 takes the second branch
                    ' and ends with 0 left.
                    If NULD(dt1, s, "a_kalantop") < toplam1 Then
                        toplam = NULD(dt1, s, "a_kalantop")
                        kalan = 0
                        toplam1 -= toplam
                    ElseIf NULD(dt1, s, "a_kalantop") >= toplam1 Then
                        toplam = toplam1
                        kalan = NULD(dt1, s, "a_kalantop") - toplam1
                        toplam1 = 0
                    End If

                    tarih = NULA(dt1, s, "a_tarih")
                    If NULA(dt1, s, "a_vadetarihi") = "" Then tarih1 = KUL.btar Else tarih1 = NULA(dt1, s, "a_vadetarihi")
                    ' farkgun counts days from the document date to TTAR.TARIH, farkgun1 from the
                    ' document date to the due date, and farkgun2 from the due date to TTAR.TARIH,
                    ' which is negative while not yet due.
                    farkgun = DateDiff("d", tarih, TTAR.TARIH)
                    farkgun1 = DateDiff("d", tarih, tarih1)
                    farkgun2 = DateDiff("d", tarih1, TTAR.TARIH)

                    sql = ""
                    sql = "Update tbl_gtahsilatliste"
                    sql += " SET a_farkgun = " & farkgun & ", a_vadegun = " & farkgun1 & ", a_gecgun = " & farkgun2 & ", a_odenetop = " & toplam & ", a_kalantop = " & kalan & ""
                    ' The row is matched by gc, type, id, account and user, the same key it was
                    ' read with.
                    sql += " WHERE (a_gc = N'" & NULA(dt1, s, "a_gc") & "') AND (a_tur = " & NULN(dt1, s, "a_tur") & ") AND (a_id = " & NULN(dt1, s, "a_id") & ") and (a_cari_id = " & cari & ")"
                    sql += " AND (a_user = " & Val(KUL.KOD) & ")"

                    SQL_KOS(sql)
                Next
            End If
        End If
    End Sub
End Class
