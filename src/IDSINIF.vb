' Maintains the records of one table, each holding a code, a name, creation and modification audit
' columns and a block flag; the table name is built in Load from KUL.tfrm plus "idsinif". The KKON
' label is the screen's mode: Find, Save and New set it to the new-record or existing-record
' marker, and Save picks INSERT or UPDATE from it. K_ID holds the a_id of the loaded record, and
' update, delete and the info link use it. Load must run before any query, because TABLO is empty
' until then.
Imports eyaz.eyazdll4

Public Class IDSINIF

    ''' <summary>
    ''' TABLO stays empty until IDSINIF_Load sets it, so every query here depends on Load having run
    ''' first.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' The INSERT in B_KAYIT_Click supplies its values by position in this column order, so any
    ''' change here must be matched there.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke"
    ''' <summary>
    ''' Enter is swallowed and focus moves to the Find button, so Enter does not run Find by itself.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.B_BUL.Focus()
        End If
    End Sub
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SORGU As String
        Dim D_TABLO As New DataTable
        K_ID.Tag = ""
        ' With an empty code, Find only fills in a code from TSAY and does not query. The screen
        ' switches to new mode and K_ID is cleared.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = TSAY.MAX_idsinif(0)
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
        Else
            SORGU = ""
            SORGU = "Select " & ALANLAR
            SORGU += " From " & TABLO
            ' Apostrophes are doubled so a code containing one is matched literally; the N prefix
            ' keeps the literal Unicode.
            SORGU += " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            D_TABLO = SQL_TABLO(SORGU, "T", False, False, False)
            ' Only the first row is read, because Save rejects duplicate codes before writing.
            If D_TABLO.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                ' This a_id is what later update, delete and info calls put into their WHERE
                ' clauses.
                K_ID.Text = Trim(NULA(D_TABLO, 0, "a_id"))
                Me.TextBox2.Text = Trim(NULA(D_TABLO, 0, "a_adi"))
            Else
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                K_ID.Text = ""
                Me.TextBox2.Text = ""
            End If
            Me.TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the lookup dialog for "idsinif_Y"; when a code is picked it is loaded through Find.
    ''' The dialog is disposed whatever the outcome.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim YARD As New A_YARDIM
        YARD.YUKLE("idsinif_Y")
        YARD.ShowDialog()
        If YARD.KOD <> "" Then
            TextBox1.Text = YARD.KOD
            Me.B_BUL_Click(sender, e)
        End If
        YARD.Dispose()
        TextBox1.Focus()
    End Sub
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SORGU As String = ""
        Dim D_TABLO As New DataTable
        Dim yenno As Double = 0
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
        ' The mode label, not K_ID, decides whether to insert or update; any other label text does
        ' nothing.
        If KKON.Text = X_YENI_KAYIT Then
            SORGU = ""
            SORGU = "SELECT " & ALANLAR
            SORGU += " FROM " & TABLO
            SORGU += " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            D_TABLO = SQL_TABLO(SORGU, "T", False, False, False)
            ' Checks for a duplicate code before inserting; on a hit, only the warning is shown.
            If D_TABLO.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
            Else
                'Yeni kayıt. 
                yenno = TSAY.MAX_idsinif(1)
                ' The row is built with INSERT ... SELECT of literal aliases. The creation and
                ' modification fields get the same user, date and time, the date passes through
                ' TTAR.TR2UK, and a_bloke starts at 0.
                SORGU = ""
                SORGU = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
                SORGU += " Select " & yenno & " as a_id,"
                SORGU += " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
                SORGU += " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
                'cuser
                SORGU += " N'" & KUL.KOD & "' as a_cuser,"
                'cdate
                SORGU += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                'ctime
                SORGU += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                'muser
                SORGU += " N'" & KUL.KOD & "' as a_muser,"
                'mdate
                SORGU += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                'mtime
                SORGU += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                'bloke
                SORGU += " 0 as a_bloke"
                SQL_KOS(SORGU)
                ' Switching to existing mode with the new id means a second Save on the same
                ' screen updates this row rather than inserting another.
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                K_ID.Text = yenno
                ' Because the mode is already existing here, New clears the screen without asking
                ' for confirmation.
                If Me.CheckBox1.Checked = True Then Me.B_YENI.PerformClick()
                TextBox1.Focus()
            End If
        ElseIf KKON.Text = X_ESKI_KAYIT Then
            'Eski kayıt
            SORGU = ""
            SORGU = "SELECT a_id, a_kod"
            SORGU += " FROM " & TABLO
            ' The current a_id is excluded so a record keeping its own code is not reported as a
            ' duplicate.
            SORGU += " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            D_TABLO = SQL_TABLO(SORGU, "T", False, False, False)
            If D_TABLO.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
            Else
                SORGU = ""
                ' Only the code, the name and the modification audit fields change; the creation
                ' fields and a_bloke are left as stored.
                SORGU = "UPDATE " & TABLO & " SET "
                SORGU += "  a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
                SORGU += "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
                'muser
                SORGU += " a_muser = N'" & KUL.KOD & "',"
                'mdate
                SORGU += " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                'mtime
                SORGU += " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
                SORGU += " WHERE a_id=" & K_ID.Text & ""
                SQL_KOS(SORGU)
                If Me.CheckBox1.Checked = True Then Me.B_YENI.PerformClick()
                TextBox1.Focus()
            End If
        Else
            'Başka bir kayıt seçilmiş. 
        End If
    End Sub
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SORGU As String
        Dim D_TABLO As New DataTable
        ' The checks run in order: permission, a loaded record, no references in the iddep table,
        ' then user confirmation. Any failure exits before the DELETE.
        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If

        SORGU = "Select a_sinif"
        SORGU += " FROM " & KUL.tfrm & "iddep"
        ' Any row in iddep whose a_sinif equals this id blocks deletion; Val turns the id text
        ' into a number.
        SORGU += " WHERE(a_sinif = " & Val(K_ID.Text) & ")"
        D_TABLO = SQL_TABLO(SORGU, "T", False, False, False)
        If D_TABLO.Rows.Count <> 0 Then
            SORU("Uyarı", "işlem gören sınıf kaydı silinemez.", "T")
            Exit Sub
        End If

        Dim secenek As String
        secenek = SORU("Soru ?", "Kayıt Silinsin mi ?", "EH")
        ' Any answer other than yes cancels the delete.
        If secenek <> XL_Evet Then Exit Sub
        SORGU = ""
        SORGU = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
        SQL_KOS(SORGU)
        ' K_ID is still filled and the mode is still existing, so New clears the screen with no
        ' prompt.
        Me.B_YENI_Click(sender, e)
    End Sub
    ''' <summary>
    ''' The form is hidden rather than closed, so FormClosing does not fire here; CIKART is
    ''' therefore called directly with the same title.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Defter Sınıf Tanımları")
        Me.Visible = False
        Me.TextBox1.Focus()
    End Sub
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' The prompt appears only in new mode, so typed but unsaved input is protected; a loaded
        ' record is cleared silently.
        If KKON.Text = X_YENI_KAYIT Then If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        Me.TextBox1.Focus()
    End Sub
    Private Sub IDSINIF_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Removes the same entry as the exit button, so either way of leaving the form clears it.
        U_YONET.CIKART("Defter Sınıf Tanımları")
    End Sub

    Private Sub IDSINIF_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TABLO = KUL.tfrm & "idsinif"
        ' KeyPreview lets the form receive key events before its controls do.
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Unlike B_YENI_Click, this clears the fields but leaves the mode label as it was.
    ''' </summary>
    Sub temizle()
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        K_ID.Text = ""
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter in the name box moves focus to Save rather than saving.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.B_KAYIT.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 runs Find and F3 opens the lookup, both on the current code text.
        Select Case e.KeyCode
            Case Keys.F5
                Me.B_BUL_Click(sender, e)
            Case Keys.F3
                Me.B_ARA_Click(sender, e)
                TextBox1.Focus()
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim D_TABLO As New DataTable
        ' Every row's code and name are selected, with the company name added as a constant
        ' column; the report file "r_idsinif.frx" is shown as an MDI child of F_ANA.
        Dim SORGU As String = "SELECT a_kod, a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        SORGU += " FROM dbo." & KUL.tfrm & "idsinif"
        D_TABLO = SQL_TABLO(SORGU, "VERI", True, True, True)
        Dim FRA As New FR_Goster
        FRA.R_TUR = "DATA"
        FRA.R_DOSYA = "r_idsinif.frx"
        FRA.R_VERI = D_TABLO
        FRA.R_SQL = ""
        FRA.MdiParent = F_ANA
        FRA.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns an empty K_ID into 0, so the info call still receives a number when no record
        ' is loaded.
        INFO_GORSER(KUL.tfrm & "idsinif", "K", 0, CLng(Val(K_ID.Text)))
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox1_TextAlignChanged(sender As Object, e As EventArgs) Handles TextBox1.TextAlignChanged

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
