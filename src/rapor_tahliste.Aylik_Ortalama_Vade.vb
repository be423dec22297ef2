' Builds a per-customer monthly due-date collection report and holds the report form's input
' handlers. ay clears and refills the current user's rows in tbl_gaytahsilatliste from
' tbl_gtahsilatliste, with one row per customer and year. It then folds months before the
' reference month into the earlier totals and months after the three displayed months into the
' later totals, and shows the result through FR_Goster. Button3_Click runs ay or another report
' method, chosen by the ComboBox5 text. The other handlers fill customer and code boxes from
' picker dialogs and move focus on Enter, and SimpleButton1_Click computes a balance-weighted
' average due date over the grid rows.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_tahliste
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Its CheckedChanged handler below turns the TextBox20/TextBox21 code filters and their picker
    ''' buttons on and off.
    ''' </summary>
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' The reference date comes from Ttextbox1 when ComboBox2 shows the translated "Tarih", and
    ''' from eyazdll4.TTAR.TAR otherwise. The same choice is repeated wherever the reference month
    ''' or year is needed. Each working row holds numbered month columns plus earlier (a_gec*) and
    ''' later (a_sonra*) totals. No report is shown when the source query returns no groups.
    ''' </summary>
    Public Sub ay()
        Dim D As New RAPOR_YARAT
        Dim SQLTXT As String
        Dim Z1, Z10 As Integer
        Dim z11 As Integer
        Dim tablo As DataTable = New DataTable

        Dim AYNO, yil As Int64
        Dim eyil As Int64
        Dim carID As Int64
        Dim ANAID, z4 As Int64
        Dim AD1 As String = ""

        Dim TUT, ODE, KAL As Double
        Dim aTUT, AODE, AKAL As Double
        Dim bTUT, BODE, BKAL As Double


        Dim z As Int32 = 0
        Dim Y1 As Int64
        Dim tablo1 As DataTable = New DataTable
        ' eyil is the reference year. Groups from earlier years are folded into it, and only rows
        ' of this year become report lines.
        eyil = Year(eyazdll4.TTAR.TAR)
        If ComboBox2.Text = Sozlukde_Bul("Tarih", L_LISAN) Then eyil = Year(Ttextbox1.TextBox1.Text)
        SQLTXT = ""
        ' Only this user's rows are cleared, so the inserts below start from empty and other
        ' users' working rows are left alone.
        SQLTXT = "DELETE FROM tbl_gaytahsilatliste"
        SQLTXT = SQLTXT & " WHERE" & "(a_user = " & KUL.KOD & ")"
        SQL_KOS(SQLTXT, False)

        SQLTXT = ""
        ' Grouping gives one row per customer, due month and due year. The ordering puts each
        ' customer's groups together by year and month.
        SQLTXT = "SELECT TOP 100 PERCENT a_cari_id, MONTH(a_vadetarihi) AS ay, YEAR(a_vadetarihi) AS yil,"
        SQLTXT = SQLTXT & " SUM(a_tuttop) AS toplam, SUM(a_odenetop) AS odenen, "
        SQLTXT = SQLTXT & " SUM(a_kalantop) AS kalan"
        SQLTXT = SQLTXT & " FROM dbo.tbl_gtahsilatliste"
        SQLTXT = SQLTXT & " GROUP BY a_cari_id, MONTH(a_vadetarihi), YEAR(a_vadetarihi)"
        SQLTXT = SQLTXT & " ORDER BY a_cari_id, YEAR(a_vadetarihi), MONTH(a_vadetarihi)"
        tablo = SQL_TABLO(SQLTXT, "T", False, False, False)

        If tablo.Rows.Count > 0 Then
            For Z1 = 0 To tablo.Rows.Count - 1
                AYNO = NULN(tablo, Z1, "ay")
                yil = NULN(tablo, Z1, "yil")
                carID = NULN(tablo, Z1, "a_cari_id")
                TUT = NULD(tablo, Z1, "toplam")
                ODE = NULD(tablo, Z1, "odenen")
                KAL = NULD(tablo, Z1, "kalan")

                ' A group whose year reads back as 0 gets the reference year, so it is not treated
                ' as an earlier year and folded.
                If yil = 0 Then
                    If ComboBox2.Text = Sozlukde_Bul("Tarih", L_LISAN) Then
                        yil = Year(Ttextbox1.TextBox1.Text)
                    Else
                        yil = Year(eyazdll4.TTAR.TAR)
                    End If
                End If
                ' Groups from any year before the chosen date's year in date mode, otherwise the
                ' system date's year, are folded into that year's row with month 0. That sends
                ' them to the earlier totals instead of a month column.
                If yil < eyil Then
                    yil = eyil
                    AYNO = 0
                End If

                SQLTXT = ""
                SQLTXT = "IF NOT EXISTS (SELECT a_cari_id FROM tbl_gaytahsilatliste WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & carID & ") AND (a_yil = " & yil & ")) INSERT INTO tbl_gaytahsilatliste"
                SQLTXT = SQLTXT & " (a_user, a_cari_id, a_yil)"
                ' A row is inserted only when the user, customer and year have none yet, so a
                ' customer with several months in one year shares one row. The update
                ' below writes to it.
                SQLTXT = SQLTXT & " VALUES(" & KUL.KOD & ", " & carID & ", " & yil & ")"
                SQL_KOS(SQLTXT, False)

                ' Month 0 adds to the earlier totals because several folded years of one customer
                ' land in the same row. A real month overwrites its own column. From the reference
                ' year on, the grouping gives each customer, month and year only one group.
                If AYNO = 0 Then
                    SQLTXT = ""
                    SQLTXT = "Update tbl_gaytahsilatliste"
                    SQLTXT = SQLTXT & " SET  a_gectuttop = ISNULL(a_gectuttop, 0) + " & TUT & ", a_gecodenetop = ISNULL(a_gecodenetop, 0) + " & ODE & ", a_geckalantop = ISNULL(a_geckalantop, 0) + " & KAL & ""
                    SQLTXT = SQLTXT & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & carID & ") AND (a_yil = " & yil & ")"
                    SQL_KOS(SQLTXT)
                Else
                    SQLTXT = ""
                    SQLTXT = "Update tbl_gaytahsilatliste"
                    SQLTXT = SQLTXT & " SET  a_tuttop" & AYNO & " = " & TUT & ", a_odenetop" & AYNO & " = " & ODE & ", a_kalantop" & AYNO & " = " & KAL & ""
                    SQLTXT = SQLTXT & " WHERE (a_user = " & KUL.KOD & ") AND (a_cari_id = " & carID & ") AND (a_yil = " & yil & ")"
                    SQL_KOS(SQLTXT)
                End If
            Next
            ' The loop above changed yil and AYNO, so the reference month and year are read again
            ' before the roll-up passes.
            If ComboBox2.Text = Sozlukde_Bul("Tarih", L_LISAN) Then
                AYNO = Month(Ttextbox1.TextBox1.Text)
                ANAID = Month(Ttextbox1.TextBox1.Text)
                yil = Year(Ttextbox1.TextBox1.Text)
                eyil = Year(Ttextbox1.TextBox1.Text)
            Else
                AYNO = Month(eyazdll4.TTAR.TAR)
                ANAID = Month(eyazdll4.TTAR.TAR)
                yil = Year(eyazdll4.TTAR.TAR)
                eyil = Year(eyazdll4.TTAR.TAR)
            End If

            ' z numbers the TUT/ODE/KALAN/AD output columns from 1. Nothing changes it until the
            ' final query is built.
            z = 1
            ' Example: with reference month 5, Z11 runs 4, 3, 2, 1, 0, and those columns are added
            ' to the earlier totals; the month columns keep their values. Z10 steps back ten
            ' years, but the start of the method folded every earlier year into the reference
            ' year. So for this user, only the pass with Z10 equal to the reference year finds
            ' rows.
            For Z10 = yil To (yil - 10) Step -1
                For Z11 = (AYNO - 1) To 0 Step -1

                    SQLTXT = ""
                    SQLTXT = "SELECT a_user, a_yil, a_gectuttop, a_gecodenetop, a_geckalantop,"
                    SQLTXT = SQLTXT & " a_tuttop" & Z11 & ", a_odenetop" & Z11 & ", a_kalantop" & Z11 & ", a_cari_id"
                    SQLTXT = SQLTXT & " FROM tbl_gaytahsilatliste"
                    SQLTXT = SQLTXT & " WHERE (a_user = " & KUL.KOD & ") AND (a_yil = " & Z10 & ")"
                    tablo = SQL_TABLO(SQLTXT, "T", False, False, False)

                    If tablo.Rows.Count > 0 Then
                        For Z4 = 0 To tablo.Rows.Count - 1
                            'ON GELECEK DEGERLERI AL
                            aTUT = NULD(tablo, Z4, "a_gectuttop")
                            AODE = NULD(tablo, Z4, "a_gecodenetop")
                            AKAL = NULD(tablo, Z4, "a_geckalantop")
                            'ON GELECEK DEGERLERI TOPLAM YERINE AT
                            SQLTXT = ""
                            SQLTXT = "Update tbl_gaytahsilatliste"
                            ' Each total is read from the row, added to, and written back, so the
                            ' earlier sums grow by one month column per pass. The WHERE uses yil,
                            ' not Z10, so every sum lands in the reference-year row of that
                            ' customer.
                            SQLTXT = SQLTXT & " SET a_gectuttop = " & aTUT + NULD(tablo, Z4, "a_tuttop" & Z11) & ","
                            SQLTXT = SQLTXT & "  a_gecodenetop = " & AODE + NULD(tablo, Z4, "a_odenetop" & Z11) & ","
                            SQLTXT = SQLTXT & "  a_geckalantop = " & AKAL + NULD(tablo, Z4, "a_kalantop" & Z11) & ""
                            SQLTXT = SQLTXT & " WHERE (a_user = " & KUL.KOD & ") AND (a_yil = " & yil & ") AND (a_cari_id = " & NULN(tablo, Z4, "a_cari_id") & ")"
                            SQL_KOS(SQLTXT)
                        Next
                    End If
                Next
            Next

            ' Months from three after the reference month onward go into the later totals, leaving
            ' the reference month and the next two as displayed columns. Example: reference month
            ' 5 gives Z11 = 8 to 12. From month 10 on, the start is past 12 and the loop does not
            ' run.
            For Z11 = AYNO + 3 To 12
                If Z11 > 12 Then
                    yil = yil + 1
                    z11 = z11 - 12
                End If
                SQLTXT = ""
                SQLTXT = "SELECT a_user, a_yil, a_sonratuttop, a_sonraodenetop, a_sonrakalantop,"
                SQLTXT = SQLTXT & " a_tuttop" & Z11 & ", a_odenetop" & Z11 & ", a_kalantop" & Z11 & ", a_cari_id"
                SQLTXT = SQLTXT & " FROM tbl_gaytahsilatliste"
                SQLTXT = SQLTXT & " WHERE (a_user = " & KUL.KOD & ") AND (a_yil = " & yil & ")"
                tablo = SQL_TABLO(SQLTXT, "T", False, False, False)

                If tablo.Rows.Count > 0 Then
                    For Z4 = 0 To tablo.Rows.Count - 1
                        'ON GELECEK DEGERLERI AL
                        bTUT = NULD(tablo, Z4, "a_sonratuttop")
                        BODE = NULD(tablo, Z4, "a_sonraodenetop")
                        BKAL = NULD(tablo, Z4, "a_sonrakalantop")
                        'SONRA A͛LARIN DEGERLERI TOPLAM YERINE AT
                        SQLTXT = ""
                        SQLTXT = "Update tbl_gaytahsilatliste"
                        SQLTXT = SQLTXT & " SET a_sonratuttop = " & bTUT + NULD(tablo, Z4, "a_tuttop" & Z11) & ","
                        SQLTXT = SQLTXT & "  a_sonraodenetop = " & BODE + NULD(tablo, Z4, "a_odenetop" & Z11) & ","
                        SQLTXT = SQLTXT & "  a_sonrakalantop = " & BKAL + NULD(tablo, Z4, "a_kalantop" & Z11) & ""
                        SQLTXT = SQLTXT & " WHERE (a_user = " & KUL.KOD & ") AND (a_yil = " & yil & ") AND (a_cari_id = " & NULN(tablo, Z4, "a_cari_id") & ")"
                        SQL_KOS(SQLTXT)
                    Next
                    ' After a month 12 pass that found rows, yil moves to the next year and z11 is
                    ' set to 1. Next then raises it to 2, so the loop goes on over months 2 to 12
                    ' of that year. It ends after a month 12 pass that finds no rows.
                    If Z11 = 12 Then
                        yil = yil + 1
                        z11 = 1
                    End If
                End If
            Next

            ' The forward loop may have moved yil, so the reference values are read again for the
            ' final query.
            If ComboBox2.Text = Sozlukde_Bul("Tarih", L_LISAN) Then
                AYNO = Month(Ttextbox1.TextBox1.Text)
                ANAID = Month(Ttextbox1.TextBox1.Text)
                yil = Year(Ttextbox1.TextBox1.Text)
                eyil = Year(Ttextbox1.TextBox1.Text)
            Else
                AYNO = Month(eyazdll4.TTAR.TAR)
                ANAID = Month(eyazdll4.TTAR.TAR)
                yil = Year(eyazdll4.TTAR.TAR)
                eyil = Year(eyazdll4.TTAR.TAR)
            End If


            SQLTXT = ""
            SQLTXT = " SELECT"
            ' Apostrophes in the company name are doubled so the name stays inside a single N'...'
            ' literal.
            SQLTXT = SQLTXT & " tbl_gaytahsilatliste.a_user, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma,"

            ' Three display months are built here. Example: reference month 11 of year Y gives
            ' columns 11 and 12 straight from the row. On the third pass ANAID becomes 13, which
            ' wraps to 1 and makes yil Y+1. Since that is past eyil, a correlated subquery reads
            ' month 1 from the same customer's Y+1 row, and the result is NULL when that row does
            ' not exist.
            For Y1 = AYNO To AYNO + 2
                If ANAID > 12 Then
                    ANAID = ANAID - 12
                    yil = yil + 1
                End If
                If yil > eyil Then
                    SQLTXT = SQLTXT & " (SELECT n.a_tuttop" & ANAID & " FROM tbl_gaytahsilatliste n WHERE n.a_user = tbl_gaytahsilatliste.a_user AND n.a_cari_id = tbl_gaytahsilatliste.a_cari_id AND n.a_yil = " & yil & ") AS TUT" & z & ","
                    SQLTXT = SQLTXT & " (SELECT n.a_odenetop" & ANAID & " FROM tbl_gaytahsilatliste n WHERE n.a_user = tbl_gaytahsilatliste.a_user AND n.a_cari_id = tbl_gaytahsilatliste.a_cari_id AND n.a_yil = " & yil & ") AS ODE" & z & ","
                    SQLTXT = SQLTXT & " (SELECT n.a_kalantop" & ANAID & " FROM tbl_gaytahsilatliste n WHERE n.a_user = tbl_gaytahsilatliste.a_user AND n.a_cari_id = tbl_gaytahsilatliste.a_cari_id AND n.a_yil = " & yil & ") AS KALAN" & z & ","
                Else
                    SQLTXT = SQLTXT & " tbl_gaytahsilatliste.a_tuttop" & ANAID & " AS TUT" & z & ", tbl_gaytahsilatliste.a_odenetop" & ANAID & " AS ODE" & z & ", tbl_gaytahsilatliste.a_kalantop" & ANAID & " AS KALAN" & z & ","
                End If

                ' ANAID - 1 maps months 1 to 12 onto the Turkish month names. The label gets the
                ' year of that column, so a wrapped month shows the following year.
                Select Case ANAID - 1

                    Case 0
                        AD1 = "OCAK" & "-" & yil
                    Case 1
                        AD1 = "ŞUBAT" & "-" & yil
                    Case 2
                        AD1 = "MART" & "-" & yil
                    Case 3
                        AD1 = "NİSAN" & "-" & yil
                    Case 4
                        AD1 = "MAYIS" & "-" & yil
                    Case 5
                        AD1 = "HAZİRAN" & "-" & yil
                    Case 6
                        AD1 = "TEMMUZ" & "-" & yil
                    Case 7
                        AD1 = "AĞUSTOS" & "-" & yil
                    Case 8
                        AD1 = "EYLÜL" & "-" & yil
                    Case 9
                        AD1 = "EKİM" & "-" & yil
                    Case 10
                        AD1 = "KASIM" & "-" & yil
                    Case 11
                        AD1 = "ARALIK" & "-" & yil
                End Select
                ' AD1 to AD3 carry the column headings into the report next to TUT, ODE and KALAN
                ' with the same number.
                SQLTXT = SQLTXT & " N'" & AD1 & "' AS AD" & z & ","
                ANAID = ANAID + 1
                z = z + 1

            Next

            SQLTXT = SQLTXT & " tbl_gaytahsilatliste.a_sonratuttop, tbl_gaytahsilatliste.a_sonraodenetop, tbl_gaytahsilatliste.a_sonrakalantop,"
            SQLTXT = SQLTXT & " tbl_gaytahsilatliste.a_gectuttop, tbl_gaytahsilatliste.a_gecodenetop, tbl_gaytahsilatliste.a_geckalantop"
            SQLTXT = SQLTXT & " FROM tbl_gaytahsilatliste INNER JOIN"
            SQLTXT = SQLTXT & " " & KUL.tfrm & "cari ON tbl_gaytahsilatliste.a_cari_id = " & KUL.tfrm & "cari.a_id"
            ' Only the reference-year rows become report lines. Later years reach the report only
            ' through the subqueries above.
            SQLTXT = SQLTXT & " WHERE(tbl_gaytahsilatliste.a_user = " & KUL.KOD & ") AND (a_yil = " & eyil & ")"

            ' When ComboBox4 matches neither translated option, no ORDER BY is added and the row
            ' order is left to the database.
            If ComboBox4.Text = Sozlukde_Bul("Cari Kodu", L_LISAN) Then
                SQLTXT = SQLTXT & " ORDER BY dbo." & KUL.tfrm & "cari.a_kod"
            End If
            If ComboBox4.Text = Sozlukde_Bul("Cari Adı", L_LISAN) Then
                SQLTXT = SQLTXT & " ORDER BY dbo." & KUL.tfrm & "cari.a_adi"
            End If
            tablo1 = SQL_TABLO(SQLTXT, "CARI", True, True, True)
            ' The finished table is handed to FR_Goster with the r_aytahliste.frx layout and shown
            ' as a child of F_ANA.
            Dim rapor As New FR_Goster
            rapor.R_TUR = "DATA"
            rapor.R_DOSYA = "r_aytahliste.frx"
            rapor.R_VERI = tablo1
            rapor.R_SQL = ""
            rapor.MdiParent = F_ANA
            rapor.Show()
        End If

    End Sub

    ''' <summary>
    ''' Each choice is compared with its translated label, so the dispatch works in the interface
    ''' language. FARE is called with 1 before the report and with 0 after a matched report. When
    ''' nothing matches, only the first call happens.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        FARE(Me, 1)

        If ComboBox5.Text = Sozlukde_Bul("Detaylı", L_LISAN) Then
            detay()
            FARE(Me, 0)
        ElseIf ComboBox5.Text = Sozlukde_Bul("Gruplu", L_LISAN) Then

            grup()
            FARE(Me, 0)
        ElseIf ComboBox5.Text = Sozlukde_Bul("Haftalık", L_LISAN) Then
            hafta()
            FARE(Me, 0)
        ElseIf ComboBox5.Text = Sozlukde_Bul("Aylık", L_LISAN) Then
            ay()
            FARE(Me, 0)
        ElseIf ComboBox5.Text = Sozlukde_Bul("Adat", L_LISAN) Then
            adat()
            FARE(Me, 0)
        ElseIf ComboBox5.Text = Sozlukde_Bul("Vade Farkı", L_LISAN) Then
            vade()
            FARE(Me, 0)
        End If
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        TextBox20.Enabled = RadioButton2.Checked
        Button7.Enabled = RadioButton2.Checked
        TextBox21.Enabled = RadioButton2.Checked
        Button6.Enabled = RadioButton2.Checked
    End Sub

    ''' <summary>
    ''' An empty KOD after the dialog means nothing was picked, and the box, Tag and label keep
    ''' their values. The dialog is disposed explicitly because ShowDialog does not dispose the form
    ''' when it closes.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim CRD As New CARI_Y
        CRD.ShowDialog()
        If CRD.KOD <> "" Then
            TextBox1.Tag = CRD.ID
            TextBox1.Text = CRD.KOD
            Label14.Text = CRD.ADI
        End If
        CRD.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button5_Click(sender, e)
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to Button1. Setting Handled keeps the key from reaching the text box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Tag and the name label are looked up from the code every time focus leaves. Typed codes and
    ''' picked codes therefore end with the same id and name.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        TextBox1.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox1.Text)
        Label14.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox1.Text)
    End Sub

    ''' <summary>
    ''' KOD is cleared before the dialog opens, so an empty KOD afterwards means nothing was picked.
    ''' The same holds for Button6 below.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim CRHT1 As New CARIHT
        CRHT1.KOD = ""
        CRHT1.ShowDialog()
        If CRHT1.KOD <> "" Then
            TextBox20.Text = CRHT1.KOD
        End If
        CRHT1.Dispose()
        TextBox20.Focus()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim CRHG1 As New CARIHG
        CRHG1.KOD = ""
        CRHG1.ShowDialog()
        If CRHG1.KOD <> "" Then
            TextBox21.Text = CRHG1.KOD
        End If
        CRHG1.Dispose()
        TextBox21.Focus()
    End Sub

    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button7_Click(sender, e)
            TextBox20.Focus()
        End If
    End Sub

    Private Sub TextBox21_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button6_Click(sender, e)
            TextBox21.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from TextBox20 to TextBox21 and then to Button1, filling the code range in
    ''' order.
    ''' </summary>
    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox21.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then
            Button1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Weights each row's days from a_tarih to a_vadetarihi by its remaining balance. Example:
    ''' balance 100 due in 10 days and balance 300 due in 30 days give TOPF 10000 and TRAKAL1 400.
    ''' That is an average of 25 days.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click

        Dim z1, z4 As Int64
        Dim TUT1 As Double
        Dim taryeni1, tarih1 As DateTime
        Dim ar1 As Integer
        Dim KAL1, TRAKAL1, TOPF As Double
        Dim OVG As Int64
        Dim AD1 As String = ""


        For z1 = 0 To DGV1.RowCount - 1
            tarih1 = NULA(DGV1, z1, "a_tarih")
            taryeni1 = NULA(DGV1, z1, "a_vadetarihi")
            KAL1 = NULD(DGV1, z1, "a_kalantop")
            ' The gap is negative when the due date comes before the document date, and such rows
            ' pull the average earlier.
            ar1 = DateDiff(DateInterval.Day, tarih1, taryeni1)
            TOPF = TOPF + (KAL1 * ar1)
            TRAKAL1 = TRAKAL1 + KAL1
        Next


        If DGV1.RowCount > 0 Then
            ' Assigning to the Integer ar1 rounds the Double quotient to the nearest whole day,
            ' with ties going to even. A zero total balance gives 0 instead of dividing.
            If TRAKAL1 <> 0 Then ar1 = TOPF / TRAKAL1 Else ar1 = 0
            OVG = ar1
            ' The average due date is counted from the first grid row's a_tarih, so the result
            ' depends on row order.
            tarih1 = NULA(DGV1, 0, "a_tarih")
            AD1 = DateAdd(DateInterval.Day, ar1, tarih1)
        Else
            OVG = 0
            ' With an empty grid, a placeholder date and OVG 0 are shown.
            AD1 = "../../...."
        End If
        MKUTU("OVT : " & AD1 & "   OVG : " & OVG & " ", "T", "Bilgi")
    End Sub
End Class
