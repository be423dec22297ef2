' Event handlers for a bank-transaction form: keyboard navigation, code lookup dialogs, date
' cleanup, totals of the grid, a print menu and a report built from the saved list query. Enter in
' TextBox3, TextBox4 and TextBox11 moves focus along that chain to B_BUL, and Enter on Button1
' moves it to the grid DGV1. Lookups and reports fill controls and tables in place: an F3 lookup
' writes the picked record's id into TextBox3.Tag and its code and name into TextBox3 and Label6.
' The report handler re-runs the query held in V_SQL and enriches each row by transaction type
' before handing the table to FR_Goster.
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz.eyazdll4
Partial Public Class BANKA_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' F3 opens a lookup dialog chosen by matching Label5's caption against the translated captions
    ''' for customer, cash and bank numbers. GDON is declared Object, so the calls on it bind late
    ''' at run time.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim GDON = New Object

            If Label5.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
                GDON = New CARI_Y
            End If

            If Label5.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Then
                GDON = New A_YARDIM
                GDON.YUKLE("KASA_Y")
            End If
            If Label5.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
                GDON = New A_YARDIM
                GDON.YUKLE("BANKA_Y")
            End If
            ' Shift and Control both preset a search on the typed text. If both are held, Control
            ' runs second and its Bul_Sira of 1 wins.
            If e.Shift = True Then
                GDON.Bul_Sira = 2
                GDON.Bul_Deger = TextBox3.Text
            End If
            If e.Control = True Then
                GDON.Bul_Sira = 1
                GDON.Bul_Deger = TextBox3.Text
            End If
            GDON.ShowDialog()
            ' An empty KOD leaves the box unchanged, so the previous selection stays.
            If GDON.KOD <> "" Then
                TextBox3.Tag = GDON.ID
                TextBox3.Text = GDON.KOD
                Label6.Text = GDON.ADI
            End If
            GDON.Dispose()
            TextBox3.Focus()
        End If
    End Sub
    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter moves focus, and setting Handled stops the key from reaching the control as a
        ' character.
        If e.KeyChar = Chr(13) Then
            TextBox1.Focus()
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox4.Focus()
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox11.Focus()
            e.Handled = True

        End If
    End Sub

    Private Sub Button1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button1.KeyPress
        If e.KeyChar = Chr(13) Then
            DGV1.Focus()
            e.Handled = True

        End If
    End Sub

    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus

        ' The box is replaced with whatever tarih_mi returns for it, so leaving the field rewrites
        ' the typed date.
        TextBox1.Text = tarih_mi(TextBox1)


    End Sub
    Private Sub TextBox2_LostFocus(sender As Object, e As EventArgs) Handles TextBox2.LostFocus

        TextBox2.Text = tarih_mi(TextBox2)


    End Sub
    ''' <summary>
    ''' Adds the incoming (a_gtutar) and outgoing (a_ctutar) amounts of every grid row. Format with
    ''' "###,###.00" turns 1234.5 into "1,234.50".
    ''' </summary>
    Sub toplam_bul()
        Dim yy As Integer
        Dim giris_top As Double = 0
        Dim cikis_top As Double = 0

        For yy = 0 To DGV1.Rows.Count - 1

            giris_top += NULD(DGV1, yy, "a_gtutar")
            cikis_top += NULD(DGV1, yy, "a_ctutar")

        Next

        Label18.Text = "Giriş Toplamı :" & Format(giris_top, "###,###.00")
        Label10.Text = "Çıkış Toplamı :" & Format(cikis_top, "###,###.00")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns the selected value and K_ID text into numbers; non-numeric text gives 0.
        INFO_GORSER(KUL.tper & "nakitgc", "H", Val(Trim(ComboBox4.SelectedValue.ToString)), Val(K_ID.Text))
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim idd As Int64 = 0
        Dim kod As Int64 = 0
        Try

            If DGV1.Rows.Count = 0 Then

            End If

            ' Reading the current row's a_id and a_tur also works as a check. With no current
            ' cell, the exception is caught, the warning is shown and the menu never opens.
            idd = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")

            kod = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")

        Catch ex As Exception
            SORU("Uyarı", "Yazdırılmak istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub

        End Try

        ' Opens the print menu CMS1 at Button12's top-left corner.
        CMS1.Show(Button12, 0, 0)

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("BANKAISL.html")

    End Sub

    Private Sub TextBox11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox11.KeyPress
        If e.KeyChar = Chr(13) Then
            B_BUL.Focus()
            e.Handled = True

        End If
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim SQLSTR As String
        SQLSTR = ""
        Dim NG_DT As New DataTable
        ' V_SQL holds the list query; with none stored, nothing is printed and focus returns to
        ' TextBox1.
        If V_SQL.Text = "" Then
            TextBox1.Focus()
            Exit Sub
        Else
            SQLSTR += V_SQL.Text

            NG_DT = SQL_TABLO(SQLSTR, "VERI", True, True, True)

            Dim IX As Integer
            Dim DTP As New DataTable


            ' Each row is enriched by its a_tur. Only row 0 of each lookup result is used.
            For IX = 0 To NG_DT.Rows.Count - 1
                Select Case NULN(NG_DT, IX, "a_tur")

                    ' Types 25 and 26 take code and name from the kasa table through a_ref_id.
                    ' That table uses the KUL.tfrm prefix, while nakitgc uses KUL.tper.
                    Case 25, 26
                        SQLSTR = ""
                        SQLSTR = "SELECT  Kasa.a_kod, Kasa.a_adi"
                        SQLSTR += " FROM " & KUL.tper & "nakitgc AS NGC INNER JOIN"
                        SQLSTR += " " & KUL.tfrm & "kasa AS Kasa ON NGC.a_ref_id = Kasa.a_id"
                        SQLSTR += " WHERE (NGC.a_tur = " & NULN(NG_DT, IX, "a_tur") & ") AND (NGC.a_id = " & NULN(NG_DT, IX, "a_id") & ")"
                        DTP = SQL_TABLO(SQLSTR, "T", False, False, False)
                        NG_DT.Rows(IX).Item("a_kod") = NULA(DTP, 0, "a_kod")
                        NG_DT.Rows(IX).Item("a_adi") = NULA(DTP, 0, "a_adi")
                    Case 65

                        ' For an unblocked type 65 row, the linked type 66 row points back through
                        ' a_yertur = 65 and a_yerid = this row's id. That row's amount becomes
                        ' a_komtutar.
                        If (NULN(NG_DT, IX, "a_bloke") = 0) Then
                            SQLSTR = ""
                            SQLSTR = "SELECT a_mebla"
                            SQLSTR += " FROM " & KUL.tper & "nakitgc"
                            SQLSTR += " WHERE a_tur = 66  AND a_yertur = 65 AND a_yerid = " & NULN(NG_DT, IX, "a_id")
                            DTP = SQL_TABLO(SQLSTR, "T", False, False, False)
                            NG_DT.Rows(IX).Item("a_komtutar") = NULD(DTP, 0, "a_mebla")
                        End If

                    ' Type 66 runs the reverse join, from its a_yerid/a_yertur to the parent row.
                    ' It skips parents that are themselves type 66 and copies the parent's amount
                    ' into a_komtutar.
                    Case 66
                        SQLSTR = ""
                        SQLSTR = "SELECT NGC2.a_mebla"
                        SQLSTR += " FROM " & KUL.tper & "nakitgc AS NGC1 INNER JOIN"
                        SQLSTR += "  " & KUL.tper & "nakitgc AS NGC2 ON NGC1.a_yerid = NGC2.a_id AND NGC1.a_yertur = NGC2.a_tur"
                        SQLSTR += " WHERE (NGC1.a_tur = " & NULN(NG_DT, IX, "a_tur") & ") AND (NGC1.a_id = " & NULN(NG_DT, IX, "a_id") & ")"
                        SQLSTR += " AND NGC1.a_yertur <> 66"
                        DTP = SQL_TABLO(SQLSTR, "T", False, False, False)
                        NG_DT.Rows(IX).Item("a_komtutar") = NULD(DTP, 0, "a_mebla")

                    ' Types 67 and 68 take code and name from the banka table, joined the same way
                    ' as the cash case.
                    Case 67, 68
                        SQLSTR = ""
                        SQLSTR = "SELECT  Banka.a_kod, Banka.a_adi"
                        SQLSTR += " FROM " & KUL.tper & "nakitgc AS NGC INNER JOIN"
                        SQLSTR += " " & KUL.tfrm & "banka AS Banka ON NGC.a_ref_id = Banka.a_id"
                        SQLSTR += " WHERE (NGC.a_tur = " & NULN(NG_DT, IX, "a_tur") & ") AND (NGC.a_id = " & NULN(NG_DT, IX, "a_id") & ")"
                        DTP = SQL_TABLO(SQLSTR, "T", False, False, False)
                        NG_DT.Rows(IX).Item("a_kod") = NULA(DTP, 0, "a_kod")
                        NG_DT.Rows(IX).Item("a_adi") = NULA(DTP, 0, "a_adi")
                End Select
            Next

            ' The enriched table goes straight to the r_bhareket.frx report in DATA mode, with no
            ' SQL of its own, shown as a child of the main MDI window.
            Dim REV As New FR_Goster

            REV.R_TUR = "DATA"
            REV.R_DOSYA = "r_bhareket.frx"
            REV.R_VERI = NG_DT
            REV.R_SQL = ""
            REV.MdiParent = genel.F_ANA
            REV.Show()
            TextBox1.Focus()
        End If
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Joins TextBox6, Label13 and ComboBox4's text with single spaces; for example "A", "B"
        ' and "C" give "A B C".
        TextBox9.Text = TextBox6.Text + " " + Label13.Text + " " + ComboBox4.Text
    End Sub
End Class
