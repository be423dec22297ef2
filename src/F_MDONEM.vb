' Maintains the fiscal periods stored in tbl_peryot for a company picked from tbl_firma. Choosing
' a company fills ListBox1 with one formatted line per period, and the period number is later read
' back from the start of that line to edit or delete it. GroupBox1 is the edit panel: Button1
' opens it empty for a new period, Button8 fills it from the selected period, and Button6 saves
' it. On save, an empty Label10 means insert and a number in Label10 means update of that period,
' and each save then runs DOSYA_OLUSTUR for the company and period and reloads the list.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4

Public Class F_MDONEM

#Region " Sınıf Değişkenleri"

    '========================================================================================================================================================================
    Public Sub DOSYA_OLUSTUR(ByVal F As Long, ByVal D As Long)
    '========================================================================================================================================================================
        Dim SIRA_S As String = ""
        Dim SIRA_D As String = ""

        ' Str puts a leading space before non-negative numbers, so Trim is needed before the
        ' length checks below.
        SIRA_S = Trim(Str(F))
        SIRA_D = Trim(Str(D))

        ' Pads the company number to three digits and the period to two, e.g. F=7, D=1 gives "007"
        ' and "01"; longer values such as 1234 pass through unchanged.
        If SIRA_S.Length < 3 Then SIRA_S = New String("0"c, 3 - SIRA_S.Length) + SIRA_S
        If SIRA_D.Length < 2 Then SIRA_D = New String("0"c, 2 - SIRA_D.Length) + SIRA_D

        Dim eyaz4 As New eyaz.eyazdll4.sinifdb

        ' The same padded pair goes to both sinifdb calls in this order, and the message below is
        ' shown once both return.
        eyaz4.db_DONEM(SIRA_S, SIRA_D)
        eyaz4.tur_olustur(SIRA_S, SIRA_D)

        SORU("Bilgi", "Dönem dosyaları güncellendi", "T")

    End Sub

#End Region

#Region " Form Load"

    '========================================================================================================================================================================
    Private Sub F_MDONEM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '========================================================================================================================================================================
        Dim Cbs As String
        Dim DT1 As New DataTable

        ' Defaults the date boxes to the whole current year in day.month.year form, the form
        ' TTAR.TR2UK is given on save.
        TextBox6.Text = "01.01." & Now.Year
        TextBox7.Text = "31.12." & Now.Year

        Cbs = "SELECT a_adi, a_id"
        Cbs = Cbs & " FROM tbl_firma"
        Cbs = Cbs & " ORDER BY a_adi"

        DT1 = SQL_TABLO(Cbs)

        ' Tag "0" makes ComboBox1_SelectedIndexChanged return at once while LCD_doldur fills the
        ' combo, so the period list is not queried during filling; setting it back to "1"
        ' re-enables the handler.
        ComboBox1.Tag = "0"
        LCD_doldur(DT1, "a_id", "a_adi", ComboBox1)
        ComboBox1.Tag = "1"

        Lisan_Yukle("T-SET", Me)

    End Sub

#End Region

#Region " Tarih Text Controlları"

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        KeyDown_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter moves from the start date to the end date and marks the key handled; KeyPress_DATE
        ' is still called afterwards with the same event.
        If e.KeyChar = Chr(13) Then
            TextBox7.Focus()
            e.Handled = True
        End If

        KeyPress_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        KeyDown_DATE(TextBox7, e)
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Enter in the end date jumps to Button6, so a period can be saved from the keyboard.
        If e.KeyChar = Chr(13) Then
            Button6.Focus()
            e.Handled = True
        End If

        KeyPress_DATE(TextBox7, e)
    End Sub

#End Region

