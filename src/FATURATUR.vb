' Maintains a table of codes and names with creator and modifier audit columns, one record at a
' time. B_BUL looks up the code in TextBox1, sets KKON to the new-record or existing-record text
' and stores the row's a_id in K_ID. B_KAYIT reads KKON to choose between INSERT and UPDATE, and
' B_SIL uses K_ID. All of these build SQL from TABLO, which is only set in the Load handler. When
' TextBox3 holds 1, a successful save hides the form instead of clearing it for the next entry.
Imports eyaz.eyazdll4

Public Class FATURATUR
    ''' <summary>
    ''' Stays empty until FATURATUR_Load prefixes it with KUL.tfrm, so every query handler depends
    ''' on Load having run.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Select list shared by the lookup and the pre-insert duplicate check; the INSERT names the
    ''' same columns separately, so a change here must be mirrored there.
    ''' </summary>
    Public Const ALANLAR As String = _
"a_id, " & _
"a_kod, " & _
"a_adi, " & _
"a_cuser, " & _
"a_cdate, " & _
"a_ctime, " & _
"a_muser, " & _
"a_mdate, " & _
"a_mtime"

    ''' <summary>
    ''' Doubles single quotes so text can sit inside an N'...' literal, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SQL_METIN(ByVal DEGER As String) As String
        Return Replace(DEGER, "'", "''")
    End Function

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Setting Handled keeps the Enter character out of the text box; focus moves to B_BUL but
        ' the button is not clicked.
        If e.KeyChar = CType(ChrW(Keys.Return), Char) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Public and also called from B_ARA and the F5 key, so it must not rely on the sender being
    ''' the button.
    ''' </summary>
    Public Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL_S As String = ""
        Dim TBL As New DataTable
        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
            ' An empty code is filled from TSAY.MAX_faturatur(0) and no lookup runs; KKON is set to
            ' a new record and TextBox2 keeps its previous state.
            TextBox1.Text = TSAY.MAX_faturatur(0)
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
        Else
            SQL_S = ""
            SQL_S = "Select " & ALANLAR
            SQL_S = SQL_S & " From " & TABLO
            SQL_S = SQL_S & " Where a_kod = N'" & SQL_METIN(TextBox1.Text) & "'"
            TBL = SQL_TABLO(SQL_S, "T", False, False, False)
            ' Only the first matching row is read; its a_id in K_ID later keys the UPDATE and
            ' DELETE.
            If TBL.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                K_ID.Text = Trim(NULA(TBL, 0, "a_id"))
                TextBox2.Text = Trim(NULA(TBL, 0, "a_adi"))
            Else
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
            End If
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The helper dialog is loaded with the key "FATURATUR_Y"; a non-empty KOD is copied in and
    ''' looked up immediately, and the dialog is disposed because ShowDialog leaves it alive.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim BULTUR3 As New A_YARDIM
        BULTUR3.YUKLE("FATURATUR_Y")
        BULTUR3.ShowDialog()
        If BULTUR3.KOD <> "" Then
            TextBox1.Text = BULTUR3.KOD
            B_BUL_Click(sender, e)
        End If
        BULTUR3.Dispose()
        TextBox1.Focus()
    End Sub
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL_S As String = ""
        Dim TBL As New DataTable
        Dim KODNO As Double = 0
        ' Both code and name are required before any database work.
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

        ' The action depends on KKON's text, so a lookup or B_YENI must have set it first; if it
        ' matches neither value, the save does nothing.
        If KKON.Text = X_YENI_KAYIT Then
            SQL_S = ""
            SQL_S = "SELECT " & ALANLAR
            SQL_S = SQL_S & " FROM " & TABLO
            SQL_S = SQL_S & " WHERE a_kod = N'" & SQL_METIN(TextBox1.Text) & "'"
            TBL = SQL_TABLO(SQL_S, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            Else
                ' The new a_id comes from TSAY.MAX_faturatur(1), not from the table itself.
                KODNO = TSAY.MAX_faturatur(1)
                SQL_S = ""
                SQL_S = "INSERT INTO " & TABLO & "(a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
                SQL_S = SQL_S & " Select " & KODNO & " as a_id,"
                SQL_S = SQL_S & " N'" & SQL_METIN(TextBox1.Text) & "' as a_kod,"
                SQL_S = SQL_S & " N'" & SQL_METIN(TextBox2.Text) & "' as a_adi,"
                SQL_S = SQL_S & " N'" & SQL_METIN(KUL.KOD) & "' as a_cuser,"
                ' Dates pass through TTAR.TR2UK before storage, while times are stored as the
                ' short time string.
                SQL_S = SQL_S & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                SQL_S = SQL_S & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                SQL_S = SQL_S & " N'" & SQL_METIN(KUL.KOD) & "' as a_muser,"
                SQL_S = SQL_S & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                SQL_S = SQL_S & " N'" & Date.Now.ToShortTimeString & "' as a_mtime"

                If SQL_KOS(SQL_S) Then
                End If

                ' 1 hides the form after saving; any other number clears the fields, leaving KKON
                ' on the new-record text for the next entry.
                If CDbl(TextBox3.Text) = 1 Then
                    Me.Visible = False
                Else
                    temizle()
                    TextBox1.Focus()
                End If
            End If
        ElseIf KKON.Text = X_ESKI_KAYIT Then
            '&&&& KAYIT VAR veri upDATE EDİYOR
            SQL_S = ""
            ' The form's own row is excluded, so re-saving an unchanged code passes: editing id 5
            ' with code A ignores row 5 and is blocked only if another row also has A.
            SQL_S = "SELECT a_id, a_kod"
            SQL_S = SQL_S & " FROM " & TABLO
            SQL_S = SQL_S & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & SQL_METIN(TextBox1.Text) & "'"
            TBL = SQL_TABLO(SQL_S, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Exit Sub
            Else
                SQL_S = ""
                SQL_S = "UPDATE " & TABLO & " SET a_kod = N'" & SQL_METIN(TextBox1.Text) & "',"
                SQL_S = SQL_S & "  a_adi = N'" & SQL_METIN(TextBox2.Text) & "',"
                SQL_S = SQL_S & " a_muser = N'" & SQL_METIN(KUL.KOD) & "',"
                SQL_S = SQL_S & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                SQL_S = SQL_S & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
                ' K_ID is placed in the WHERE clause as bare text, so it must hold the numeric id
                ' set by the lookup.
                SQL_S = SQL_S & " WHERE a_id=" & K_ID.Text & ""
                SQL_KOS(SQL_S)
                If CDbl(TextBox3.Text) = 1 Then
                    Me.Visible = False
                Else
                    temizle()
                    ' KKON is reset because temizle clears the fields but not the state label.
                    KKON.Text = X_YENI_KAYIT
                    KKON.ForeColor = Color.Green
                    TextBox1.Focus()
                End If
            End If
        Else
        End If
    End Sub

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL_S As String
        Dim TBL As New DataTable
        ' Kayit_Silebilirmi gates deletion before anything else is checked.
        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' An empty K_ID means no existing record has been looked up.
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' Deletion is refused while any row in the KUL.tper-prefixed stkcmas or stkgmas table
        ' refers to this id through a_fattur; the two tables are checked in turn.
        SQL_S = ""
        SQL_S = "Select a_fattur"
        SQL_S = SQL_S & " FROM " & KUL.tper & "stkcmas"
        SQL_S = SQL_S & " WHERE(a_fattur = " & Val(K_ID.Text) & ")"
        TBL = SQL_TABLO(SQL_S, "T", False, False, False)
        If TBL.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu fatura grubuna bağlı fatura kayıtları var. Kayıt Silinemez.", "T")
            TextBox1.Focus()
        Else
            SQL_S = ""
            SQL_S = "Select a_fattur"
            SQL_S = SQL_S & " FROM " & KUL.tper & "stkgmas"
            SQL_S = SQL_S & " WHERE(a_fattur = " & Val(K_ID.Text) & ")"
            TBL = SQL_TABLO(SQL_S, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Bu fatura grubuna bağlı fatura kayıtları var. Kayıt Silinemez.", "T")
                TextBox1.Focus()
            Else
                If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
                    SQL_S = ""
                    SQL_S = "Delete From " & TABLO & " Where a_id = " & Val(K_ID.Text) & ""
                    SQL_KOS(SQL_S)
                    ' KKON still shows the existing-record text here, so B_YENI clears the screen
                    ' without its own confirmation prompt.
                    B_YENI_Click(sender, e)
                End If
            End If
        End If


    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Tag "1" marks an exit through the button; the same CIKART call also runs in FormClosing.
        B_CIK.Tag = "1"
        U_YONET.CIKART("Fatura Grup Tanıtma")
        Me.Dispose()
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' Only a screen in new-record state asks before clearing; existing-record screens are
        ' cleared without asking.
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

    Private Sub FATURATUR_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Fatura Grup Tanıtma")
    End Sub

    Private Sub FATURATUR_Load(sender As Object, e As EventArgs) Handles Me.Load
        TABLO = KUL.tfrm & "FATURATUR"
        ' KeyPreview lets the form see keys before its controls; Lisan_Yukle is then applied with
        ' "T-SET".
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Leaves KKON untouched; callers set the state label themselves.
    ''' </summary>
    Public Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        K_ID.Text = ""
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = CType(ChrW(Keys.Return), Char) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 repeats the lookup and F3 opens the search dialog.
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e)
            Case Keys.F3
                B_ARA_Click(sender, e)
                TextBox1.Focus()
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQL_S As String
        Dim SQL_T As New DataTable

        SQL_S = ""
        ' Every row is selected, with KUL.FIRAD added as a constant firma column for the report.
        SQL_S = SQL_S & "SELECT a_kod, a_adi, N'" & SQL_METIN(KUL.FIRAD) & "' as firma"
        SQL_S = SQL_S & " FROM dbo." & KUL.tfrm & "FATURATUR"
        SQL_T = SQL_TABLO(SQL_S, "VERI", True, True, True)


        ' The data is handed to FR_Goster with r_FATURATUR.frx and shown as an MDI child of F_ANA.
        Dim FR_GOSTER As New FR_Goster
        FR_GOSTER.R_TUR = "DATA"
        FR_GOSTER.R_DOSYA = "r_FATURATUR.frx"
        FR_GOSTER.R_VERI = SQL_T
        FR_GOSTER.R_SQL = ""
        FR_GOSTER.MdiParent = F_ANA
        FR_GOSTER.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(sender As Object, e As SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns an empty K_ID into 0, so this also runs when no record is loaded.
        INFO_GORSER(KUL.tfrm & "FATURATUR", "K", 0, Val(K_ID.Text))
    End Sub
End Class
