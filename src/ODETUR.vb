' Maintains the rows of one code/name table, whose name is built at load time from KUL.tfrm plus
' "ODETUR". Typing a code and running the lookup (Enter then the button, F5, or the F3 search
' dialog) loads the matching row. The lookup marks the form as new or existing through KKON.Text,
' and keeps the row id in K_ID. The save handler reads that mark to choose between INSERT and
' UPDATE, and delete works on the K_ID id. Ids 1, 2, 3 and 99 are refused by both save and delete.
Imports eyaz.eyazdll4
Public Class ODETUR
    ''' <summary>
    ''' Stays empty until ODETUR_Load sets it, and every query on this form concatenates it as the
    ''' table name.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' The INSERT in B_KAYIT_Click lists these columns and then supplies its aliased values in this
    ''' same order, so the two must be kept aligned.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, " _
                                & "a_kod, " _
                                & "a_adi, " _
                                & "a_cuser, " _
                                & "a_cdate, " _
                                & "a_ctime, " _
                                & "a_muser, " _
                                & "a_mdate, " _
                                & "a_mtime"

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter only moves focus to the find button; marking it handled keeps the keystroke out of
        ' the text box.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub
    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim SQL_Str As String = ""
        Dim DT As New DataTable
        K_ID.Tag = ""
        ' An empty code is not looked up. The box is filled from TSAY.MAX_odetur(0) and the form
        ' is set to the new-record state.
        If Trim(TextBox1.Text) = "" Then
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
            TextBox1.Text = TSAY.MAX_odetur(0)
            Exit Sub
        End If

        SQL_Str = ""
        SQL_Str = "Select " & ALANLAR
        SQL_Str = SQL_Str & " From " & TABLO
        ' Quotes are doubled and the literal is prefixed with N for Unicode, so a code typed as
        ' O'K becomes N'O''K'.
        SQL_Str = SQL_Str & " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
        DT = SQL_TABLO(SQL_Str, "T", False, False, False)
        ' With no match the form switches to new-record state, clears the name and jumps to GI, so
        ' the name box still gets focus.
        If DT.Rows.Count = 0 Then
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
            TextBox2.Text = ""
            GoTo GI
        End If

        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        ' Only row 0 is read, so if several rows shared a code the first one returned wins.
        K_ID.Text = Trim(NULA(DT, 0, "a_id"))
        TextBox2.Text = Trim(NULA(DT, 0, "a_adi"))
GI:
        TextBox2.Focus()
    End Sub
    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim frm As New A_YARDIM
        frm.YUKLE("ODETUR_Y")
        frm.ShowDialog()
        ' An empty KOD after the dialog closes means nothing was picked, and the current code is
        ' kept; otherwise the lookup runs as if the find button were clicked.
        If frm.KOD <> "" Then
            TextBox1.Text = frm.KOD
            B_BUL_Click(sender, e)
        End If
        frm.Dispose()
        TextBox1.Focus()
    End Sub
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim SQL_Str As String = ""
        Dim VT As New DataTable
        Dim MID As Double = 0

        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        ' Val of an empty K_ID is 0, so unsaved new records pass this check; only rows already
        ' loaded with id 1, 2, 3 or 99 are blocked.
        If Val(K_ID.Text) = 1 Or Val(K_ID.Text) = 2 Or Val(K_ID.Text) = 3 Or Val(K_ID.Text) = 99 Then
            SORU("Dikkat", "Bu kayıt Sistem Tarafından Açılmıştır Değiştiremezsiniz!!!", "T")
            Exit Sub
        End If

        ' The mode comes from KKON.Text, which is set by the lookup, by B_YENI_Click or after a
        ' save, and the code box can be edited after that lookup, so the code is checked again
        ' here before inserting.
        If KKON.Text = X_YENI_KAYIT Then
            SQL_Str = ""
            SQL_Str = "SELECT " & ALANLAR
            SQL_Str = SQL_Str & " FROM " & TABLO
            SQL_Str = SQL_Str & " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            VT = SQL_TABLO(SQL_Str, "T", False, False, False)
            If VT.Rows.Count = 0 Then GoTo TMM
            '/////////////KOD MEVCUT/////////////
            SORU("Uyarı", "Kod tekrarı ", "T")
            Exit Sub