#Region " Liste Combo Changed"

    '========================================================================================================================================================================
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    '========================================================================================================================================================================
        If ComboBox1.Tag = "0" Then Exit Sub

        Dim Cbs As String = ""
        Dim St1 As String = ""
        Dim Lb1 As Long = 0

        Dim DT1 As New DataTable

        Cbs = "SELECT a_id, a_sira, a_adi, a_myilbas, a_myilson"
        Cbs = Cbs & " FROM tbl_peryot"
        ' Val of the trimmed SelectedValue turns the company id into a number, so only a number is
        ' placed into the SQL text.
        Cbs = Cbs & " WHERE(a_id = " & Val(Trim(ComboBox1.SelectedValue.ToString)) & ")"
        Cbs = Cbs & " ORDER BY a_sira"

        DT1 = SQL_TABLO(Cbs)

        ListBox1.Items.Clear()
        ' One line per period in a_sira order: number, "  )  ", name, then start-end in
        ' parentheses. Button8 and Button9 rely on the number standing first, before the ")".
        For Lb1 = 0 To DT1.Rows.Count - 1

            St1 = ""
            St1 = Yasla(NULA(DT1, Lb1, "a_sira"), 2, "SOL")
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & "  )  "
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & Yasla(NULA(DT1, Lb1, "a_adi"), 30, "SOL")
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & " ("
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & Yasla(NULA(DT1, Lb1, "a_myilbas"), 10, "SOL")
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & "-"
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & Yasla(NULA(DT1, Lb1, "a_myilson"), 10, "SOL")
            ' ----------------------------------------------------------------------------------------------
            St1 = St1 & ")"
            ' ----------------------------------------------------------------------------------------------
            ListBox1.Items.Add(St1)
        Next

    End Sub

