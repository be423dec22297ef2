' Maintains the rows of a code-and-name table whose name is the KUL.tfrm prefix plus OZELGUNTAN,
' set when the form loads. B_BUL_Click looks a code up, and the result drives every later action:
' the KKON label marks new-record or existing-record mode, and K_ID holds the found a_id.
' B_KAYIT_Click reads that mode to choose between INSERT and UPDATE. B_SIL_Click deletes by K_ID.
' B_YENI_Click resets the screen to new-record mode. Button1 sends every row to a report viewer.
Imports DevExpress.XtraEditors
Imports eyaz
Public Class OZELGUN
    ''' <summary>
    ''' Stays empty until OZELGUN_Load runs, so the lookup, save and delete queries need the form to
    ''' have loaded first.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' The INSERT in B_KAYIT_Click fills these columns by position from its SELECT, so its aliased
    ''' values must follow this order.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter only moves focus to the find button and does not run the lookup; setting e.Handled
        ' stops the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.B_BUL.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The found row's a_adi goes into TextBox2, and the mode in KKON later decides whether
    ''' B_KAYIT_Click inserts or updates.
    ''' </summary>
    Public Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim STR As String
        Dim DT As New DataTable
        K_ID.Tag = ""
        ' A blank code is filled from TSAY.MAX_OZELGUN(0) and no search is run, so KKON is set to
        ' new-record mode.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = TSAY.MAX_OZELGUN(0)
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
        Else
            STR = ""
            STR = "Select " & ALANLAR
            STR = STR & " From " & TABLO
            ' Each single quote is doubled to keep the literal intact, so the code O'N is sent as
            ' N'O''N'.
            STR = STR & " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            DT = SQL_TABLO(STR, "T", False, False, False)
            If DT.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                ' Only the first row is read, and K_ID now holds the a_id that the UPDATE and
                ' DELETE statements use.
                K_ID.Text = Trim(NULA(DT, 0, "a_id"))
                TextBox2.Text = Trim(NULA(DT, 0, "a_adi"))
            Else
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
            End If
            ' The blank-code branch above skips this focus move and leaves TextBox2 as it was.
            TextBox2.Focus()
        End If
    End Sub
    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        ' The dialog is loaded with the OZELGUN_Y key; an empty KOD after it closes means nothing
        ' was picked, and then no lookup runs.
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("OZELGUN_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            TextBox1.Text = YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        ' The dialog is disposed here because ShowDialog does not dispose it when it closes.
        YARDIM.Dispose()
        TextBox1.Focus()
    End Sub
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim STR As String
        Dim DT As New DataTable
        Dim NId As Double
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus()
        Else
            If Trim(TextBox2.Text) = "" Then
                SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
                TextBox2.Focus()
            Else
                ' New-record mode checks that the code is not already taken before inserting,
                ' because the UI state alone cannot show that.
                If KKON.Text = X_YENI_KAYIT Then
                    STR = ""
                    STR = "SELECT " & ALANLAR
                    STR = STR & " FROM " & TABLO
                    STR = STR & " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
                    DT = SQL_TABLO(STR, "T", False, False, False)
                    If DT.Rows.Count <> 0 Then
                        SORU("Uyarı", "Kod tekrarı ", "T")
                    Else
                        ' The new a_id comes from TSAY.MAX_OZELGUN(1); the lookup path calls the
                        ' same method with 0 to fill in a code.
                        NId = TSAY.MAX_OZELGUN(1)
                        STR = ""
                        STR = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
                        STR = STR & " Select " & NId & " as a_id,"
                        STR = STR & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
                        STR = STR & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
                        STR = STR & " N'" & KUL.KOD & "' as a_cuser,"
                        ' Creation and modification fields get the same user, date and time on
                        ' insert; the date goes through TTAR.TR2UK, and the time is stored as a
                        ' short time string.
                        STR = STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                        STR = STR & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                        STR = STR & " N'" & KUL.KOD & "' as a_muser,"
                        STR = STR & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                        STR = STR & " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
                        If SQL_KOS(STR) = True Then
                        End If
                        ' When TextBox3 holds 1, the form is hidden after saving instead of being
                        ' cleared for the next entry.
                        If TextBox3.Text = 1 Then
                            Me.Visible = False
                        Else
                            temizle()
                            TextBox1.Focus()
                        End If
                    End If
                Else
                    If KKON.Text = X_ESKI_KAYIT Then
                        STR = ""
                        STR = "SELECT a_id, a_kod"
                        STR = STR & " FROM " & TABLO
                        ' The record's own a_id is excluded, so keeping its code passes. If record
                        ' 5 takes a code held by record 7, a row comes back and the save is
                        ' refused.
                        STR = STR & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
                        DT = SQL_TABLO(STR, "T", False, False, False)
                        If DT.Rows.Count <> 0 Then
                            SORU("Uyarı", "Kod tekrarı", "T")
                        Else
                            STR = ""
                            ' The UPDATE changes only the code, the name and the modification
                            ' fields; a_cuser, a_cdate and a_ctime keep their insert values.
                            STR = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
                            STR = STR & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
                            STR = STR & " a_muser = N'" & KUL.KOD & "',"
                            STR = STR & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                            STR = STR & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
                            STR = STR & " WHERE a_id=" & K_ID.Text & ""
                            SQL_KOS(STR)
                            If TextBox3.Text = 1 Then
                                Me.Visible = False
                            Else
                                temizle()
                                ' temizle does not touch KKON, so the mode is set back to
                                ' new-record here.
                                KKON.Text = X_YENI_KAYIT
                                KKON.ForeColor = Color.Green
                                TextBox1.Focus()
                            End If
                        End If
                    Else

                    End If
                End If
            End If
        End If
    End Sub

    Private Sub B_SIL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim STR As String
        Dim CEVAP As String
        ' Kayit_Silebilirmi can block the delete for this form before anything else is checked.
        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
        Else
            CEVAP = SORU("Soru ?", "Kayıt Silinsin mi ?", "EH")
            If CEVAP = XL_Evet Then
                STR = ""
                STR = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
                SQL_KOS(STR)
                ' KKON is still in existing-record mode at this point, so B_YENI_Click clears the
                ' screen without asking for confirmation.
                B_YENI_Click(sender, e)
            End If
        End If
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"

        ' Closing through FormClosing calls CIKART with the same title string, so the two strings
        ' must stay identical.
        U_YONET.CIKART("Özel Gün Tanımları")
        Dispose()
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' Confirmation is asked only in new-record mode. Leaving a looked-up record clears the
        ' screen without asking.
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

    Private Sub OZELGUN_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Özel Gün Tanımları")
    End Sub

    Private Sub OZELGUN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every query in the form builds on this table name.
        TABLO = KUL.tfrm + "OZELGUNTAN"
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Clears only the inputs and K_ID; callers set KKON themselves.
    ''' </summary>
    Public Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        K_ID.Text = ""
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.B_KAYIT.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 runs the lookup and F3 opens the search dialog; Exit Sub stops the F5 press from also
        ' being tested as F3.
        If e.KeyCode = Keys.F5 Then B_BUL_Click(sender, e) : Exit Sub
        If e.KeyCode = Keys.F3 Then B_ARA_Click(sender, e) : TextBox1.Focus() : Exit Sub
    End Sub


    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strSQL As String
        Dim dt As New DataTable

        strSQL = ""
        ' The company name is added as a constant column on each row, quotes doubled, so the
        ' report can print it with the data.
        strSQL += "SELECT a_kod, a_adi, N'" + Replace(KUL.FIRAD, "'", "''") + "' as firma"
        ' The table name is built here from KUL.tfrm with a dbo. prefix instead of using TABLO.
        strSQL += " FROM dbo." + KUL.tfrm + "OZELGUNTAN"

        dt = SQL_TABLO(strSQL, "VERI", True, True, True)

        '' FORM
        Dim FR_01 As New FR_Goster
        FR_01.R_TUR = "DATA"
        ' The report shows the DATA table built above, laid out by r_OZELGUN.frx, in a window
        ' inside F_ANA.
        FR_01.R_DOSYA = "r_OZELGUN.frx"
        FR_01.R_VERI = dt
        FR_01.R_SQL = ""
        FR_01.MdiParent = F_ANA
        FR_01.Show()
        FARE(Me, 0)
        Me.TextBox2.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val returns 0 when K_ID is empty, so with no record loaded the call gets id 0 and the
        ' name KUL.tfrm plus OZELGUN.
        INFO_GORSER(KUL.tfrm & "OZELGUN", "K", 0, Val(K_ID.Text))
    End Sub
End Class
