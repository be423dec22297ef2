' A Windows Forms screen for adding, editing and deleting rows of tbl_ULKE, each made of a_id,
' a_kod and a_adi. The user types a code in TextBox1 or picks one from a search dialog.
' B_BUL_Click looks it up and sets the mode: KKON's text says whether this is a new or an existing
' record, and K_ID holds the id of the row that was found. B_KAYIT_Click reads that mode to choose
' between an INSERT with the next id and an UPDATE by K_ID, and B_SIL_Click deletes by K_ID. TABLO
' is only filled in the Load handler, and every query except MAX_ULKE and the report concatenates
' it.
Imports DevExpress.XtraEditors
Imports eyaz
Public Class ULKE

    Public TABLO As String = ""
    ''' <summary>
    ''' Column order matches the SELECT list of the INSERT in B_KAYIT_Click: id, then code, then
    ''' name.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, " & "a_kod, " &
                                     "a_adi "
    ''' <summary>
    ''' Reads the largest a_id straight from tbl_ULKE, not through TABLO, and adds one; with ids 1
    ''' to 7 present it returns 8.
    ''' </summary>
    Public Function MAX_ULKE() As Int64
        Dim dt As New DataTable
        Dim S As String = ""
        S = "SELECT Max(a_id) As EBID"
        S = S & " FROM tbl_ULKE"
        dt = SQL_TABLO(S, "T")
        MAX_ULKE = (NULN(dt, 0, "EBID")) + 1
    End Function

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        'Enter e basılınca..
        If e.KeyChar = Chr(13) Then
            ' Marking the key handled stops the Enter from being processed any further, and moving
            ' focus to the find button lets the next Enter press it.
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub

    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim s As String = ""
        Dim dt As New DataTable
        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
            ' An empty code is filled with the next id as a proposed code. No lookup runs, and KKON
            ' is set to new-record mode.
            TextBox1.Text = MAX_ULKE()
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            K_ID.Text = ""
        Else
            s = ""
            s = "Select a_id, a_kod, a_adi "
            s = s & " From " & TABLO
            ' The N prefix makes the literal Unicode, and doubling quotes keeps the input inside
            ' it, so a code typed as A'B is sent as N'A''B'.
            s = s & " Where a_kod = N" & "'" & TextBox1.Text.Replace("'", "''") & "'"
            dt = SQL_TABLO(s, "T")
            If dt.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                ' K_ID keeps the found row's id, and the update, delete and info link all rely on
                ' it.
                K_ID.Text = Trim(NULA(dt, 0, "a_id"))
                TextBox2.Text = Trim(NULA(dt, 0, "a_adi"))
            Else
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
            End If
            TextBox2.Focus()
        End If
    End Sub


    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim arama As New A_YARDIM
        arama.YUKLE("ULKE_Y")
        arama.ShowDialog()
        ' An empty KOD leaves the fields untouched; otherwise the chosen code goes through the
        ' same lookup as the find button.
        If arama.KOD <> "" Then
            TextBox1.Text = arama.KOD
            B_BUL_Click(sender, e)
        End If
        arama.Dispose()
        TextBox1.Focus()

    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim sorgu As String = ""
        Dim dt_sorgu As New DataTable
        Dim x As Double = 0
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesi boş bırakamaz.", "T") : TextBox1.Focus() : Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "Ad hanesi boş bırakılamaz.", "T") : TextBox2.Focus() : Exit Sub
        End If

        ' The mode comes only from KKON's text, so if it matches neither X_YENI_KAYIT nor
        ' X_ESKI_KAYIT, nothing is saved.
        If KKON.Text = X_YENI_KAYIT Then
            sorgu = ""
            sorgu = "SELECT a_id, a_kod, a_adi "
            sorgu = sorgu & " FROM " & TABLO
            sorgu = sorgu & " WHERE a_kod = N" & "'" & TextBox1.Text.Replace("'", "''") & "'"
            dt_sorgu = SQL_TABLO(sorgu, "T")
            ' The code is checked for duplicates before the new id is taken, so a repeated code
            ' aborts with no insert.
            If dt_sorgu.Rows.Count <> 0 Then SORU("Uyarı", "Kod tekrarı ", "T") : Exit Sub
            ' The next id is read and the insert runs as two separate statements.
            x = MAX_ULKE()
            sorgu = ""
            sorgu = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
            sorgu = sorgu & " Select " & x & " as a_id,"
            sorgu = sorgu & " N'" & TextBox1.Text.Replace("'", "''") & "' as a_kod,"
            sorgu = sorgu & " N'" & TextBox2.Text.Replace("'", "''") & "' as a_adi"
            If SQL_KOS(sorgu) = True Then

            End If
            temizle()
            TextBox1.Focus()
        Else
            If KKON.Text = X_ESKI_KAYIT Then
                'kontrol kısmı
                sorgu = ""
                sorgu = "SELECT a_id, a_kod"
                sorgu = sorgu & " FROM " & TABLO
                ' The current row is excluded by id, so saving a record under its own code is not
                ' a duplicate. K_ID.Text goes in unquoted and must hold the numeric id from a
                ' lookup.
                sorgu = sorgu & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N" & "'" & TextBox1.Text.Replace("'", "''") & "'"
                dt_sorgu = SQL_TABLO(sorgu, "T")
                If dt_sorgu.Rows.Count <> 0 Then SORU("Uyarı", "Kod tekrarı", "T") : Exit Sub 'Var olan bir kayıda aynı ozellikde kayıt acmayı engeller.

                sorgu = ""
                sorgu = "UPDATE " & TABLO & " SET "
                sorgu = sorgu & " a_kod = N" & "'" & TextBox1.Text.Replace("'", "''") & "',"
                sorgu = sorgu & " a_adi = N" & "'" & TextBox2.Text.Replace("'", "''") & "'"
                sorgu = sorgu & " WHERE a_id=" & K_ID.Text & ""
                SQL_KOS(sorgu)
                temizle()
                ' After an update the screen returns to new-record mode; the insert path leaves
                ' KKON as it was, which is already new mode.
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                TextBox1.Focus()
            Else
            End If
        End If
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim s As String = ""
        ' The permission check runs before the empty-id check and before the confirmation.
        If Not Kayit_Silebilirmi(Me) Then TextBox1.Focus() : Exit Sub
        If Trim(K_ID.Text) = "" Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        ' The row is deleted only if the user answers XL_Evet.
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
            s = ""
            s = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
            SQL_KOS(s)
            ' Reuses the new-record handler to reset the fields and the mode after the delete.
            B_YENI_Click(sender, e)
        End If
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        Dispose()
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        If KKON.Text = X_YENI_KAYIT Then
            ' Only new-record mode asks before clearing; in existing-record mode the screen is
            ' cleared without a prompt.
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub ULKE_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub ULKE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before any find, save or delete, since their SQL concatenates TABLO.
        TABLO = "tbl_ULKE"
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)

        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Clears the fields and K_ID but leaves KKON, so callers set the mode themselves.
    ''' </summary>
    Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        K_ID.Text = ""
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        'Enter e basılınca..
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Enter in the name field moves focus to the save button.
            B_KAYIT.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            ' F5 runs the same lookup as the find button, and F3 opens the search dialog.
            Case Keys.F5
                B_BUL_Click(sender, e)
            Case Keys.F3
                B_ARA_Click(sender, e)
                TextBox1.Focus()
        End Select
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim S As String
        Dim DT As New DataTable

        S = ""
        ' The firm name is added as a constant column, so every report row carries it.
        S = S & "SELECT a_kod, a_adi, N" & "'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        S = S & " FROM tbl_ULKE"
        DT = SQL_TABLO(S, "VERI", True, True, True) ' "VERI" Rapor deki adıyla aynı olmalı!
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA" ' DATA --> ADO CONNECTİON DEMEK   " TXT " TEXT DOSYASI DEMEK
        FR.R_DOSYA = "r_ULKE.frx" ' FAST REPORT   DOSYA ADINI BILDIYORUZ 
        FR.R_VERI = DT ' DATATABLE = dt  kaynak verisi değişkene aktarılıyor. (ADO CONNECTİON DA ZORUNLU)
        FR.R_SQL = "" ' "TXT" TEXT DOSYASININ FİZİKİ YERİ
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns empty text into 0, so when no record is loaded, id 0 is passed.
        INFO_GORSER("tbl_ULKE", "K", 0, CLng(Val(K_ID.Text)))
    End Sub
End Class