#End Region


    '========================================================================================================================================================================
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
    '========================================================================================================================================================================
        Dim DT1 As New DataTable

        Dim Cbs As String = ""

        Dim Lb8 As Long = 0
        Dim Lb9 As Long = 0

        Try
            ' If no company or no list item is selected, ToString on Nothing throws and the
            ' handler quietly exits. Val reads the leading number of the list line, skipping
            ' spaces and stopping at ")", e.g. "3  )  Name..." gives 3.
            Lb8 = Val(Trim(ComboBox1.SelectedValue.ToString))
            Lb9 = Val(Trim(ListBox1.SelectedItem.ToString))
        Catch ex As Exception
            Exit Sub
        End Try

        Cbs = "SELECT a_id, a_sira, a_adi, a_myilbas, a_myilson"
        Cbs = Cbs & " FROM tbl_peryot"
        Cbs = Cbs & " WHERE (a_id = " & Lb8 & ") AND (a_sira = " & Lb9 & ")"

        DT1 = SQL_TABLO(Cbs)

        ' No matching row leaves the form unchanged and the edit panel closed.
        If DT1.Rows.Count = 0 Then Exit Sub

        ' Label10 holds the period number being edited; Button6 treats a non-empty Label10 as an
        ' update of that period. Stored dates go through TTAR.KTAR for display.
        Label10.Text = Lb9
        TextBox5.Text = NULA(DT1, 0, "a_adi")
        TextBox6.Text = TTAR.KTAR(NULA(DT1, 0, "a_myilbas"))
        TextBox7.Text = TTAR.KTAR(NULA(DT1, 0, "a_myilson"))

        ' While the edit panel is shown the list panel is disabled, so the selection cannot change
        ' under the edit.
        GroupBox1.Visible = True
        TextBox5.Focus()
        GroupBox2.Enabled = False

    End Sub


    '========================================================================================================================================================================
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    '========================================================================================================================================================================

        GroupBox1.Visible = True
        TextBox5.Focus()
        GroupBox2.Enabled = False
        ' An empty Label10 puts Button6 into insert mode.
        Label10.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = "01.01." & Now.Year
        TextBox7.Text = "31.12." & Now.Year

    End Sub

    '========================================================================================================================================================================
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
    '========================================================================================================================================================================

        GroupBox1.Visible = False
        ' Cancels editing without saving; Label10 and the text boxes are left as they are, since
        ' Button1 and Button8 set them when the panel is next opened.
        GroupBox2.Enabled = True
        ListBox1.Focus()

    End Sub

    '========================================================================================================================================================================
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    '========================================================================================================================================================================

        Dim DT1 As New DataTable
        Dim Cbs As String = ""

        Dim Lb8 As Long = 0
        Dim Lb9 As Long = 0

        Dim Lb10 As Long = 0

        Dim DT6 As New DataTable

        Try
            ' Without a selected company the save is abandoned silently.
            Lb8 = Val(Trim(ComboBox1.SelectedValue.ToString))
        Catch ex As Exception
            Exit Sub
        End Try


        ' Insert path: a company may hold only one period, so any existing row for it stops the
        ' insert with a warning.
        If Label10.Text = "" Then

            Cbs = ""
            Cbs = "SELECT a_sira"
            Cbs = Cbs & " FROM tbl_peryot"
            Cbs = Cbs & " WHERE (a_id = " & Lb8 & ")"
            DT6 = SQL_TABLO(Cbs)

            If DT6.Rows.Count >= 1 Then
                SORU("Uyarı", "Birden fazla mali dönem açılamaz.", "T")
                TextBox5.Focus()
                Exit Sub
            End If

            Cbs = ""
            Cbs = "SELECT     MAX(a_sira) AS EB"
            Cbs = Cbs & " FROM tbl_peryot"
            Cbs = Cbs & " WHERE (a_id = " & Lb8 & ")"

            ' MAX without GROUP BY returns one row even when no rows match, so the count test
            ' passes and Lb10 comes from NULN on EB plus one. Since companies with a period were
            ' rejected above, this runs only for a company with none.
            DT1 = SQL_TABLO(Cbs)

            If DT1.Rows.Count <> 0 Then Lb10 = NULN(DT1, 0, "EB") + 1 Else Lb10 = 1

            ' Lb9 carries the new period number to DOSYA_OLUSTUR below.
            Lb9 = Lb10

            Cbs = ""
            Cbs = "INSERT INTO tbl_peryot (a_id, a_sira, a_adi, a_myilbas, a_myilson)"
            ' Text values have single quotes doubled and are sent as N'' literals; both dates are
            ' converted with TTAR.TR2UK before storage.
            Cbs = Cbs & " VALUES  (" & Lb8 & ", " & Lb10 & ", N'" & Replace(TextBox5.Text, "'", "''") & "', N'" & Replace(TTAR.TR2UK(TextBox6.Text), "'", "''") & "', N'" & Replace(TTAR.TR2UK(TextBox7.Text), "'", "''") & "')"

            SQL_KOS(Cbs)

        End If

        ' After an insert Label10 is still empty, so this update branch runs only for periods
        ' opened through Button8.
        If Label10.Text <> "" Then

            Cbs = ""
            Cbs = "Update tbl_peryot "
            Cbs = Cbs & " SET a_adi = N'" & Replace(TextBox5.Text, "'", "''") & "', a_myilbas = N'" & Replace(TTAR.TR2UK(TextBox6.Text), "'", "''") & "', a_myilson = N'" & Replace(TTAR.TR2UK(TextBox7.Text), "'", "''") & "'"
            Cbs = Cbs & " WHERE (a_id = " & Lb8 & ") AND (a_sira = " & Val(Label10.Text) & ")"

            SQL_KOS(Cbs)
            Lb9 = Val(Label10.Text)

        End If

        ' Runs after both insert and update, with the company id and the period number set in
        ' whichever branch ran.
        Call DOSYA_OLUSTUR(Lb8, Lb9)

        GroupBox1.Visible = False
        GroupBox2.Enabled = True

        ' Calling the combo handler directly reloads ListBox1 so the saved period shows; Tag is
        ' "1" here, so the handler does not return early.
        ComboBox1_SelectedIndexChanged(sender, e)
        ListBox1.Focus()

    End Sub

    '========================================================================================================================================================================
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    '========================================================================================================================================================================
        Me.Dispose()
    End Sub

    '========================================================================================================================================================================
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
    '========================================================================================================================================================================

        Dim Cbs As String = ""

        Dim Lb8 As Long = 0
        Dim Lb9 As Long = 0

        ' Deletion goes ahead only when genel.Kayit_Silebilirmi returns True for this form;
        ' otherwise focus goes back to the company combo.
        If genel.Kayit_Silebilirmi(Me) = False Then
            ComboBox1.Focus()
            Exit Sub
        End If

        Try
            Lb8 = Val(Trim(ComboBox1.SelectedValue.ToString))
            Lb9 = Val(Trim(ListBox1.SelectedItem.ToString))
        Catch ex As Exception
            Exit Sub
        End Try

        Cbs = ""
        ' Removes the period matching the company and the number read from the list line, then
        ' reloads the list through the combo handler.
        Cbs = "DELETE FROM tbl_peryot"
        Cbs = Cbs & " WHERE (a_id = " & Lb8 & ") AND (a_sira = " & Lb9 & ")"

        SQL_KOS(Cbs)
        ComboBox1_SelectedIndexChanged(sender, e)


    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        ' On leaving the box its text is replaced by whatever tarih_mi returns for it.
        TextBox6.Text = tarih_mi(TextBox6)
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        ' Same replacement for the end date when it loses focus.
        TextBox7.Text = tarih_mi(TextBox7)
    End Sub

End Class