TMM:
            ' The new id from TSAY.MAX_odetur(1) is written into the statement as a bare number.
            MID = TSAY.MAX_odetur(1)
            SQL_Str = ""
            SQL_Str = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
            SQL_Str = SQL_Str & " Select " & MID & " as a_id,"
            SQL_Str = SQL_Str & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
            SQL_Str = SQL_Str & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
            SQL_Str = SQL_Str & " N'" & Replace(KUL.KOD, "'", "''") & "' as a_cuser,"
            ' On insert the creation and modification user, date and time all get the same values;
            ' dates pass through TTAR.TR2UK, and times use the current culture's short format.
            SQL_Str = SQL_Str & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL_Str = SQL_Str & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL_Str = SQL_Str & " N'" & Replace(KUL.KOD, "'", "''") & "' as a_muser,"
            SQL_Str = SQL_Str & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL_Str = SQL_Str & " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            If SQL_KOS(SQL_Str) Then
            End If
            ' temizle runs whatever SQL_KOS returns, and it leaves KKON in new-record state.
            temizle()
            TextBox1.Focus()
            Exit Sub
        End If
        '/////////////////////////////////////////////////////////
        If KKON.Text = X_ESKI_KAYIT Then
            SQL_Str = ""
            SQL_Str = "SELECT a_id, a_kod"
            SQL_Str = SQL_Str & " FROM " & TABLO
            ' Excluding the row's own id lets a record keep its own code: editing id 5 to code A
            ' fails only if another row already holds A.
            SQL_Str = SQL_Str & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            VT = SQL_TABLO(SQL_Str, "T", False, False, False)
            If VT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Exit Sub
            End If

            SQL_Str = ""
            ' Only the code, name and modification columns are rewritten, so the creation stamps
            ' stay as they were inserted.
            SQL_Str = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
            SQL_Str = SQL_Str & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
            SQL_Str = SQL_Str & " a_muser = N'" & Replace(KUL.KOD, "'", "''") & "',"
            SQL_Str = SQL_Str & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SQL_Str = SQL_Str & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            SQL_Str = SQL_Str & " WHERE a_id=" & K_ID.Text & ""
            SQL_KOS(SQL_Str)
            temizle()
            ' temizle does not touch KKON, so the state is reset here explicitly.
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            TextBox1.Focus()
            Exit Sub
        Else
        End If


    End Sub
    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim SQL_Str As String = ""

        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If
        ' The text is compared with numbers by converting it, and this uses the same protected id
        ' set as saving.
        If K_ID.Text = 1 Or K_ID.Text = 2 Or K_ID.Text = 3 Or K_ID.Text = 99 Then
            SORU("Dikkat", "Bu kayıt Sistem Tarafından Açılmıştır Silemezsiniz!!!", "T")
            Exit Sub
        End If
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then
            Exit Sub
        End If
        SQL_Str = ""
        SQL_Str = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
        SQL_KOS(SQL_Str)
        ' K_ID is filled only on the lookup's found path, where KKON is set to the existing-record
        ' state, so this reset after a delete skips the clear-screen question.
        B_YENI_Click(sender, e)
    End Sub
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Ödeme Türü Tanımları")
        Me.Dispose()
    End Sub
    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' The confirmation is asked only in new-record state; answering No leaves every field as
        ' it is.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then
                Exit Sub
            End If
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""

        TextBox1.Focus()
    End Sub
    Private Sub ODETUR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        U_YONET.CIKART("Ödeme Türü Tanımları")
    End Sub
    Private Sub ODETUR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KUL.tfrm prefixes the table name, so every query on this form targets that prefixed
        ' table.
        TABLO = KUL.tfrm & "ODETUR"
        ' KeyPreview lets the form see key events before the focused control does.
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Clears the inputs and the id but not KKON; callers set the record state themselves.
    ''' </summary>
    Public Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        K_ID.Text = ""
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
            ' Enter in the name box moves focus to the save button without saving.
            B_KAYIT.Focus()
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 runs the lookup and F3 opens the search dialog, and focus is returned to the code box
        ' afterwards.
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e)
            Case Keys.F3
                B_ARA_Click(sender, e)
                TextBox1.Focus()
        End Select
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL_Str As String
        Dim VT As New DataTable
        SQL_Str = ""
        ' Reads every row of the table, adding KUL.FIRAD with its quotes doubled as a constant
        ' firma column, for the r_ODETUR.frx report shown in an FR_Goster window under F_ANA.
        SQL_Str = SQL_Str & "SELECT a_kod, a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        SQL_Str = SQL_Str & " FROM dbo." & KUL.tfrm & "ODETUR"
        VT = SQL_TABLO(SQL_Str, "VERI", True, True, True)
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_ODETUR.frx"
        FR.R_VERI = VT
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns an empty K_ID into 0 before the id is passed on.
        INFO_GORSER(KUL.tfrm & "ODETUR", "K", 0, CLng(Val(K_ID.Text)))
    End Sub
End Class
