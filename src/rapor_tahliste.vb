' Builds a collection report for the current user from tbl_gtahsilatliste joined to the customer
' table whose name is prefixed by KUL.tfrm. Each report routine, when a balance operator is chosen
' in ComboBox6, first deletes the user's rows for customers whose balance fails that test against
' Tsayi1.D_Deger, then lists the remaining open rows in DGV1. A second query without the join,
' using the same filters, feeds invoice-weighted averages of term days and overdue days into
' ORT_V_GUN and Label22, a back-dated average date into ORT_V_TAR and a summed remaining amount
' into Label7. The day filter reaches the SQL only when ComboBox3 holds an operator that
' GecerliOperator accepts.
Imports eyaz.eyazdll4

Partial Public Class rapor_tahliste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Label7 doubles as a running total: both routines add each remaining amount to whatever
    ''' number it already shows, then reformat it.
    ''' </summary>
    Friend WithEvents Label7 As Label
    ''' <summary>
    ''' TextBox2 holds the day threshold for the a_farkgun filter; its text passes through Val, so
    ''' non-numeric input becomes 0 and the value placed in the SQL stays numeric.
    ''' </summary>
    Friend WithEvents TextBox2 As TextBox
    ''' <summary>
    ''' ORT_V_GUN receives the invoice-weighted average term in days.
    ''' </summary>
    Friend WithEvents ORT_V_GUN As Label
    ''' <summary>
    ''' ComboBox2 turns the day filter on only when its text equals the localized word that
    ''' Sozlukde_Bul returns for "Gün".
    ''' </summary>
    Friend WithEvents ComboBox2 As ComboBox

    ''' <summary>
    ''' Exact-match whitelist: ComboBox3.Text is concatenated into SQL only when it is one of these
    ''' seven strings, otherwise the day filter is left out entirely.
    ''' </summary>
    Private Shared Function GecerliOperator(ByVal op As String) As Boolean
        Return Array.IndexOf(New String() {"=", "<>", "!=", "<", ">", "<=", ">="}, op) >= 0
    End Function

    ''' <summary>
    ''' The grid here lists rows with any nonzero remaining amount, negative ones included.
    ''' </summary>
    Public Sub bizeodeme_goster()
        Dim Str4 As String
        Dim tablo As New DataTable
        Dim tablo1 As New DataTable
        Dim tablol As New DataTable
        Dim fark As String
        fark = ""
        Dim satır As Integer = 0
        Dim vad As Double
        Dim Gecgun As Double
        Dim tops As Double
        If Me.ComboBox6.Text <> "" Then
            ' Inverts the chosen operator so the query finds the customers to drop: choosing ">="
            ' with Tsayi1 at 1000 selects balances below 1000. Only these five operators are
            ' mapped.
            Select Case Me.ComboBox6.Text
                Case ">="
                    fark = "<"
                Case ">"
                    fark = "<="
                Case "<="
                    fark = ">"
                Case "<"
                    fark = ">="
                Case "="
                    fark = "<>"
            End Select
            str4 = "SELECT tbl_gtahsilatliste.a_user, tbl_gtahsilatliste.a_cari_id, " & KUL.tfrm & "cari.a_bakiye"
            str4 = str4 & " FROM tbl_gtahsilatliste INNER JOIN"
            str4 = str4 & " " & KUL.tfrm & "cari ON tbl_gtahsilatliste.a_cari_id = " & KUL.tfrm & "cari.a_id"
            str4 = str4 & " GROUP BY tbl_gtahsilatliste.a_user, tbl_gtahsilatliste.a_cari_id, " & KUL.tfrm & "cari.a_bakiye"
            ' GROUP BY yields one row per customer of this user, so each customer's rows are
            ' deleted by a single statement in the loop below.
            str4 = str4 & " HAVING (" & KUL.tfrm & "cari.a_bakiye " & fark & " " & Tsayi1.D_Deger & ") AND (tbl_gtahsilatliste.a_user = " & Val(KUL.KOD) & ")"
            tablol = SQL_TABLO(str4, "TABLO1", False, False, False)
            ' These deletes remove the filtered-out customers' rows from tbl_gtahsilatliste itself
            ' for this user, not just from the displayed grid.
            While satır <= tablol.Rows.Count - 1
                str4 = ""
                str4 = "DELETE "
                str4 = str4 & " FROM tbl_gtahsilatliste"
                str4 = str4 & " WHERE a_user = " & Val(KUL.KOD) & " AND a_cari_id = " & NULA(tablol, satır, "a_cari_id")
                SQL_KOS(str4, False)
                satır = satır + 1
            End While
        End If

        str4 = ""
        str4 = "SELECT tbl_gtahsilatliste.a_bno, tbl_gtahsilatliste.a_tarih, tbl_gtahsilatliste.a_vadetarihi, tbl_gtahsilatliste.a_tahsiltarihi, tbl_gtahsilatliste.a_tuttop, tbl_gtahsilatliste.a_odenetop, "
        str4 = str4 & " tbl_gtahsilatliste.a_kalantop, tbl_gtahsilatliste.a_ack, tbl_gtahsilatliste.a_farkgun, tbl_gtahsilatliste.a_vadegun, tbl_gtahsilatliste.a_gecgun, tbl_gtahsilatliste.a_odegun, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, "
        str4 = str4 & " " & KUL.tfrm & "cari.a_vguna, "
        str4 = str4 & " " & KUL.tfrm & "cari.a_vguns "
        str4 = str4 & " FROM tbl_gtahsilatliste INNER JOIN"
        str4 = str4 & " " & KUL.tfrm & "cari ON tbl_gtahsilatliste.a_cari_id = " & KUL.tfrm & "cari.a_id"
        str4 = str4 & " WHERE (tbl_gtahsilatliste.a_kalantop <> 0)"
        str4 = str4 & " AND (tbl_gtahsilatliste.a_user = " & Val(KUL.KOD) & ")"
        If ComboBox2.Text = Sozlukde_Bul("Gün", L_LISAN) AndAlso GecerliOperator(ComboBox3.Text) Then
            str4 = str4 & " AND (tbl_gtahsilatliste.a_farkgun " & ComboBox3.Text & " " & Val(TextBox2.Text) & ")"
        End If

        ' Ordering by customer and then date makes row 0 the earliest entry of the lowest customer
        ' id, which later becomes the reference date Fararihi.
        str4 = str4 & " ORDER BY tbl_gtahsilatliste.a_cari_id, tbl_gtahsilatliste.a_tarih"
        tablo = SQL_TABLO(str4, "TABLO", False, False, False)
        DGV1.DataSource = tablo
        If tablo.Rows.Count > 0 Then
            str4 = ""
            ' Applies the same filters as the grid query, but has no join and no ordering, so its
            ' rows are not matched to tablo row by row.
            str4 = "SELECT a_kalantop AS toplam, a_farkgun AS fark, a_vadegun AS vade, a_tuttop AS fattop, a_gecgun AS gecgun"
            str4 = str4 & " FROM tbl_gtahsilatliste"
            str4 = str4 & " where a_kalantop <> 0 "
            If ComboBox2.Text = Sozlukde_Bul("Gün", L_LISAN) AndAlso GecerliOperator(ComboBox3.Text) Then
                str4 = str4 & " AND (tbl_gtahsilatliste.a_farkgun " & ComboBox3.Text & " " & Val(TextBox2.Text) & ")"
            End If
            str4 = str4 & " AND a_user = " & Val(KUL.KOD) & ""
            tablo1 = SQL_TABLO(str4)
            Dim Fararihi As Date = NULA(tablo, 0, "a_tarih")
            If tablo1.Rows.Count > 0 Then
                vad = 0
                Gecgun = 0
                tops = 0
                satır = 0
                While (satır <= tablo.Rows.Count - 1)
                    ' Multiplying the invoice total by term days and by overdue days lets a later
                    ' division by the invoice total give weighted averages. For example, invoices
                    ' of 100 at 30 days and 300 at 60 days give (3000+18000)/400 = 52.5.
                    vad = vad + NULD(tablo1, satır, "fattop") * NULN(tablo1, satır, "vade") ' vade gün hesapları
                    tops = tops + NULD(tablo1, satır, "fattop")
                    Gecgun = Gecgun + (NULD(tablo1, satır, "fattop") * NULN(tablo1, satır, "gecgun"))
                    Label7.Text = Val(Label7.Text) + NULD(tablo1, satır, "toplam")
                    satır = satır + 1
                End While
                ORT_V_GUN.Text = kurus(vad / tops, 2)
                ' Int rounds down, so -2.5 becomes -3. Example: Gecgun 2000 over an invoice total
                ' of 100 gives 20.
                Label22.Text = Int(Math.Round(Gecgun) / tops)
                ' Backdates Fararihi by the floored average overdue days. With 20 in Label22 and
                ' Fararihi on the 30th, the date shown is the 10th. Label22 still holds only the
                ' number at this point.
                ORT_V_TAR.Text = DateAdd(DateInterval.Day, Val(Label22.Text) * -1, Fararihi)
                ' The suffix follows the sign of the unrounded weighted sum, so a sum of exactly
                ' zero gets no suffix.
                If Gecgun > 0 Then
                    Label22.Text = Label22.Text & vbNewLine & "Gün Geçti"
                End If
                If Gecgun < 0 Then
                    Label22.Text = Label22.Text & vbNewLine & "Gün Kaldı"
                End If
                ' The format "###,###.00" shows 1234.5 as 1,234.50 under a comma-grouping culture,
                ' and 0 as .00.
                Label7.Text = Format(Val(Label7.Text), "###,###.00")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as bizeodeme_goster, except that the grid lists only rows with more
    ''' than 0.02 remaining. The totals query still takes every nonzero row, so negative or tiny
    ''' remainders count in Label7 and in the averages without appearing in DGV1.
    ''' </summary>
    Public Sub bizimodeme_goster()
        Dim Str4 As String
        Dim tablo As New DataTable
        Dim tablo1 As New DataTable
        Dim tablol As New DataTable
        Dim fark As String
        fark = ""
        Dim satır As Integer = 0
        If Me.ComboBox6.Text <> "" Then
            Select Case Me.ComboBox6.Text
                Case ">="
                    fark = "<"
                Case ">"
                    fark = "<="
                Case "<="
                    fark = ">"
                Case "<"
                    fark = ">="
                Case "="
                    fark = "<>"
            End Select
            str4 = "SELECT tbl_gtahsilatliste.a_user, tbl_gtahsilatliste.a_cari_id, " & KUL.tfrm & "cari.a_bakiye"
            str4 = str4 & " FROM tbl_gtahsilatliste INNER JOIN"
            str4 = str4 & " " & KUL.tfrm & "cari ON tbl_gtahsilatliste.a_cari_id = " & KUL.tfrm & "cari.a_id"
            str4 = str4 & " GROUP BY tbl_gtahsilatliste.a_user, tbl_gtahsilatliste.a_cari_id, " & KUL.tfrm & "cari.a_bakiye"
            str4 = str4 & " HAVING (" & KUL.tfrm & "cari.a_bakiye " & fark & " " & Tsayi1.D_Deger & ") AND (tbl_gtahsilatliste.a_user = " & Val(KUL.KOD) & ")"
            tablol = SQL_TABLO(str4, "TABLO1", False, False, False)
            While satır <= tablol.Rows.Count - 1
                str4 = ""
                str4 = "DELETE "
                str4 = str4 & " FROM tbl_gtahsilatliste"
                str4 = str4 & " WHERE a_user = " & Val(KUL.KOD) & " AND a_cari_id = " & NULA(tablol, satır, "a_cari_id")
                SQL_KOS(str4, False)
                satır = satır + 1
            End While
        End If

        str4 = "SELECT tbl_gtahsilatliste.a_bno, tbl_gtahsilatliste.a_tarih, tbl_gtahsilatliste.a_vadetarihi, tbl_gtahsilatliste.a_tahsiltarihi, tbl_gtahsilatliste.a_tuttop, tbl_gtahsilatliste.a_odenetop, "
        str4 = str4 & " tbl_gtahsilatliste.a_kalantop, tbl_gtahsilatliste.a_ack, tbl_gtahsilatliste.a_farkgun, tbl_gtahsilatliste.a_vadegun, tbl_gtahsilatliste.a_gecgun, tbl_gtahsilatliste.a_odegun, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, "
        str4 = str4 & " " & KUL.tfrm & "cari.a_vguna, "
        str4 = str4 & " " & KUL.tfrm & "cari.a_vguns "
        str4 = str4 & " FROM tbl_gtahsilatliste INNER JOIN"
        str4 = str4 & " " & KUL.tfrm & "cari ON tbl_gtahsilatliste.a_cari_id = " & KUL.tfrm & "cari.a_id"
        str4 = str4 & " WHERE (tbl_gtahsilatliste.a_kalantop > 0.02)"
        str4 = str4 & " AND (tbl_gtahsilatliste.a_user = " & Val(KUL.KOD) & ")"
        If ComboBox2.Text = Sozlukde_Bul("Gün", L_LISAN) AndAlso GecerliOperator(ComboBox3.Text) Then
            str4 = str4 & " AND (tbl_gtahsilatliste.a_farkgun " & ComboBox3.Text & " " & Val(TextBox2.Text) & ")"
        End If

        str4 = str4 & " ORDER BY tbl_gtahsilatliste.a_cari_id, tbl_gtahsilatliste.a_tarih"
        tablo = SQL_TABLO(str4, "TABLO", False, False, False)
        DGV1.DataSource = tablo
        If tablo.Rows.Count > 0 Then
            str4 = ""
            str4 = "SELECT a_kalantop AS toplam, a_farkgun AS fark, a_vadegun AS vade, a_tuttop AS fattop, a_gecgun AS gecgun"
            str4 = str4 & " FROM tbl_gtahsilatliste"
            str4 = str4 & " where a_kalantop <> 0 "
            If ComboBox2.Text = Sozlukde_Bul("Gün", L_LISAN) AndAlso GecerliOperator(ComboBox3.Text) Then
                str4 = str4 & " AND (tbl_gtahsilatliste.a_farkgun " & ComboBox3.Text & " " & Val(TextBox2.Text) & ")"
            End If
            str4 = str4 & " AND a_user = " & Val(KUL.KOD) & ""
            tablo1 = SQL_TABLO(str4)
            Dim Fararihi As Date = NULA(tablo, 0, "a_tarih")
            If tablo1.Rows.Count > 0 Then
                ' These accumulators are local and start at zero on each call.
                Dim vad As Double = 0
                Dim Gecgun As Double = 0
                Dim tops As Double = 0
                satır = 0
                ' Walks tablo1's own rows, the same set that supplies the values being summed.
                While (satır <= tablo1.Rows.Count - 1)
                    vad = vad + NULD(tablo1, satır, "fattop") * NULN(tablo1, satır, "vade") ' vade gün hesapları
                    tops = tops + NULD(tablo1, satır, "fattop")
                    Gecgun = Gecgun + (NULD(tablo1, satır, "fattop") * NULN(tablo1, satır, "gecgun"))
                    Label7.Text = Val(Label7.Text) + NULD(tablo1, satır, "toplam")
                    satır = satır + 1
                End While
                ORT_V_GUN.Text = kurus(vad / tops, 2)
                Label22.Text = Int(Math.Round(Gecgun) / tops)
                ' Val reads the bare floored number before any "Gün Geçti" or "Gün Kaldı" suffix
                ' is appended, and a negative average moves the date forward instead.
                ORT_V_TAR.Text = DateAdd(DateInterval.Day, Val(Label22.Text) * -1, Fararihi)
                If Gecgun > 0 Then
                    Label22.Text = Label22.Text & vbNewLine & "Gün Geçti"
                End If
                If Gecgun < 0 Then
                    Label22.Text = Label22.Text & vbNewLine & "Gün Kaldı"
                End If
                Label7.Text = Format(Val(Label7.Text), "###,###.00")
            End If
        End If
    End Sub
End Class
