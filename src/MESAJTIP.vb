' Maintains code-and-name records in a table whose name is built at load time from KUL.tfrm plus
' "mesajtip", so Load must run before any other handler builds a query. B_BUL looks a code up and
' sets the shared state: KKON.Text marks the record as new or existing, and K_ID.Text holds the
' found a_id. B_KAYIT reads KKON to choose between insert and update, B_SIL deletes by K_ID, and
' B_YENI resets all three. Button1 feeds a report with every code and name, and keyboard handlers
' route Enter and two key codes to these buttons.
Imports EyazWorks.SQL
Imports eyaz.eyazdll4

Public Class MESAJTIP

    ''' <summary>
    ''' Empty until MESAJTIP_Load sets it, so a query built earlier would name no table.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Shared by the lookup SELECT and the INSERT, whose value list must follow this column order.
    ''' </summary>
    Public Const ALANLAR = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"

    ''' <summary>
    ''' Handling the Enter key stops it being typed and moves focus to the lookup button, which the
    ''' user then presses.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Public because B_ARA_Click and TextBox1_KeyDown also call it; it decides the new or existing
    ''' state that B_KAYIT_Click later relies on.
    ''' </summary>
    Public Sub B_BUL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim strSQL As String = ""
        Dim TBL As New DataTable
        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
            ' An empty code is filled from TSAY.MAX_MESAJTIP(0) without a lookup, and KKON and K_ID
            ' are set to the new-record state.
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            K_ID.Text = ""
            TextBox1.Text = TSAY.MAX_MESAJTIP(0)
        Else
            strSQL = ""
            strSQL = "Select " & ALANLAR
            strSQL = strSQL + " From " & TABLO
            ' Quotes are doubled so a code like O'K stays inside the literal, and the N prefix
            ' keeps Unicode text.
            strSQL = strSQL + " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TBL = SQL_TABLO(strSQL, "T", False, False, False)
            ' Only row 0 is read, so if several rows share a code the first returned is shown.
            If TBL.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
                K_ID.Text = Trim(NULA(TBL, 0, "a_id"))
                TextBox2.Text = Trim(NULA(TBL, 0, "a_adi"))
            Else
                KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
            End If
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The search dialog is loaded with "MESAJTIP_Y", and a non-empty KOD is loaded through the
    ''' normal lookup, so the state is set as if the code had been typed.
    ''' </summary>
    Private Sub B_ARA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("MESAJTIP_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox1.Text = FRM.KOD
            B_BUL_Click(sender, e)
        End If
        FRM.Dispose()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Both boxes must be non-empty; then KKON.Text picks the branch, and if it matches neither
    ''' state text nothing is written.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim strSQL As String = ""
        Dim TBL As New DataTable
        Dim YENI_ID As Double = 0
        ' Kayıt Hatalarını Kontrol Et 
        '============================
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
        '
        '
        '1-) Yeni Kayıt
        '==============
        If KKON.Text = X_YENI_KAYIT Then
            '
            ' Kayıtı Yap
            '===========
            strSQL = ""
            strSQL = "SELECT " & ALANLAR
            strSQL = strSQL + " FROM " & TABLO
            strSQL = strSQL + " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            TBL = SQL_TABLO(strSQL, "T", False, False, False)
            ' A matching code blocks the insert, so codes stay unique among rows saved through
            ' this form.
            If TBL.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            Else
                ' Argument 1 yields the new a_id, while B_BUL_Click passes 0 to get a suggested
                ' code.
                YENI_ID = TSAY.MAX_MESAJTIP(1)
                strSQL = ""
                strSQL = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
                ' INSERT ... SELECT with aliased literals; the values follow ALANLAR, so adding a
                ' column means adding a value here in the same place.
                strSQL = strSQL & " Select " & YENI_ID & " as a_id,"
                strSQL = strSQL & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
                strSQL = strSQL & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
                ' On insert the creation and modification fields get the same user, date and time.
                strSQL = strSQL & " N'" & KUL.KOD & "' as a_cuser,"
                ' The date goes through TTAR.TR2UK before storing; the time string follows the
                ' current culture's short time format.
                strSQL = strSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                strSQL = strSQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"

                strSQL = strSQL & " N'" & KUL.KOD & "' as a_muser,"
                strSQL = strSQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                strSQL = strSQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime"
                If SQL_KOS(strSQL) = True Then
                End If
                '
                If TextBox3.Text = 1 Then
                    Me.Visible = False
                Else
                    temizle()
                    TextBox1.Focus()
                End If
            End If
        Else
            '
            '2-) Eski Kayıt Değiştirildi
            '===========================
            If KKON.Text = X_ESKI_KAYIT Then
                ' Kayıtı Yap
                '===========
                strSQL = ""
                ' Rows with the record's own a_id are excluded, so saving record 5 with its
                ' unchanged code "A" finds no clash, but another row coded "A" does.
                strSQL = "SELECT a_id, a_kod"
                strSQL = strSQL + " FROM " & TABLO
                strSQL = strSQL & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
                TBL = SQL_TABLO(strSQL, "T", False, False, False)
                If TBL.Rows.Count <> 0 Then
                    SORU("Uyarı", "Kod tekrarı", "T")
                    Exit Sub
                Else
                    strSQL = ""
                    ' Creation fields are left as they were; only code, name and the modification
                    ' fields change.
                    strSQL = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "',"
                    strSQL = strSQL & "  a_adi = N'" & Replace(TextBox2.Text, "'", "''") & "',"

                    strSQL = strSQL + " a_muser = N'" & KUL.KOD & "',"
                    strSQL = strSQL + " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                    strSQL = strSQL + " a_mtime = N'" & Date.Now.ToShortTimeString & "'"

                    strSQL = strSQL + " WHERE a_id=" & K_ID.Text & ""
                    SQL_KOS(strSQL)
                    '
                    If TextBox3.Text = 1 Then
                        Me.Visible = False
                    Else
                        temizle()
                        ' temizle leaves KKON alone, so it is reset here; without this the next
                        ' save would take the update branch with an empty K_ID.
                        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
                        TextBox1.Focus()
                    End If
                End If
            Else
            End If
        End If

    End Sub

    ''' <summary>
    ''' The permission check runs first, then an empty K_ID stops the delete, then the user must
    ''' confirm.
    ''' </summary>
    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim strSQL As String = ""
        If genel.Kayit_Silebilirmi(Me) = False Then TextBox1.Focus() : Exit Sub
        '
        ' Kayıt Hatalarını Kontrol Et 
        '============================
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        Else
            If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
                strSQL = ""
                strSQL = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
                ' B_YENI_Click then clears the form; K_ID is filled only together with the
                ' existing state in B_BUL_Click, so its clear-screen prompt is normally skipped.
                SQL_KOS(strSQL)
                '
                B_YENI_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tag "1" is set before disposing, and the window list entry is removed under the same title
    ''' FormClosing uses.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Mesaj Tip Tanımları")
        Me.Dispose()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only a form already in the new state asks before clearing; an existing record is dropped
    ''' without a prompt.
    ''' </summary>
    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        K_ID.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub MESAJTIP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Mesaj Tip Tanımları")
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see keystrokes before its controls; TABLO is set here for every
    ''' later query.
    ''' </summary>
    Private Sub MESAJTIP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TABLO = KUL.tfrm & "mesajtip"
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Clears code, name and id but not KKON, so callers decide the state afterwards.
    ''' </summary>
    Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        K_ID.Text = ""
    End Sub

    ''' <summary>
    ''' Enter in the name box moves focus to the save button without saving.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Key code 116 repeats the lookup; key code 114 opens the search dialog and returns focus to
    ''' the code box.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = 116 Then
            B_BUL_Click(sender, e)
        End If
        If e.KeyCode = 114 Then
            B_ARA_Click(sender, e)
            TextBox1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The report source is every code and name plus KUL.FIRAD as a firma column, read from the
    ''' same table TABLO names, and the viewer opens as a child of Genel.F_ANA.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim KAYNAK As New DataTable
        Dim STR As String = ""
        STR = STR & "SELECT a_kod, a_adi, N'" & KUL.FIRAD & "' as firma"
        STR = STR & " FROM dbo." & KUL.tfrm & "mesajtip"
        KAYNAK = SQL_TABLO(STR, "VERI", True, True, True)
        '
        Dim FRP As New FR_Goster
        FRP.R_TUR = "DATA"
        FRP.R_DOSYA = "r_mesajtip.frx"
        FRP.R_VERI = KAYNAK
        FRP.R_SQL = ""
        FRP.MdiParent = Genel.F_ANA
        FRP.Show()
        FARE(Me, 0)
        TextBox2.Focus()
        Exit Sub
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val of an empty K_ID gives 0, so with no loaded record the id passed is 0.
        INFO_GORSER(KUL.tfrm & "mesajtip", "K", 0, Val(K_ID.Text))
    End Sub
End Class
