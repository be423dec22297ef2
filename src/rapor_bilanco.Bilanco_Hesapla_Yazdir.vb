' Runs the actions of a balance-sheet form. It names layouts and stores them under an id, computes
' current-period values, prints the report, and deletes rows. Every row it reads or writes in
' malitablobil and maliformulbil is scoped by MID and by a_tur, where 1 and 2 are the two sides
' and 3 is footnotes. The calculation runs three passes per side in a fixed order: account rows
' from ledger sums, then group rows from account rows, then formula rows from earlier results.
' Grid clicks store SECIM, which the delete button later uses to pick both the grid and the a_tur,
' and ComboBox5 sets TUR.
Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the naming panel at a fixed spot and fills it with the current name held in MAD, so a
    ''' rename starts from the existing text.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        GroupBox3.Left = 3
        GroupBox3.Top = 156
        GroupBox3.Visible = True
        TextBox6.Text = MAD
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        GroupBox3.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the panel's name. With no current layout (MAD empty and MID 0), it creates a master
    ''' row and moves every unassigned row (a_mid = 0) under the new id. Otherwise it only renames
    ''' master row MID. A blank name exits at once.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If TextBox6.Text = "" Then Exit Sub
        Dim ID As Double = 0
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        ' Both conditions must hold to take the create path. If MAD is non-empty or MID is
        ' non-zero, the code renames instead.
        If MAD = "" And MID = 0 Then
            SQL = ""
            SQL = "SELECT a_tur, a_id"
            SQL += " FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE  a_mid = 0"
            TABLO = SQL_TABLO(SQL, "T", False, False, False)
            ' Creating needs at least one malitablobil row with a_mid = 0. Without one there would
            ' be nothing to attach to the new master row, so the user is warned and nothing is
            ' written.
            If TABLO.Rows.Count = 0 Then
                SORU("Dikkat!!!", "Varsayılan Bilgi Oluşturulmamış!!!Lütfen Önce Varsayılan Bilgi Oluşturunuz!!!", "T")
                Exit Sub
            Else
                ' The same ID is written to the new master row and to both child tables below, and
                ' that shared value is what links them.
                ID = TSAY.MAX_malitablo_masbil(1)
                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "malitablomasbil"
                SQL += " (a_id, a_adi)"
                ' Single quotes in the name are doubled so the text stays inside the N'...'
                ' literal.
                SQL += " VALUES (" & ID & ",N'" & TextBox6.Text.Replace("'", "''") & "')"
                ' Each statement runs only after the previous SQL_KOS returned True. The success
                ' message and hiding the panel happen only when all three succeed.
                If SQL_KOS(SQL) = True Then
                    SQL = ""
                    SQL = "Update " & KUL.tfrm & "malitablobil"
                    SQL += " set a_mid = " & ID & ""
                    SQL += " WHERE (a_mid = 0)"
                    If SQL_KOS(SQL) = True Then
                        SQL = ""
                        ' Formula rows are moved to the new id too, because the formula pass of
                        ' the calculation selects them by a_mid.
                        SQL = "Update " & KUL.tfrm & "maliformulbil"
                        SQL += " SET a_mid = " & ID & ""
                        SQL += " WHERE(a_mid = 0)"
                        If SQL_KOS(SQL) = True Then
                            SORU("Dikkat", "İşlem Tamamlandı!!!", "T")
                            GroupBox3.Visible = False
                        End If
                    End If
                End If
            End If
        Else
            ' The rename path changes only a_adi. Rows in malitablobil and maliformulbil keep
            ' their a_mid.
            SQL = ""
            SQL = "Update " & KUL.tfrm & "malitablomasbil"
            SQL += " set a_adi =N'" & TextBox6.Text.Replace("'", "''") & "'"
            SQL += " WHERE a_id = " & MID & ""
            If SQL_KOS(SQL) = True Then
                SORU("Dikkat", "İşlem Tamamlandı!!!", "T")
                GroupBox3.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The two date boxes hand every key to the shared KeyPress_DATE and KeyDown_DATE helpers, so
    ''' both fields follow the same input rules.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        KeyPress_DATE(TextBox7, e)
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        KeyDown_DATE(TextBox7, e)
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        KeyDown_DATE(TextBox8, e)
    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        KeyPress_DATE(TextBox8, e)
    End Sub

    ''' <summary>
    ''' Opens the calculation panel. The start date defaults to 1 January of the current year (year
    ''' taken from today's short date string) and the end date to today.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Left = 3
        GroupBox4.Top = 156
        GroupBox4.Visible = True
        TextBox7.Text = "01.01." & Year(Now.ToShortDateString)
        TextBox8.Text = Now.ToShortDateString
        TextBox7.Focus()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        GroupBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Computes a_caridon for each side (T1 = 1, then 2) of layout MID over the chosen date range.
    ''' Order matters. Grid edits are saved first, then account rows, then groups that sum accounts,
    ''' then formulas that can refer to any code. At the end every row of MID gets the period
    ''' stamped on it.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim SQL As String
        Dim TABLO As New DataTable
        Dim TABLO1 As New DataTable
        Dim TABLO2 As New DataTable
        Dim TABLO3 As New DataTable
        Dim T1, Z, X, K As Long
        Dim Y As Double = 0, AC As Double
        Dim Y1 As Double
        ' Both dates are required because they bound the ledger query and are stored as a_bastar
        ' and a_bittar.
        If TextBox7.Text = "" Then
            SORU("Dikkat", "Lütfen Başlangıç Tarihini Giriniz!!!", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            SORU("Dikkat", "Lütfen Bitiş Tarihini Giriniz!!!", "T")
            TextBox8.Focus()
            Exit Sub
        End If
        'kontrol et----------------------------
        SQL = ""
        SQL = "SELECT a_mid, a_tur, a_hesap"
        SQL += " FROM " & KUL.tfrm & "malitablobil"
        ' Any side-1 or side-2 row already flagged a_hesap = 1 means an earlier run happened. The
        ' user must confirm, and answering no stops before anything is written.
        SQL += " WHERE (a_mid = " & MID & ") AND ((a_tur = 1 ) or (a_tur = 2))  AND (a_hesap = 1)"
        TABLO = SQL_TABLO(SQL, "T", False, False, False)
        If TABLO.Rows.Count = 0 Then
        Else
            If SORU("Dikkat!!", "Hesaplama İşlemi Daha Önce Yapılmış!!Tekrar Hesaplamak İstiyormusunuz?", "HE") = XL_Hayir Then
                Exit Sub
            End If
        End If
        ' Paired with FARE(Me, 0) after the completion message.
        FARE(Me, 1)
        ' T1 picks the grid (DG1 for 1, DG3 for 2) and is also the a_tur value in every query
        ' inside this loop.
        For T1 = 1 To 2
            If T1 = 1 Then TABLO2 = DG1.DataSource
            If T1 = 2 Then TABLO2 = DG3.DataSource
            Dim i As Integer
            For i = 0 To TABLO2.Rows.Count - 1
                ' For rows marked "Hesap" in grid column 5, the grid's column 4 value is written
                ' back as a_caridon, keyed by column 0 as a_id. This persists values shown in the
                ' grid before the ledger pass reads them. CDbl raises an error if either cell is
                ' not numeric.
                If TABLO2.Rows(i).Item(5) = "Hesap" Then
                    Dim kod As Double, cariaciklama As Double
                    kod = CDbl(TABLO2.Rows(i).Item(0).ToString)
                    cariaciklama = CDbl(TABLO2.Rows(i).Item(4).ToString)
                    SQL = ""
                    SQL = "Update " & KUL.tfrm & "malitablobil"
                    SQL += " set a_caridon = " & cariaciklama & ""
                    SQL += " WHERE (a_mid = " & MID & ") AND (a_id = " & kod & ") AND (a_tur = " & T1 & " )"
                    If SQL_KOS(SQL) Then
                        kod = 0 : cariaciklama = 0
                    End If
                End If
            Next
            ' Pass 1 loads the account rows of this side in a_hesid order.
            SQL = ""
            SQL = "SELECT a_hesid, a_hestip, a_id, a_caridon"
            SQL += " FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = " & T1 & " ) AND (a_hestur = N'Hesap')"
            SQL += " ORDER BY a_hesid"
            TABLO = SQL_TABLO(SQL, "T", False, False, False)
            If TABLO.Rows.Count = 0 Then
            Else
                For Z = 0 To TABLO.Rows.Count - 1
                    AC = NULD(TABLO, Z, "a_caridon")
                    ' Only rows whose a_caridon is still 0 are computed from the ledger. A nonzero
                    ' value, including one just saved from the grid, is kept.
                    If AC = 0 Then
                        SQL = ""
                        ' Sums debit, credit, debit minus credit and credit minus debit over
                        ' mizdet lines in the date range. Lines are joined to muhpln, and only
                        ' accounts whose muhpln code starts with a_hesid are kept. For example,
                        ' a_hesid "10" matches "100" and "102".
                        SQL = "SELECT SUM(" & KUL.tper & "mizdet.a_borc) AS a_borc, SUM(" & KUL.tper & "mizdet.a_alacak) AS a_alacak, "
                        SQL += " SUM(" & KUL.tper & "mizdet.a_borc - " & KUL.tper & "mizdet.a_alacak) AS a_bbakiye, SUM(" & KUL.tper & "mizdet.a_alacak - " & KUL.tper & "mizdet.a_borc) "
                        SQL += " AS a_abakiye"
                        SQL += " FROM " & KUL.tper & "mizdet INNER JOIN"
                        SQL += " " & KUL.tfrm & "muhpln ON " & KUL.tper & "mizdet.a_kod = " & KUL.tfrm & "muhpln.a_id"
                        SQL += " WHERE (" & KUL.tper & "mizdet.a_tarih BETWEEN N'" & TTAR.TR2UK(TextBox7.Text) & "' AND N'" & TTAR.TR2UK(TextBox8.Text) & "' AND "
                        SQL += " (" & KUL.tfrm & "muhpln.a_kod LIKE N'" & NULA(TABLO, Z, "a_hesid") & "%'))"
                        TABLO1 = SQL_TABLO(SQL, "T", False, False, False)
                        If TABLO1.Rows.Count = 0 Then
                        Else
                            ' a_hestip chooses which sum becomes the value. "Bakiye" takes the
                            ' absolute difference: debit 150.00 and credit 100.00 give 50.00, and
                            ' the reverse gives 50.00 as well.
                            If NULA(TABLO, Z, "a_hestip") = "Alacak" Then
                                Y = NULD(TABLO1, 0, "a_alacak")
                            ElseIf NULA(TABLO, Z, "a_hestip") = "Borç" Then
                                Y = NULD(TABLO1, 0, "a_borc")
                            ElseIf NULA(TABLO, Z, "a_hestip") = "Borç Bakiyesi" Then
                                Y = NULD(TABLO1, 0, "a_bbakiye")
                            ElseIf NULA(TABLO, Z, "a_hestip") = "Alacak Bakiyesi" Then
                                Y = NULD(TABLO1, 0, "a_abakiye")
                            ElseIf NULA(TABLO, Z, "a_hestip") = "Bakiye" Then
                                ' Both sides pass through kurus(…, 2) before they are compared and
                                ' subtracted, so equal values after kurus yield 0.
                                If kurus(NULD(TABLO1, 0, "a_alacak"), 2) > kurus(NULD(TABLO1, 0, "a_borc"), 2) Then
                                    Y = kurus(NULD(TABLO1, 0, "a_alacak"), 2) - kurus(NULD(TABLO1, 0, "a_borc"), 2)
                                ElseIf kurus(NULD(TABLO1, 0, "a_borc"), 2) > kurus(NULD(TABLO1, 0, "a_alacak"), 2) Then
                                    Y = kurus(NULD(TABLO1, 0, "a_borc"), 2) - kurus(NULD(TABLO1, 0, "a_alacak"), 2)
                                ElseIf kurus(NULD(TABLO1, 0, "a_borc"), 2) = kurus(NULD(TABLO1, 0, "a_alacak"), 2) Then
                                    Y = 0
                                End If

                            End If
                            Y = kurus(Y, 2)
                            SQL = ""
                            SQL = "Update " & KUL.tfrm & "malitablobil"
                            ' a_hesap = 1 marks the row as calculated, which is the flag the
                            ' re-run check at the start looks for.
                            SQL += " SET a_caridon = " & Y & ", a_hesap = 1"
                            SQL += " WHERE (a_mid = " & MID & ") AND (a_id = " & NULD(TABLO, Z, "a_id") & ") AND (a_tur = " & T1 & " )"
                            ' Y is reset only after a successful update.
                            If SQL_KOS(SQL) Then
                                Y = 0
                            End If
                        End If
                    End If
                Next
            End If
            ' Pass 2 runs after the account pass so that each group sums fresh values. Groups are
            ' processed in a_kod order.
            SQL = ""
            SQL = "SELECT a_id, a_kod"
            SQL += " FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = " & T1 & " ) AND (a_hestur = N'Grup')"
            SQL += " ORDER BY a_kod"
            TABLO = SQL_TABLO(SQL, "T", False, False, False)
            If TABLO.Rows.Count = 0 Then
            Else
                For X = 0 To TABLO.Rows.Count - 1
                    SQL = ""
                    ' A group's value is the sum of a_caridon × a_isltur over account rows whose
                    ' code starts with the trimmed group code. For group "1A" with accounts "1A1"
                    ' (200, isltur 1) and "1A2" (50, isltur -1), the result is 150.
                    SQL = "SELECT SUM(a_caridon * a_isltur) AS toplam"
                    SQL += " FROM " & KUL.tfrm & "malitablobil"
                    SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = " & T1 & " ) AND (a_hestur = N'Hesap') AND (a_kod LIKE N'" & Trim(NULA(TABLO, X, "a_kod")) & "%')"
                    TABLO1 = SQL_TABLO(SQL, "T", False, False, False)
                    If TABLO1.Rows.Count = 0 Then
                    Else
                        AC = kurus(NULD(TABLO1, 0, "toplam"), 2)
                        SQL = ""
                        SQL = "Update " & KUL.tfrm & "malitablobil"
                        SQL += " set a_caridon = " & AC & ""
                        SQL += " WHERE (a_mid = " & MID & ") AND (a_id = " & NULN(TABLO, X, "a_id") & ") AND (a_tur = " & T1 & " )"
                        If SQL_KOS(SQL) Then
                            AC = 0
                        End If
                    End If
                Next
            End If
            ' Pass 3 computes formula rows last, so they can reference both account and group
            ' values.
            SQL = "Select a_id"
            SQL += " FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = " & T1 & " ) AND (a_hestur = N'Formül')"
            TABLO = SQL_TABLO(SQL, "T", False, False, False)
            If TABLO.Rows.Count = 0 Then
            Else
                For K = 0 To TABLO.Rows.Count - 1
                    Dim SID As String, IS1 As String
                    SQL = ""
                    ' Each maliformulbil row for this formula names an operand code (a_islid) and
                    ' an operator (a_isltur) for the same MID and side.
                    SQL = "SELECT a_islid, a_isltur"
                    SQL += " FROM " & KUL.tfrm & "maliformulbil"
                    SQL += " WHERE (a_mid = " & MID & ") AND (a_id = " & NULN(TABLO, K, "a_id") & ") AND (a_tur = " & T1 & " )"
                    TABLO1 = SQL_TABLO(SQL, "T", False, False, False)
                    If TABLO1.Rows.Count = 0 Then
                    Else
                        For Z = 0 To TABLO1.Rows.Count - 1
                            SID = Trim(NULA(TABLO1, Z, "a_islid"))
                            IS1 = NULA(TABLO1, Z, "a_isltur")
                            SQL = ""
                            SQL = "SELECT a_kod, a_caridon"
                            SQL += " FROM " & KUL.tfrm & "malitablobil"
                            SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = " & T1 & " ) AND (a_kod = N'" & SID & "')"
                            TABLO2 = SQL_TABLO(SQL, "T", False, False, False)
                            ' The operand's a_caridon is taken from the first row with that exact
                            ' code. A code with no row adds nothing, and operators other than "+"
                            ' and "-" are ignored. For example, +A = 300 and -B = 120 give 180.
                            If TABLO2.Rows.Count = 0 Then
                            Else
                                If IS1 = "-" Then
                                    Y1 = Y1 - NULD(TABLO2, 0, "a_caridon")
                                ElseIf IS1 = "+" Then
                                    Y1 = Y1 + NULD(TABLO2, 0, "a_caridon")
                                End If
                            End If
                        Next
                        ' The accumulated Y1 is passed through kurus(…, 2) and stored. It is
                        ' cleared only when the update succeeds.
                        Y1 = kurus(Y1, 2)
                        SQL = ""
                        SQL = "Update " & KUL.tfrm & "malitablobil"
                        SQL += " set a_caridon = " & Y1 & ""
                        SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = " & T1 & " ) AND (a_id = " & NULN(TABLO, K, "a_id") & ") AND (a_hestur = N'Formül')"
                        If SQL_KOS(SQL) Then
                            Y1 = 0
                        End If
                    End If
                Next
            End If
        Next
        'calısma2 aralıkları kaydet
        SQL = ""
        ' The period is stamped on every row of layout MID, footnote rows included. The report
        ' reads it back as itar and star.
        SQL = "Update " & KUL.tfrm & "malitablobil"
        SQL += " SET a_bastar = N'" & TTAR.TR2UK(TextBox7.Text) & "', a_bittar = N'" & TTAR.TR2UK(TextBox8.Text) & "'"
        SQL += " WHERE a_mid = " & MID & ""
        SQL_KOS(SQL)
        SORU("Dikkat!!!", "Hesaplama İşlemi Tamamlandı!!!!", "T")
        FARE(Me, 0)
        GroupBox4.Visible = False
        goster()
    End Sub

    ''' <summary>
    ''' Builds the report data and opens r_bilanco.frx in a report window that is a child of
    ''' genel.F_ANA. Rows are kept if their previous or current value is nonzero, or if they are
    ''' "Açıklama" rows. GROUP BY over every selected column merges identical rows. Ordering by
    ''' a_tur then a_kod keeps side 1 ahead of side 2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim x As New RAPOR_YARAT
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        SQL = ""
        ' The company name KUL.FIRAD is added as a constant column. GRP holds the first two
        ' characters of the code.
        SQL += "SELECT a_kod, a_adi, a_ondon, a_caridon, a_hestur, N'" & KUL.FIRAD & "' AS firma, SUBSTRING(a_kod, 1, 2) AS GRP, a_isltur, a_tur, a_bastar AS itar, a_bittar AS star"
        SQL += " FROM dbo." & KUL.tfrm & "malitablobil "
        SQL += " WHERE(a_mid = " & MID & ") AND ((a_ondon <> 0) OR (a_caridon <> 0) OR (a_hestur = N'Açıklama')) "
        SQL += " GROUP BY a_kod, a_adi, a_ondon, a_caridon, a_hestur, SUBSTRING(a_kod, 1, 2), a_isltur, a_tur, a_bastar, a_bittar"
        SQL += " ORDER BY a_tur, a_kod"
        TABLO = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim rapor As New FR_Goster
        rapor.R_TUR = "DATA"
        rapor.R_DOSYA = "r_bilanco.frx"
        rapor.R_VERI = TABLO
        rapor.R_SQL = ""
        rapor.MdiParent = genel.F_ANA
        rapor.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Deletes the maliformulbil row whose a_sira is in column 0 of DG2's current row, after
    ''' confirmation, then reloads through for_goster. It exits when DG2 shows one row or fewer.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If DG2.VisibleRowCount <= 1 Then Exit Sub
        Dim SQL As String = ""
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") = XL_Evet Then
            SQL = ""
            SQL = "DELETE FROM " & KUL.tfrm & "maliformulbil"
            SQL = SQL & " WHERE a_sira = " & DG2.Item(DG2.CurrentRowIndex, 0) & ""
            If SQL_KOS(SQL) Then for_goster()
        End If
    End Sub

    ''' <summary>
    ''' Deletes one malitablobil row of layout MID. SECIM, set by the last click on DG1, DG3 or DG4,
    ''' chooses which grid supplies a_id and doubles as a_tur. The row-count guard tests DG1 for
    ''' every SECIM value. If SECIM is not 1, 2 or 3, ID stays 0.
    ''' </summary>
    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If DG1.VisibleRowCount <= 1 Then Exit Sub
        Dim SQL As String = ""
        Dim ID As Long = 0
        If SECIM = 1 Then ID = DG1.Item(DG1.CurrentRowIndex, 0)
        If SECIM = 2 Then ID = DG3.Item(DG3.CurrentRowIndex, 0)
        If SECIM = 3 Then ID = DG4.Item(DG4.CurrentRowIndex, 0)
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") = XL_Evet Then
            SQL = ""
            SQL = "DELETE FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE (a_mid = " & MID & ") AND (a_id = " & ID & ") AND (a_tur = " & SECIM & ")"
            If SQL_KOS(SQL) Then goster()
        End If
    End Sub

    ''' <summary>
    ''' Deletes a whole layout chosen in ComboBox3. Its malitablobil rows go first, then its master
    ''' row, and only if both succeed is the combo box reloaded and the grids redrawn. Val turns a
    ''' non-numeric selected value into 0.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If ComboBox3.Text = "" Then
            SORU("Dikkat", "Lütfen Seçim Yapınız ", "T")
            ComboBox3.Focus()
            Exit Sub
        End If
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") = XL_Evet Then
            Dim SQL As String = ""
            SQL = ""
            SQL = "DELETE FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE (a_mid = " & Val(Trim(ComboBox3.SelectedValue.ToString)) & " )"
            If SQL_KOS(SQL) Then
                SQL = ""
                SQL = "DELETE FROM " & KUL.tfrm & "malitablomasbil"
                SQL += " WHERE (a_id =" & Val(Trim(ComboBox3.SelectedValue.ToString)) & ")"
                If SQL_KOS(SQL) Then
                    mas_getir(ComboBox3)
                    goster()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On leaving each date box, its text is replaced by whatever tarih_mi returns for it.
    ''' </summary>
    Private Sub TextBox7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        TextBox7.Text = tarih_mi(TextBox7)
    End Sub

    Private Sub TextBox8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.LostFocus
        TextBox8.Text = tarih_mi(TextBox8)
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged

        ' Text other than these three options leaves TUR unchanged.
        If ((ComboBox5.Text = "Aktifler")) Then TUR = 1
        If ((ComboBox5.Text = "Pasifler")) Then TUR = 2
        If ((ComboBox5.Text = "Açıklama")) Then TUR = 3

    End Sub

    ''' <summary>
    ''' Besides setting TUR, this handler enables the account-entry controls for "Aktifler" and
    ''' "Pasifler" and disables them for "Açıklama", since footnote rows take no account settings.
    ''' </summary>
    Private Sub ComboBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.LostFocus
        If ((ComboBox5.Text = "Aktifler")) Then
            TUR = 1
            ComboBox1.Enabled = True
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
        End If
        If ((ComboBox5.Text = "Pasifler")) Then
            TUR = 2
            ComboBox1.Enabled = True
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            Button1.Enabled = True
            Button2.Enabled = True
        End If
        If ((ComboBox5.Text = "Açıklama")) Then
            TUR = 3
            ComboBox1.Enabled = False
            ComboBox3.Enabled = False
            ComboBox4.Enabled = False
            TextBox3.Enabled = False
            TextBox4.Enabled = False
            Button1.Enabled = False
            Button2.Enabled = False
        End If
    End Sub

    Private Sub ComboBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress
        ' Enter (code 13) is consumed and moves focus to TextBox1 instead of reaching the combo
        ' box.
        If AscW(e.KeyChar) = 13 Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Toggles the footnote panel and uses the button's own caption as the state. Opening loads the
    ''' a_tur = 3 rows of layout MID into DG4 in a_kod order. Both captions must match exactly,
    ''' ampersand included, or neither branch runs.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If Button21.Text = "&Dipnotları Aç" Then
            Dim SQL As String = ""
            Dim TABLO As New DataTable

            GroupBox5.Left = 4
            GroupBox5.Top = 157
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Button21.Text = "&Dipnotları Kapat"

            SQL = ""
            SQL = "SELECT a_mid, a_tur, a_kod, a_adi, a_id"
            SQL += " FROM " & KUL.tfrm & "malitablobil"
            SQL += " WHERE (a_mid = " & MID & ") AND (a_tur = 3)"
            SQL += " ORDER BY a_kod"
            TABLO = SQL_TABLO(SQL, Me.TABLO, False, False, False)
            DG4.DataSource = TABLO
        ElseIf Button21.Text = "&Dipnotları Kapat" Then
            GroupBox5.Visible = False
            Button21.Text = "&Dipnotları Aç"
        End If
    End Sub

    ''' <summary>
    ''' The three grid click handlers record which grid was used last, so B_SIL deletes from that
    ''' grid with the matching a_tur.
    ''' </summary>
    Private Sub DG1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DG1.Click
        SECIM = 1
    End Sub

    Private Sub DG3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DG3.Click
        SECIM = 2
    End Sub

    Private Sub DG4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DG4.Click
        SECIM = 3
    End Sub

End Class
