' Maintains one simple code-and-name definition table, whose name is in TABLO, for one of three
' kinds chosen by max_tur. B_BUL looks up the typed code. It records the outcome in KKON's text:
' the existing-record or new-record marker. It also records the found row's id in K_ID. B_KAYIT
' reads KKON to choose between INSERT and UPDATE, and B_SIL deletes the row whose id is in K_ID
' after writing a log entry. TABLO, max_id and max_tur must be set before the form loads, because
' Load, every query and the help list read them.
Imports eyaz.eyazdll4

Public Class TANIM
    ''' <summary>
    ''' Table name concatenated into every statement on this form; it starts empty, so the caller
    ''' has to fill it.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Shared column list for the lookup SELECTs and the INSERT; the INSERT's SELECT supplies
    ''' values in exactly this order, so a column change must be made in both places.
    ''' </summary>
    Public Const ALANLAR = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
    ''' <summary>
    ''' Only the value 12 enables the TSAY calls; with any other value the new code is not proposed
    ''' and MAX_KOD stays 0, so new rows get a_id 0.
    ''' </summary>
    Public max_id As Integer
    ''' <summary>
    ''' Values 0, 1 and 2 pick the kind; any other value leaves the title, metin and help list
    ''' unset.
    ''' </summary>
    Public max_tur As Integer
    ''' <summary>
    ''' Set in Load by language. B_ARA picks its help list from max_tur, so it does not depend on
    ''' this text.
    ''' </summary>
    Public metin As String
    ''' <summary>
    ''' Clears K_ID.Tag, then switches the form between new and existing record according to whether
    ''' the typed code exists in TABLO.
    ''' </summary>
    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        K_ID.Tag = ""

        Dim SQL$
        Dim TBL As New DataTable

        ' With an empty code, the next code is proposed (only when max_id is 12), the form is set
        ' to the new-record state and the method exits without a lookup.
        If Trim(TextBox1.Text) = "" Then
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
            If max_id = 12 And max_tur = 0 Then TextBox1.Text = TSAY.MAX_Meslek(0)
            If max_id = 12 And max_tur = 1 Then TextBox1.Text = TSAY.MAX_Bolum(0)
            If max_id = 12 And max_tur = 2 Then TextBox1.Text = TSAY.MAX_Gorev(0)
            Exit Sub
        End If

        SQL$ = ""
        SQL = "Select " & ALANLAR
        SQL = SQL & " From " & TABLO
        ' Single quotes are doubled inside the N'' Unicode literal, so a code like O'K is sent as
        ' N'O''K'.
        SQL = SQL & " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
        TBL = SQL_TABLO(SQL, "T", False, False, False)
        ' On a hit only the first row is used; KKON gets the existing-record marker, which B_KAYIT
        ' and B_YENI later test.
        If TBL.Rows.Count <> 0 Then
            '----------Eski Kayıt----------------
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            K_ID.Text = NULN(TBL, 0, "a_id")
            TextBox2.Text = NULA(TBL, 0, "a_adi")
        Else
            '----------Yeni Kayıt----------------
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            K_ID.Text = ""
            TextBox2.Text = ""
        End If
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Opens the help list for the current kind. A non-empty KOD returned from it is placed in the
    ''' code box and looked up as if B_BUL had been pressed.
    ''' </summary>
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Dim A_YARDIM As New A_YARDIM
        Select Case max_tur
            Case 0 : A_YARDIM.YUKLE("Meslek_Y")
            Case 1 : A_YARDIM.YUKLE("Bölüm_Y")
            Case 2 : A_YARDIM.YUKLE("Görev_Y")
        End Select
        A_YARDIM.ShowDialog()
        If A_YARDIM.KOD <> "" Then
            TextBox1.Text = A_YARDIM.KOD
            B_BUL_Click(sender, e)
        End If
        ' A form shown with ShowDialog is only hidden on close, so it is disposed here after KOD
        ' has been read.
        A_YARDIM.Dispose()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Both fields must be non-blank. The branch then follows KKON's text; if it holds neither
    ''' marker, nothing is saved.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL$
        Dim TBL As New DataTable
        Dim MAX_KOD As Double
        '-----------------------------------------
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            TextBox1.Focus() : Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        '-----------------------------------------
        If KKON.Text = X_YENI_KAYIT Then
            '----------------------------
            SQL$ = ""
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then SORU("Uyarı", "Kod tekrarı ", "T") : Exit Sub
            '----------------------------
            If max_id = 12 And max_tur = 0 Then MAX_KOD = TSAY.MAX_Meslek(1)
            If max_id = 12 And max_tur = 1 Then MAX_KOD = TSAY.MAX_Bolum(1)
            If max_id = 12 And max_tur = 2 Then MAX_KOD = TSAY.MAX_Gorev(1)

            SQL$ = ""
            SQL = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
            ' MAX_KOD is written as an unquoted number for a_id.
            SQL = SQL & " Select " & MAX_KOD & " as a_id,"
            SQL = SQL & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
            SQL = SQL & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
            '--------------------------------------
            SQL = SQL & " N'" & KUL.KOD & "' as a_cuser,"
            SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL = SQL & " N'" & KUL.KOD & "' as a_muser,"
            SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
            SQL_KOS(SQL, False)
            '--------------------------
            Call temizle()
            TextBox1.Focus() : Exit Sub
        End If
        ' Here the duplicate check skips the row being edited (a_id <> K_ID), so saving with an
        ' unchanged code passes.
        If KKON.Text = X_ESKI_KAYIT Then
            '-------------------------
            '----------------------------
            SQL$ = ""
            SQL = "SELECT a_id, a_kod"
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            If TBL.Rows.Count <> 0 Then SORU("Uyarı", "Kod tekrarı ", "T") : Exit Sub
            '----------------------------
            SQL$ = ""
            SQL = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
            SQL = SQL & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"
            SQL = SQL & " a_muser = N'" & KUL.KOD & "',"
            SQL = SQL & " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
            SQL = SQL & " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
            ' The row to change is chosen by the id B_BUL put in K_ID, not by the code, so the
            ' code itself can be renamed.
            SQL = SQL & " WHERE a_id=" & K_ID.Text & ""
            SQL_KOS(SQL, False)
            '-------------------------
            Call temizle()
            ' Reset explicitly because temizle does not touch KKON; otherwise the next save would
            ' try an UPDATE with an empty K_ID.
            KKON.Text = X_YENI_KAYIT
            KKON.ForeColor = Color.Green
            TextBox1.Focus() : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Needs delete permission and a loaded id, then a yes/no confirmation. The row is read before
    ''' the DELETE so the log can still show its code and name.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL$
        Dim TBL As New DataTable
        Dim LOG$
        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus() : Exit Sub
        End If
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
            SQL$ = ""
            SQL = "SELECT a_id, a_kod, a_adi"
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE(a_id = " & Val(K_ID.Text) & ")"
            TBL = SQL_TABLO(SQL, "T", False, False, False)
            LOG$ = ""
            LOG = LOG & "Tanım Türü : " & metin & vbCrLf
            LOG = LOG & "Kodu       : " & NULA(TBL, 0, "a_kod") & vbCrLf
            LOG = LOG & "Adı        : " & NULA(TBL, 0, "a_adi") & vbCrLf
            ' Logs under the fixed number 12 with the row id. If the row is already gone, NULA
            ' receives an empty table for the code and name.
            Sil_Log(metin & " Kartı", "Silindi", 12, Val(K_ID.Text), NULA(TBL, 0, "a_kod"), "", NULA(TBL, 0, "a_adi"), LOG)

            SQL$ = ""
            SQL = "Delete From " & TABLO & " Where a_id = " & Val(K_ID.Text) & ""
            SQL_KOS(SQL)
            ' After a delete the form is normally in the existing-record state, so B_YENI clears
            ' it without its confirmation prompt.
            Call B_YENI_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Marks the button's Tag, removes the "Ek Tanımlar" entry from U_YONET, and disposes the form.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Ek Tanımlar")
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Asks before clearing only when the form is already in the new-record state, where typed
    ''' input may be unsaved; an existing record is cleared at once.
    ''' </summary>
    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub TANIM_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Same removal as B_CIK, so closing by the window frame also removes the entry.
        U_YONET.CIKART("Ek Tanımlar")
    End Sub

    ''' <summary>
    ''' Places the form at the top-left, loads control texts, then sets the title and metin from
    ''' L_LISAN and max_tur. An unlisted language leaves both unchanged, so metin stays Nothing for
    ''' the delete log and report title.
    ''' </summary>
    Private Sub TANIM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
        Select Case L_LISAN
            Case "a_turkce"
                Select Case max_tur
                    Case 0 : Me.Text = "Meslek Tanımları" : metin = "Meslek"
                    Case 1 : Me.Text = "Bölüm Tanımları" : metin = "Bölüm"
                    Case 2 : Me.Text = "Görev Tanımları" : metin = "Görev"
                End Select
            Case "a_azeri"
                Select Case max_tur
                    Case 0 : Me.Text = "Sənət Tanımaları" : metin = "Sənət"
                    Case 1 : Me.Text = "Bölmə Tanımaları" : metin = "Bölüm"
                    Case 2 : Me.Text = "Vəzifə Tanımaları" : metin = "Vəzifə"
                End Select
            Case "a_english"
                Select Case max_tur
                    Case 0 : Me.Text = "Definition of Occupation" : metin = "Occupation"
                    Case 1 : Me.Text = "Part Description" : metin = "Part"
                    Case 2 : Me.Text = "Position Descriptions" : metin = "Task"
                End Select
            Case "a_german"
                Select Case max_tur
                    Case 0 : Me.Text = "Definition of Occupation" : metin = "Occupation"
                    Case 1 : Me.Text = "Teil Beschreibung" : metin = "Teil"
                    Case 2 : Me.Text = "Position Descriptions" : metin = "Duty"
                End Select
            Case "a_french"
                Select Case max_tur
                    Case 0 : Me.Text = "définition de l'occupation" : metin = "Occupation"
                    Case 1 : Me.Text = "Description de la pièce" : metin = "Partie"
                    Case 2 : Me.Text = "Description du poste" : metin = "travail"
                End Select
            Case "a_russian"
                Select Case max_tur
                    Case 0 : Me.Text = "Определение оккупации" : metin = "оккупации"
                    Case 1 : Me.Text = "Часть Описание" : metin = "Часть"
                    Case 2 : Me.Text = "Позиция описанием" : metin = "Duty"
                End Select
            Case "a_flameng"
                Select Case max_tur
                    Case 0 : Me.Text = "Definitie van Beroep" : metin = "Beroep"
                    Case 1 : Me.Text = "Deel Beschrijving N'" : metin = "Deel"
                    Case 2 : Me.Text = "Positie Beschrijvingen" : metin = "Taak"
                End Select
            Case "a_farsca"
                Select Case max_tur
                    Case 0 : Me.Text = "شرح شغل" : metin = "شغل"
                    Case 1 : Me.Text = "توضیحات قسمت" : metin = "قسمت"
                    Case 2 : Me.Text = "شرح و موقعیت" : metin = "ضربت"
                End Select
            Case "a_cince"
                Select Case max_tur
                    Case 0 : Me.Text = "占用的定义" : metin = "职业"
                    Case 1 : Me.Text = "部分描述" : metin = "角色"
                    Case 2 : Me.Text = "职位描述" : metin = "任务"
                End Select
            Case "a_arapca"
                Select Case max_tur
                    Case 0 : Me.Text = "تعريف الاحتلال" : metin = "الاحتلال"
                    Case 1 : Me.Text = " وصف الجزء " : metin = "الجزء"
                    Case 2 : Me.Text = "وصف الموقف" : metin = "المهمة"
                End Select
            Case "a_japonca"
                Select Case max_tur
                    Case 0 : Me.Text = "職業の定義" : metin = "職業"
                    Case 1 : Me.Text = "パーツの概要" : metin = "第"
                    Case 2 : Me.Text = "位置説明" : metin = "タスク"
                End Select
            Case "a_italyan"
                Select Case max_tur
                    Case 0 : Me.Text = "Definizione di Lavoro" : metin = "Occupazione"
                    Case 1 : Me.Text = "Parte Descrizione" : metin = "Sezione"
                    Case 2 : Me.Text = "Descrizione attività" : metin = "Task"
                End Select
            Case "a_ispanyol"
                Select Case max_tur
                    Case 0 : Me.Text = "Definición de la ocupación" : metin = "ocupación"
                    Case 1 : Me.Text = "Descripción de la pieza" : metin = "Parte"
                    Case 2 : Me.Text = "Descripción de Posición" : metin = "Tarea"
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Clears both text boxes and the id but not KKON; callers set the state marker themselves.
    ''' </summary>
    Sub temizle()
        TextBox1.Text = "" : TextBox2.Text = "" : K_ID.Text = ""
    End Sub

    ''' <summary>
    ''' Enter is swallowed and moves focus to B_BUL, so a second Enter presses the lookup button.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL.Focus() : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the name box: Enter moves to B_KAYIT, so a second Enter saves.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_KAYIT.Focus() : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' F5 runs the lookup and F3 opens the help list; the KeyEventArgs is passed on as a plain
    ''' EventArgs.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e) : Exit Sub
            Case Keys.F3
                B_ARA_Click(sender, e) : Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Builds a report of every row ordered by name. Each row also carries a title of metin plus "
    ''' Listesi" and the company name. The result is shown through r_tanim.frx in an FR_Goster child
    ''' window of F_ANA.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TBL As New DataTable
        Dim SQL$ = ""
        SQL = SQL & "SELECT a_kod, a_adi, N'" & Replace(metin, "'", "''") & " Listesi' as baslik, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        SQL = SQL & " FROM dbo." & TABLO & " "
        SQL = SQL & " ORDER BY a_adi"
        TBL = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FR_Goster As New FR_Goster
        FR_Goster.R_TUR = "DATA"
        FR_Goster.R_DOSYA = "r_tanim.frx"
        FR_Goster.R_VERI = TBL
        FR_Goster.R_SQL = ""
        FR_Goster.MdiParent = F_ANA
        FR_Goster.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val turns an empty K_ID into 0, so with no record loaded the id passed is 0.
        INFO_GORSER(TABLO, "K", 0, Val(K_ID.Text))
    End Sub
End Class
