' Manages a report table whose rows are account ('Hesap'), group ('Grup') and formula ('Formül')
' lines stored in malitablo under a master record in malitablomas, with every query narrowed to
' the current master MID and to a_tur = 1. Its handlers name or create the master, compute the
' table's a_caridon amounts, print the table and delete single rows, formula entries or whole
' tables. The calculation runs three passes in a fixed order: ledger totals fill account rows,
' account rows are summed into group rows, and group rows are added or subtracted into formula
' rows. MID, MAD and the grids DG1 and DG2 are shared form state, and each changing action ends by
' reloading the grids through goster or for_goster.
Imports eyaz.eyazdll4

Partial Public Class rapor_karzar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Panel used to name a new table or rename the current one; TextBox6 holds the name.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Panel holding the calculation date range: TextBox7 is the start date and TextBox8 the end
    ''' date, both kept in dd.MM.yyyy form by the date key and focus handlers below.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Shows the naming panel at a fixed spot on the form, prefilled with the current table
        ' name MAD.
        GroupBox3.Left = 3
        GroupBox3.Top = 156
        GroupBox3.Visible = True
        TextBox6.Text = MAD
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        GroupBox3.Visible = False
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' A blank name is ignored silently, so no master record is ever created or renamed with an
        ' empty a_adi.
        If TextBox6.Text = "" Then Exit Sub
        Dim nid As Double = 0
        Dim A1 As String = ""
        Dim T1 As New DataTable
        ' No current name and MID = 0 means no master is selected, so a new master is created and
        ' adopts the default rows (a_mid = 0); otherwise only the selected master is renamed.
        If MAD = "" And MID = 0 Then '########## INSERT SECTION #########
            A1 = "" : A1 = "SELECT a_tur, a_id" : A1 = A1 + " FROM " + KUL.tfrm + "malitablo"
            A1 = A1 + " WHERE a_tur = 1 AND a_mid = 0"
            T1 = SQL_TABLO(A1, "T", False, False, False)
            ' Default rows must already exist because the new master is built by taking them over,
            ' not by copying them.
            If (T1.Rows.Count = 0) Then SORU("Dikkat!!!", "Varsayılan Bilgi Oluşturulmamış!!!Lütfen Önce Varsayılan Bilgi Oluşturunuz!!!", "T") : Exit Sub
            ' The new master id comes from TSAY.MAX_malitablo_mas and is reused as a_mid in both
            ' updates below.
            nid = TSAY.MAX_malitablo_mas(1)
            A1 = "" : A1 = "INSERT INTO " + KUL.tfrm + "malitablomas"
            A1 = A1 + " (a_id, a_adi)"
            ' Single quotes in the name are doubled so an apostrophe cannot end the SQL string
            ' literal.
            A1 = A1 + " VALUES (" + CStr(nid) + ",N'" + TextBox6.Text.Replace("'", "''") + "')"
            If SQL_KOS(A1) = False Then Exit Sub
            ' Moves the default rows to the new master, so none remain at a_mid = 0 and the next
            ' new table needs defaults created again. Each step exits at its first failure, and
            ' steps that already ran stay in the database.
            A1 = "" : A1 = "Update " + KUL.tfrm + "malitablo"
            A1 = A1 + " set a_mid = " + CStr(nid) + ""
            A1 = A1 + " WHERE (a_mid = 0) AND (a_tur = 1)"
            If SQL_KOS(A1) = False Then Exit Sub

            ' Formulas are moved with the same a_tur filter, so only the default formula rows of
            ' this report type join the new table.
            A1 = "" : A1 = "Update " + KUL.tfrm + "maliformul"
            A1 = A1 + " SET a_mid = " + CStr(nid) + ""
            A1 = A1 + " WHERE (a_mid = 0) AND (a_tur = 1)"
            If SQL_KOS(A1) = False Then Exit Sub
            SORU("Dikkat", "İşlem Tamamlandı!!!", "T") : GroupBox3.Visible = False
        Else
            ' Rename path: only a_adi of the master with id MID changes, and its rows are left as
            ' they are.
            A1 = "" : A1 = "Update " + KUL.tfrm + "malitablomas"
            A1 = A1 + " set a_adi =N'" + TextBox6.Text.Replace("'", "''") + "'"
            A1 = A1 + " WHERE a_id = " + CStr(MID) + ""
            If SQL_KOS(A1) = False Then Exit Sub
            SORU("Dikkat", "İşlem Tamamlandı!!!", "T") : GroupBox3.Visible = False
        End If
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Date keystroke handling for both date boxes is delegated to KeyPress_DATE and
        ' KeyDown_DATE.
        KeyPress_DATE(TextBox7, e)
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        KeyDown_DATE(TextBox7, e)
    End Sub

    Private Sub TextBox8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox8.KeyDown
        KeyDown_DATE(TextBox8, e)
    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        KeyPress_DATE(TextBox8, e)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click 'Hesapla
        GroupBox4.Left = 3 : GroupBox4.Top = 156
        GroupBox4.Visible = True
        ' Default range is the start of the current year up to today, e.g. '01.01.' followed by
        ' the current year for the start and today's short date for the end.
        TextBox7.Text = "01.01." + CStr(Year(CDate(Now.ToShortDateString)))
        TextBox8.Text = Now.ToShortDateString
        TextBox7.Focus()
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click 'vazgeç
        GroupBox4.Visible = False
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click 'HESAPLA

        Dim SORGULAMA As String 'standart sorgulama satırı için gerekli alan.
        Dim T1, T2, T3 As New DataTable
        Dim T4 As New DataTable
        Dim hsay As Integer = 0 : Dim dsay As Integer = 0
        Dim Borc As Double, Bsonuc As Double, Alacakt As Double, Fsonuc As Double

        ' Both dates are required because they bound the ledger query and are stored on the table
        ' afterwards.
        If TextBox7.Text = "" Then
            SORU("Dikkat", "Lütfen Başlangıç Tarihini Giriniz!!!", "T") : TextBox7.Focus() : Exit Sub
        End If
        If TextBox8.Text = "" Then
            SORU("Dikkat", "Lütfen Bitiş Tarihini Giriniz!!!", "T") : TextBox8.Focus() : Exit Sub
        End If

        ' Account rows with a_hesap = 1 were filled by an earlier run, so their presence means the
        ' table was calculated before and the user must confirm a rerun.
        SORGULAMA = "" : SORGULAMA = "SELECT a_mid, a_tur, a_hesap"
        SORGULAMA += " FROM " + KUL.tfrm + "malitablo"
        SORGULAMA += " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_hesap = 1)"
        T1 = SQL_TABLO(SORGULAMA, "T", False, False, False)
        If T1.Rows.Count <> 0 Then
            If SORU("Dikkat!!", "Hesaplama İşlemi Daha Önce Yapılmış!!Tekrar Hesaplamak İstiyormusunuz?", "HE") = XL_Hayir Then Exit Sub
        End If

        Dim cid As Double, cadon As Double 'grup kayýtlarýný sýfýrlar.
        FARE(Me, 1)
        ' Before the ledger pass, the amount shown in column 4 of each 'Hesap' row of DG1 is
        ' written back to that row's a_caridon (column 0 is a_id), so amounts typed into the grid
        ' are stored.
        T4 = CType((DG1.DataSource), DataTable)
        For i As Integer = 0 To (T4.Rows.Count - 1)
            If T4.Rows(i).Item(5) = "Hesap" Then
                cid = T4.Rows(i).Item(0).ToString() : cadon = T4.Rows(i).Item(4).ToString()
                SORGULAMA = "" : SORGULAMA = "Update " + KUL.tfrm + "malitablo"
                SORGULAMA = SORGULAMA + " set a_caridon = " + CStr(cadon) + ""
                SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_id = " + CStr(cid) + ") AND (a_tur = 1)"
                If SQL_KOS(SORGULAMA) = True Then cid = 0 : cadon = 0
            End If
        Next
        ' A confirmed recalculation empties the rows computed before (a_hesap = 1), so the step
        ' below computes them again for the new dates.
        If T1.Rows.Count <> 0 Then Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "malitablo SET a_caridon = 0 WHERE a_mid = @MID AND a_tur = 1 AND a_hestur = N'Hesap' AND a_hesap = 1", "@MID", MID)

        '>>> 0 Hesap Satýrlarý

        SORGULAMA = "" : SORGULAMA = "SELECT a_hesid, a_hestip, a_id, a_caridon"
        SORGULAMA = SORGULAMA + " FROM " + KUL.tfrm + "malitablo"
        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_hestur = N'Hesap')"
        SORGULAMA += " ORDER BY a_hesid"
        T1 = SQL_TABLO(SORGULAMA, "T", False, False, False)
        If T1.Rows.Count <> 0 Then
            For hsay = 0 To (T1.Rows.Count - 1)
                ' Only account rows whose a_caridon is still 0 are taken from the ledger, so an
                ' amount entered in the grid is kept and not overwritten.
                Borc = NULD(T1, hsay, "a_caridon")
                If Borc = 0 Then
                    SORGULAMA = "" : SORGULAMA = "SELECT SUM(" + KUL.tper + "mizdet.a_borc) AS a_borc, SUM(" + KUL.tper + "mizdet.a_alacak) AS a_alacak, "
                    SORGULAMA = SORGULAMA + " SUM(" + KUL.tper + "mizdet.a_borc - " + KUL.tper + "mizdet.a_alacak) AS a_bbakiye, SUM(" + KUL.tper + "mizdet.a_alacak - " + KUL.tper + "mizdet.a_borc) "
                    SORGULAMA += " AS a_abakiye"
                    SORGULAMA = SORGULAMA + " FROM " + KUL.tper + "mizdet INNER JOIN"
                    SORGULAMA = SORGULAMA + " " + KUL.tfrm + "muhpln ON " + KUL.tper + "mizdet.a_kod = " + KUL.tfrm + "muhpln.a_id"
                    ' Sums mizdet lines dated in the chosen range whose account code in muhpln
                    ' starts with the row's a_hesid, so sub-accounts count too; e.g. a_hesid '600'
                    ' also matches '600.01'.
                    SORGULAMA = SORGULAMA + " WHERE (" + KUL.tper + "mizdet.a_tarih BETWEEN N'" + TTAR.TR2UK(TextBox7.Text).Replace("'", "''") + "' AND N'" + TTAR.TR2UK(TextBox8.Text).Replace("'", "''") + "' AND "
                    SORGULAMA = SORGULAMA + " (" + KUL.tfrm + "muhpln.a_kod LIKE N'" + NULA(T1, hsay, "a_hesid").Replace("'", "''") + "%'))"
                    T2 = SQL_TABLO(SORGULAMA, "T", False, False, False)
                    If T2.Rows.Count <> 0 Then ' Bütçe Bakiyesi>>> "a_abakiye", "a_bakiye", "a_bbakiye", "a_alacak", "a_borc"
                        ' a_hestip picks the figure: with debit 500 and credit 300, 'Borç' gives
                        ' 500, 'Alacak' 300, 'Borç Bakiyesi' 200, 'Alacak Bakiyesi' -200 and
                        ' 'Bakiye' 200, the positive difference whichever side is larger.
                        If NULA(T1, hsay, "a_hestip") = "Alacak" Then : Alacakt = NULD(T2, 0, "a_alacak")
                        ElseIf NULA(T1, hsay, "a_hestip") = "Borç" Then : Alacakt = NULD(T2, 0, "a_borc")
                        ElseIf NULA(T1, hsay, "a_hestip") = "Borç Bakiyesi" Then : Alacakt = NULD(T2, 0, "a_bbakiye")
                        ElseIf NULA(T1, hsay, "a_hestip") = "Alacak Bakiyesi" Then : Alacakt = NULD(T2, 0, "a_abakiye")
                        ElseIf NULA(T1, hsay, "a_hestip") = "Bakiye" Then
                            If NULD(T2, 0, "a_alacak") > NULD(T2, 0, "a_borc") Then : Alacakt = NULD(T2, 0, "a_alacak") - NULD(T2, 0, "a_borc")
                            ElseIf NULD(T2, 0, "a_borc") > NULD(T2, 0, "a_alacak") Then : Alacakt = NULD(T2, 0, "a_borc") - NULD(T2, 0, "a_alacak")
                            ElseIf NULD(T2, 0, "a_borc") = NULD(T2, 0, "a_alacak") Then : Alacakt = 0
                            End If
                        End If
                        ' kurus rounds the amount to 2 decimals before it is stored; the group and
                        ' formula passes round the same way.
                        Alacakt = kurus(Alacakt, 2)
                        SORGULAMA = "" : SORGULAMA = "Update " + KUL.tfrm + "malitablo"
                        ' a_hesap = 1 marks the row as calculated, which is what the rerun check
                        ' at the start and the reset before this pass look for.
                        SORGULAMA = SORGULAMA + " SET a_caridon = " + CStr(Alacakt) + ", a_hesap = 1"
                        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_id = " + CStr(NULD(T1, hsay, "a_id")) + ") AND (a_tur = 1)"
                        ' Alacakt goes back to 0 only after a successful update, so it does not
                        ' carry into the next row.
                        If SQL_KOS(SORGULAMA) = True Then Alacakt = 0
                    End If
                End If
            Next
        End If

        '>>> 1 Grup Kayýt Satýrlarý
        SORGULAMA = "" : SORGULAMA = "SELECT a_id, a_kod"
        SORGULAMA = SORGULAMA + " FROM " + KUL.tfrm + "malitablo"
        ' Group pass runs after the account pass because it reads the account amounts just stored.
        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_hestur = N'Grup')"
        SORGULAMA += " ORDER BY a_kod"
        T1 = SQL_TABLO(SORGULAMA, "T", False, False, False)
        If T1.Rows.Count <> 0 Then
            For hsay = 0 To (T1.Rows.Count - 1)
                SORGULAMA = "" : SORGULAMA = "SELECT SUM(a_caridon) AS toplam"
                SORGULAMA = SORGULAMA + " FROM " + KUL.tfrm + "malitablo"
                ' A group's amount is the sum of account rows whose a_kod starts with the group's
                ' a_kod; e.g. group '60' with accounts '600' = 1000 and '601' = 250 gets 1250.
                SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_hestur = N'Hesap') AND (a_kod LIKE N'" + Trim(NULA(T1, hsay, "a_kod")).Replace("'", "''") + "%')"
                T2 = SQL_TABLO(SORGULAMA, "T", False, False, False)
                If T2.Rows.Count <> 0 Then
                    Bsonuc = kurus(NULD(T2, 0, "toplam"), 2)
                    SORGULAMA = "" : SORGULAMA = "Update " + KUL.tfrm + "malitablo"
                    SORGULAMA = SORGULAMA + " set a_caridon = " + CStr(Bsonuc) + ""
                    SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_id = " + CStr(NULN(T1, hsay, "a_id")) + ") AND (a_tur = 1)"
                    If SQL_KOS(SORGULAMA) = True Then Bsonuc = 0
                End If
            Next
        End If
        '>>> 2 Formül Kayýt Satýrlarý
        SORGULAMA = "Select a_id" : SORGULAMA = SORGULAMA + " FROM " + KUL.tfrm + "malitablo"
        ' Formula pass runs last because its terms refer to group rows only, so those must already
        ' hold their new totals.
        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_hestur = N'Formül')"
        T1 = SQL_TABLO(SORGULAMA, "T", False, False, False)
        If T1.Rows.Count <> 0 Then
            For hsay = 0 To (T1.Rows.Count - 1)
                SORGULAMA = "" : SORGULAMA = "SELECT a_islid, a_isltur"
                SORGULAMA = SORGULAMA + " FROM " + KUL.tfrm + "maliformul"
                ' Each maliformul row of this formula line is one term: a_islid is a group code
                ' and a_isltur its sign.
                SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_id = " + CStr(NULN(T1, hsay, "a_id")) + ") AND (a_tur = 1)"
                T2 = SQL_TABLO(SORGULAMA, "T", False, False, False)
                If T2.Rows.Count <> 0 Then
                    For dsay = 0 To (T2.Rows.Count - 1)
                        Dim form As String, ifor As String
                        form = Trim(NULA(T2, dsay, "a_islid")) : ifor = NULA(T2, dsay, "a_isltur")
                        SORGULAMA = "" : SORGULAMA = "SELECT a_kod, a_caridon"
                        SORGULAMA = SORGULAMA + " FROM " + KUL.tfrm + "malitablo"
                        ' A term whose code matches no group row of this table adds nothing to the
                        ' result.
                        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_hestur = N'Grup') AND (a_kod = N'" + form.Replace("'", "''") + "')"
                        T3 = SQL_TABLO(SORGULAMA, "T", False, False, False)
                        If T3.Rows.Count <> 0 Then
                            ' Terms accumulate in order; e.g. '+' group 60 = 1250 and '-' group 62
                            ' = 400 give 850. Signs other than '+' and '-' are ignored.
                            If ifor = "-" Then : Fsonuc = Fsonuc - NULD(T3, 0, "a_caridon")
                            ElseIf ifor = "+" Then : Fsonuc = Fsonuc + NULD(T3, 0, "a_caridon")
                            End If
                        End If
                    Next
                    Fsonuc = kurus(Fsonuc, 2)
                    SORGULAMA = "" : SORGULAMA = "Update " + KUL.tfrm + "malitablo"
                    SORGULAMA = SORGULAMA + " set a_caridon = " + CStr(Fsonuc) + ""
                    SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_tur = 1) AND (a_id = " + CStr(NULN(T1, hsay, "a_id")) + ")"
                    SORGULAMA = SORGULAMA + " AND (a_hestur = N'Formül')"
                    ' Fsonuc is cleared after a successful update so the next formula line starts
                    ' from zero.
                    If SQL_KOS(SORGULAMA) = True Then Fsonuc = 0
                End If
            Next
        End If

        ' The calculation dates are stored on every row of the master, with no a_tur filter, and
        ' the printout reads them back as itar and star.
        SORGULAMA = "" : SORGULAMA = "Update " + KUL.tfrm + "malitablo"
        SORGULAMA = SORGULAMA + " SET a_bastar = N'" + TTAR.TR2UK(TextBox7.Text).Replace("'", "''") + "', a_bittar = N'" + TTAR.TR2UK(TextBox8.Text).Replace("'", "''") + "'"
        SORGULAMA = SORGULAMA + " WHERE a_mid = " + CStr(MID) + ""
        SQL_KOS(SORGULAMA)
        SORU("Dikkat!!!", "Hesaplama İşlemi Tamamlandı!!!!", "T") : FARE(Me, 0)
        GroupBox4.Visible = False
        ' Reloads DG1 so the grid shows the amounts just calculated.
        goster()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click 'yazdir
        Dim T1 As New DataTable
        Dim SORGULAMA As String = ""
        ' The company name from KUL.FIRAD is added to every row as firma, and GRP (the first two
        ' characters of a_kod) gives the report a grouping key.
        SORGULAMA = SORGULAMA + "SELECT a_kod, a_adi, a_ondon, a_caridon, a_hestur, N'" + CStr(KUL.FIRAD).Replace("'", "''") + "' AS firma, SUBSTRING(a_kod, 1, 2) AS GRP, a_bastar as itar, a_bittar as star"
        SORGULAMA = SORGULAMA + " FROM dbo." + KUL.tfrm + "malitablo"
        SORGULAMA = SORGULAMA + " WHERE (a_tur = 1) AND (a_mid = " + CStr(MID) + ")"
        SORGULAMA += " ORDER BY a_kod"

        T1 = SQL_TABLO(SORGULAMA, "VERI", True, True, True)

        Dim D_RAPOR As New FR_Goster
        ' FR_Goster shows the rows in the r_karzar.frx layout as a child window of the main form.
        D_RAPOR.R_TUR = "DATA" : D_RAPOR.R_DOSYA = "r_karzar.frx" : D_RAPOR.R_VERI = T1
        D_RAPOR.R_SQL = "" : D_RAPOR.MdiParent = genel.F_ANA : D_RAPOR.Show() : FARE(Me, 0) : TextBox2.Focus()
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Exits when the grid shows at most one row; otherwise a confirmed delete removes the
        ' maliformul entry whose a_sira sits in column 0 of the current DG2 row.
        If DG2.VisibleRowCount <= 1 Then Exit Sub
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") <> XL_Evet Then Exit Sub
        Dim SORGULAMA As String = ""
        SORGULAMA = "" : SORGULAMA = "DELETE FROM " + KUL.tfrm + "maliformul"
        SORGULAMA = SORGULAMA + " WHERE a_sira = " & DG2.Item(DG2.CurrentRowIndex, 0) & ""
        If SQL_KOS(SORGULAMA) = True Then for_goster()
    End Sub

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        If DG1.VisibleRowCount <= 1 Then Exit Sub
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") <> XL_Evet Then Exit Sub
        Dim SORGULAMA As String = ""
        SORGULAMA = "" : SORGULAMA = "DELETE FROM " + KUL.tfrm + "malitablo"
        ' Removes one line of the current table, identified by the a_id in column 0 of the
        ' selected DG1 row.
        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(MID) + ") AND (a_id = " & DG1.Item(DG1.CurrentRowIndex, 0) & ") AND (a_tur = 1)"
        If SQL_KOS(SORGULAMA) = True Then goster()
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        If ComboBox3.Text = "" Then SORU("Dikkat", "Lütfen Seçim Yapınız ", "T") : ComboBox3.Focus() : Exit Sub
        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") <> XL_Evet Then Exit Sub
        Dim SORGULAMA As String = ""
        SORGULAMA = "" : SORGULAMA = "DELETE FROM " + KUL.tfrm + "malitablo"
        ' Deletes the whole table picked in ComboBox3, whose selected value is read as its master
        ' id: its rows go first and the master only after they are gone.
        SORGULAMA = SORGULAMA + " WHERE (a_mid = " + CStr(Val(Trim(ComboBox3.SelectedValue.ToString()))) + " ) AND (a_tur = 1)"
        If SQL_KOS(SORGULAMA) = False Then Exit Sub
        SORGULAMA = "" : SORGULAMA = "DELETE FROM " + KUL.tfrm + "malitablomas"
        SORGULAMA = SORGULAMA + " WHERE (a_id =" + CStr(Val(Trim(ComboBox3.SelectedValue.ToString()))) + ")"
        ' mas_getir refills ComboBox3 so the deleted table no longer appears, then goster reloads
        ' the grid.
        If SQL_KOS(SORGULAMA) = True Then mas_getir(ComboBox3) : goster()
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus
        ' On leaving the box, its text is replaced with what tarih_mi returns for it, so the
        ' calculation reads the checked value.
        TextBox7.Text = tarih_mi(TextBox7)
    End Sub

    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox8_LostFocus(sender As Object, e As EventArgs) Handles TextBox8.LostFocus
        TextBox8.Text = tarih_mi(TextBox8)
    End Sub
End Class
