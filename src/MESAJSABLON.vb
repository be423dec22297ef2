' Maintains message templates in a table whose name is KUL.tfrm followed by MESAJSABLON. A code
' typed into TextBox1 is looked up, and the form switches between a new-record and an
' existing-record state shown in KKON, with K_ID holding the loaded row's a_id. Saving inserts or
' updates according to that KKON state, and deleting removes the row by K_ID. The search dialog
' and the F3/F5 keys feed codes back into the same lookup. The message body in TextBox4 takes
' placeholder tokens from ComboBox1 at the caret position kept in Label6, while Label7 shows the
' body length.
Imports eyaz.eyazdll4

Public Class MESAJSABLON


    ''' <summary>
    ''' Stays empty until MESAJSABLON_Load builds it, so every query method depends on Load having
    ''' run first.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Shared by the lookup SELECT and the INSERT, whose SELECT supplies its values in exactly this
    ''' order; a column change must be made in both places.
    ''' </summary>
    Public Const ALANLAR = "a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_tip, a_mesaj"

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter is swallowed here and focus moves to B_BUL, so the next Enter presses that button.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Loads the row matching the code into the fields, or clears them for a new record; K_ID.Tag
    ''' is reset on every call.
    ''' </summary>
    Sub B_BUL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Dim SQL As String = ""
        Dim VERI As DataTable = New DataTable
        K_ID.Tag = ""
        If Trim(TextBox1.Text) = "" Then
            ' With an empty code, a value from TSAY.MAX_MESAJSABLON(0) is filled in and no lookup
            ' is run; the form is set to the new-record state.
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
            TextBox1.Text = TSAY.MAX_MESAJSABLON(0)
            Exit Sub
        Else
            SQL = ""
            SQL = "Select " & ALANLAR
            SQL = SQL & " From " & TABLO
            ' Quotes are doubled so that a code such as A'B becomes the literal N'A''B'; the N
            ' prefix keeps the text Unicode.
            SQL = SQL & " Where a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            VERI = SQL_TABLO(SQL, "T", False, False, False)
            ' Only row 0 is read, which relies on the save checks keeping a_kod unique.
            If VERI.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red
                K_ID.Text = Trim(NULA(VERI, 0, "a_id"))
                TextBox2.Text = Trim(NULA(VERI, 0, "a_adi"))
                ' The stored a_tip id is passed to VT_BILGI with the mesajtip table and its a_id
                ' and a_adi columns, and the result becomes ComboBox4's text.
                ComboBox4.Text = VT_BILGI(KUL.tfrm & "mesajtip", "a_id", "a_adi", NULA(VERI, 0, "a_tip"))

                TextBox4.Text = NULA(VERI, 0, "a_mesaj")
                ' The caret and length labels stay blank until the body is clicked or typed in.
                Label6.Text = ""
                Label7.Text = ""
            Else
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                K_ID.Text = ""
                TextBox2.Text = ""
                TextBox4.Text = ""
                Label6.Text = ""
                Label7.Text = ""
            End If
        End If
        ' Reached only after a lookup, because the empty-code branch exits early.
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Opens the search form modally, and a non-empty KOD it leaves behind goes through the same
    ''' lookup as B_BUL. Dispose is called explicitly because a form shown with ShowDialog is not
    ''' disposed when it closes.
    ''' </summary>
    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim HAREKET As MESAJSABLON_Y = New MESAJSABLON_Y
        HAREKET.ShowDialog()
        If HAREKET.KOD <> "" Then
            TextBox1.Text = HAREKET.KOD
            B_BUL_Click(sender, e)
        End If
        HAREKET.Dispose()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Validates the code, name and message type, then inserts or updates depending on KKON.Text.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim SQL As String = ""
        Dim VERI As DataTable = New DataTable
        Dim MX_ID As Double = 0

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
        ' SelectedValue is Nothing when no bound item is chosen, and both SQL branches call
        ' ToString on it.
        If Me.ComboBox4.SelectedValue Is Nothing Then
            SORU("Uyarı", "Mesaj tipi seçmelisiniz.", "T")
            Me.ComboBox4.Focus()
            Exit Sub
        End If
        ' The code is checked again because it may have been edited after the lookup marked the
        ' record as new.
        If KKON.Text = X_YENI_KAYIT Then
            'YENI KAYIT EKLE
            SQL = ""
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & TABLO
            SQL = SQL & " WHERE a_kod = N'" & Replace(TextBox1.Text, "'", "''") & "'"
            VERI = SQL_TABLO(SQL, "T", False, False, False)
            If VERI.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Exit Sub
            End If
            ' The new a_id comes from MAX_MESAJSABLON with argument 1, while B_BUL uses argument 0
            ' to prefill an empty code.
            MX_ID = TSAY.MAX_MESAJSABLON(1)
            SQL = ""
            ' An INSERT with SELECT matches values to the ALANLAR columns by position, not by the
            ' aliases.
            SQL = "INSERT INTO " & TABLO & "(" & ALANLAR & ")"
            SQL = SQL & " Select " & MX_ID & " as a_id,"
            SQL = SQL & " N'" & Replace(TextBox1.Text, "'", "''") & "' as a_kod,"
            SQL = SQL & " N'" & Replace(TextBox2.Text, "'", "''") & "' as a_adi,"
            SQL = SQL & " N'" & Replace(KUL.KOD, "'", "''") & "' as a_cuser,"
            ' The created and modified stamps are identical on insert. Dates pass through
            ' TTAR.TR2UK, and times are stored as short time text.
            SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL = SQL & " N'" & Replace(KUL.KOD, "'", "''") & "' as a_muser,"
            SQL = SQL & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL = SQL & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            SQL = SQL & " N'" & Me.ComboBox4.SelectedValue.ToString & "' as a_tip,"
            ' The body is escaped with TIRNAK_TEM rather than the Replace used for the other
            ' fields.
            SQL = SQL & " N'" & TIRNAK_TEM(TextBox4.Text) & "' as a_mesaj"
            ' When the insert fails, the form keeps its fields so the user can retry.
            If Not SQL_KOS(SQL) Then
                Exit Sub
            End If
            ' When TextBox3 holds 1, the form is hidden after saving; otherwise it is cleared for
            ' the next entry.
            If TextBox3.Text = 1 Then
                Visible = False
            Else
                temizle()
                TextBox1.Focus()
            End If
            Exit Sub
        End If
        If KKON.Text = X_ESKI_KAYIT Then
            'ESKI KAYIT DEGİŞTİR
            SQL = ""
            SQL = "SELECT a_id, a_kod"
            SQL = SQL + " FROM " + TABLO
            ' The row's own a_id is excluded. For example, saving row 5 with its code unchanged
            ' finds no other row and passes, but if row 7 already has that code, the save is
            ' rejected.
            SQL = SQL + " WHERE a_id <> " + K_ID.Text + " AND a_kod = N'" + Replace(TextBox1.Text, "'", "''") + "'"
            VERI = SQL_TABLO(SQL, "T", False, False, False)
            If VERI.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Exit Sub
            End If
            SQL = ""
            SQL = "UPDATE " + TABLO + " SET a_kod = N'" + Replace(TextBox1.Text, "'", "''") + "',"
            SQL = SQL + "  a_adi = N'" + Replace(TextBox2.Text, "'", "''") + "',"
            SQL = SQL + " a_muser = N'" + Replace(KUL.KOD, "'", "''") + "',"
            SQL = SQL + " a_mdate = N'" + TTAR.TR2UK(Now.Date.ToShortDateString) + "',"
            SQL = SQL + " a_mtime = N'" + Date.Now.ToShortTimeString + "',"
            SQL = SQL + " a_tip = N'" + Me.ComboBox4.SelectedValue.ToString + "',"
            SQL = SQL + " a_mesaj = N'" + TIRNAK_TEM(TextBox4.Text) + "'"
            SQL = SQL + " WHERE a_id=" & K_ID.Text & ""
            ' The form is cleared or hidden after this step, whatever SQL_KOS returns.
            SQL_KOS(SQL)
            If TextBox3.Text = 1 Then
                Visible = False
            Else
                temizle()
                ' temizle leaves KKON unchanged, so after an update the state is set back to new
                ' here.
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                TextBox1.Focus()
            End If
            Exit Sub
        End If


    End Sub
    ''' <summary>
    ''' First checks delete permission through Kayit_Silebilirmi, then requires a loaded record and
    ''' the user's confirmation.
    ''' </summary>
    Private Sub B_SIL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim SQL As String = ""
        Dim AA As Form = Me
        If Not Kayit_Silebilirmi(AA) Then
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then
            SQL = ""
            SQL = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
            SQL_KOS(SQL)
        Else
            Exit Sub
        End If
        ' After a delete, KKON still shows the existing-record state, so B_YENI_Click clears the
        ' form without asking.
        B_YENI_Click(sender, e)
    End Sub
    ''' <summary>
    ''' B_CIK.Tag is set before the form is disposed. CIKART receives the same title here as in
    ''' FormClosing.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Mesaj Şablon Tanımları")
        Me.Dispose()
    End Sub
    Private Sub B_YENI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        ' The prompt appears only in the new-record state, where typed data has not been saved; a
        ' loaded record is cleared silently. ComboBox4 is not reset.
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
        TextBox4.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        TextBox1.Focus()
    End Sub
    Private Sub MESAJSABLON_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Mesaj Şablon Tanımları")
    End Sub
    Private Sub MESAJSABLON_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must come first, because the combo loaders and every button handler build their queries
        ' on TABLO or KUL.tfrm.
        TABLO = KUL.tfrm & "MESAJSABLON"
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)

        mesajtip_yukle(Me.ComboBox4)
        ozelalan_yukle()

        Lisan_Yukle("T-SET", Me)

    End Sub
    ''' <summary>
    ''' These are the tokens Button2 inserts into the message body.
    ''' </summary>
    Public Sub ozelalan_yukle()
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("[Müşteri Adı-Soyadı]")
        ComboBox1.Items.Add("[Taksit Tarihi]")
        ComboBox1.Items.Add("[Taksit Tutarı]")
        ComboBox1.Items.Add("[Toplam Borcu]")
        ComboBox1.Items.Add("[Firmamızın Adı]")
    End Sub
    ''' <summary>
    ''' Leaves KKON and ComboBox4 alone, so callers set the record state themselves.
    ''' </summary>
    Public Sub temizle()
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox4.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        K_ID.Text = ""
    End Sub
    ''' <summary>
    ''' Passes the a_id and a_adi column names to LCD_doldur, ordered by name; B_KAYIT later reads
    ''' this combo's SelectedValue as a_tip.
    ''' </summary>
    Public Sub mesajtip_yukle(ByRef cb As System.Windows.Forms.ComboBox)
        Dim SQL As String = ""
        Dim VERI As DataTable = New DataTable
        SQL = "SELECT a_id, a_adi"
        SQL = SQL + " FROM " + KUL.tfrm + "mesajtip"
        SQL = SQL + " ORDER BY a_adi"
        VERI = SQL_TABLO(SQL, "T", False, False, False)
        LCD_doldur(VERI, "a_id", "a_adi", cb)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Me.ComboBox4.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 runs the lookup, and F3 opens the search dialog and then returns focus to the code
        ' box.
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e)
                Exit Sub
            Case Keys.F3
                B_ARA_Click(sender, e)
                TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Reports the code and name of every template, adding the company name as a constant column
    ''' named firma. The data goes to FR_Goster with r_MESAJSABLON.frx, shown as an MDI child of
    ''' F_ANA.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim VERI As DataTable = New DataTable
        Dim Select1 As String = ""
        Select1 = Select1 + "SELECT a_kod, a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        Select1 = Select1 & " FROM dbo." & KUL.tfrm + "MESAJSABLON"
        VERI = SQL_TABLO(Select1, "VERI", True, True, True)
        Dim FRBASLA As FR_Goster = New FR_Goster
        FRBASLA.R_TUR = "DATA"
        FRBASLA.R_DOSYA = "r_MESAJSABLON.frx"
        FRBASLA.R_VERI = VERI
        FRBASLA.R_SQL = ""
        FRBASLA.MdiParent = F_ANA
        FRBASLA.Show()
        FARE(Me, 0)
        TextBox2.Focus()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Val of an empty K_ID gives 0.
        INFO_GORSER(KUL.tfrm & "MESAJSABLON", "K", 0, Val(K_ID.Text))
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TextBox4.Focus()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The company token is replaced by the actual KUL.FIRAD value; other tokens are inserted
        ' as bracketed text. For example, with body "Hello !" and Label6 at 6, inserting [Taksit
        ' Tarihi] gives "Hello [Taksit Tarihi]!". An empty Label6 gives Val 0, so the token goes
        ' at the start.
        If ComboBox1.Text = "[Firmamızın Adı]" Then
            TextBox4.Text = TextBox4.Text.Insert(Val(Me.Label6.Text), KUL.FIRAD)
        Else
            TextBox4.Text = TextBox4.Text.Insert(Val(Me.Label6.Text), ComboBox1.Text)
        End If
        ' The caret moves to the end, and both labels are refreshed to match.
        TextBox4.SelectionStart = TextBox4.Text.Length
        Label7.Text = TextBox4.Text.Length
        Label6.Text = TextBox4.SelectionStart
        TextBox4.Focus()
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    Private Sub TextBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.Click
        ' Label6 remembers the caret because clicking Button2 takes focus away from TextBox4.
        Label6.Text = TextBox4.SelectionStart
        Label7.Text = TextBox4.Text.Length
    End Sub

    Private Sub TextBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyUp
        ' Runs on every key release, so arrow-key moves also update the insertion point.
        Label6.Text = TextBox4.SelectionStart
        Label7.Text = TextBox4.Text.Length
    End Sub
End Class
