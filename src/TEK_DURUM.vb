' Maintains the code and name records of a single table whose name is built at load time from the
' KUL.tfrm prefix plus "Tekdur". Typing a code and pressing find looks it up by a_kod. The lookup
' sets the KKON label to either X_YENI_KAYIT or X_ESKI_KAYIT and fills K_ID with the matching
' a_id. Saving reads that label to choose between INSERT and UPDATE. Delete refuses while any
' Teklifdet or Teklifmas row still points at K_ID. TABLO stays empty until Load runs, so every
' lookup, save and delete depends on Load having happened first.
Imports eyaz.eyazdll4
Public Class TEK_DURUM
    Public TABLO As String = ""
    ''' <summary>
    ''' The INSERT writes values in this exact order (id, code, name), so reordering this list would
    ''' put values into the wrong columns.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, a_kod, a_adi"

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Setting Handled stops the Enter key from reaching the text box, and focus moves to the
        ' find button so a second Enter triggers the lookup.
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            Me.B_BUL.Focus()
        End If
    End Sub

    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click

        Dim SQL As String = ""
        Dim DT As New DataTable

        Me.K_ID.Tag = ""

        ' With an empty code, no query runs. The code box is filled from TSAY.MAX_TEK_DURUM(0) and
        ' the form is put into new-record mode.
        If Trim(Me.TextBox1.Text) = "" Then
            Me.TextBox1.Text = TSAY.MAX_TEK_DURUM(0)
            Me.KKON.Text = X_YENI_KAYIT
            Me.KKON.ForeColor = Color.Green
            Me.K_ID.Text = ""
            Me.TextBox2.Text = ""
            Exit Sub
        End If


        SQL = ""
        SQL = "Select " & ALANLAR
        SQL = SQL & " From " & Me.TABLO
        ' Single quotes are doubled so the value stays inside the N'...' literal; for example,
        ' ab'c is sent as N'ab''c'.
        SQL = SQL & " Where a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "'"
        DT = SQL_TABLO(SQL, "T", False, False, False)

        ' Only row 0 is read on a match. Green X_YENI_KAYIT means the next save inserts, and red
        ' X_ESKI_KAYIT with K_ID filled means it updates.
        If DT.Rows.Count = 0 Then

            Me.KKON.Text = X_YENI_KAYIT
            Me.KKON.ForeColor = Color.Green
            Me.K_ID.Text = ""
            Me.TextBox2.Text = ""


        Else

            Me.KKON.Text = X_ESKI_KAYIT
            Me.KKON.ForeColor = Color.Red
            Me.K_ID.Text = Trim(NULA(DT, 0, "a_id"))
            Me.TextBox2.Text = Trim(NULA(DT, 0, "a_adi"))

        End If

        Me.TextBox2.Focus()

    End Sub

    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        ' The help dialog is loaded with the "TEK_DURUM_Y" key. An empty KOD means nothing was
        ' picked, so the current entry is left alone; otherwise the chosen code is looked up as if
        ' typed.
        Dim Z As New A_YARDIM
        Z.YUKLE("TEK_DURUM_Y")
        Z.ShowDialog()
        If Z.KOD <> "" Then
            Me.TextBox1.Text = Z.KOD
            Call B_BUL_Click(sender, e)
        End If
        Z.Dispose()

        Me.TextBox1.Focus()
    End Sub


    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim DCEVAP As Double = 0

        If Trim(Me.TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazssınız.", "T")
            Me.TextBox1.Focus()
            Exit Sub
        End If
        If Trim(Me.TextBox2.Text) = "" Then
            SORU("Uyarı", "isim hanesini boş bırakamazssınız.", "T")
            Me.TextBox2.Focus()
            Exit Sub
        End If


        ' Both branches compare the label text with the markers. If KKON holds neither marker,
        ' nothing is saved.
        If Me.KKON.Text = X_YENI_KAYIT Then '*********************************** YENI KAYIT

            SQL = ""
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & Me.TABLO
            ' Names must be unique across the whole table, and this is checked before the code
            ' duplicate check.
            SQL = SQL & " WHERE a_adi = N'" & Replace(Me.TextBox2.Text, "'", "''") & "'"
            DT = SQL_TABLO(SQL, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Aynı isimli iki farklı Teklif Durumu olamaz.", "T")
                Me.TextBox2.Focus()
                Exit Sub
            End If

            SQL = ""
            SQL = "SELECT " & ALANLAR
            SQL = SQL & " FROM " & Me.TABLO
            SQL = SQL & " WHERE a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "'"
            DT = SQL_TABLO(SQL, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Me.TextBox1.Focus()
                Exit Sub
            End If

            ' The new a_id comes from MAX_TEK_DURUM(1). The lookup calls the same function with
            ' argument 0 only to propose a code.
            DCEVAP = TSAY.MAX_TEK_DURUM(1)


            SQL = ""
            SQL = "INSERT INTO " & Me.TABLO & "(" & ALANLAR & ")"
            SQL = SQL & " Select " & DCEVAP & " as a_id,"
            SQL = SQL & " N'" & Replace(Me.TextBox1.Text, "'", "''") & "' as a_kod,"
            SQL = SQL & " N'" & Replace(Me.TextBox2.Text, "'", "''") & "' as a_adi"
            SQL_KOS(SQL)

            ' After an insert the fields are cleared but KKON keeps X_YENI_KAYIT, so the next save
            ' inserts again.
            Call temizle()

            Me.TextBox1.Focus()
            Exit Sub

        End If


        If Me.KKON.Text = X_ESKI_KAYIT Then '*********************************** ESKI KAYIT

            SQL = ""
            SQL = "SELECT a_id, a_kod"
            SQL = SQL & " FROM " & Me.TABLO
            ' Excluding the record's own a_id lets it keep its current name. For example, saving
            ' id 5 unchanged finds only id 5, which is filtered out, so zero rows are returned and
            ' the save proceeds.
            SQL = SQL & " WHERE a_id <> " & Me.K_ID.Text & " AND a_adi = N'" & Replace(Me.TextBox2.Text, "'", "''") & "'"
            DT = SQL_TABLO(SQL, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Aynı isimli iki farklı Teklif Durumu olamaz.", "T")
                Me.TextBox2.Focus()
                Exit Sub
            End If

            SQL = ""
            SQL = "SELECT a_id, a_kod"
            SQL = SQL & " FROM " & Me.TABLO
            ' This is the same self-exclusion rule, applied to the code.
            SQL = SQL & " WHERE a_id <> " & Me.K_ID.Text & " AND a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "'"
            DT = SQL_TABLO(SQL, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Me.TextBox1.Focus()
                Exit Sub
            End If

            SQL = ""
            SQL = "UPDATE " & Me.TABLO & " SET a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "',"
            SQL = SQL & "  a_adi = N'" & Replace(Me.TextBox2.Text, "'", "''") & "'"
            ' The UPDATE targets exactly the row loaded by the last lookup, through K_ID.
            SQL = SQL & " WHERE a_id=" & Me.K_ID.Text & ""
            SQL_KOS(SQL)

            Call temizle()

            ' After an update the form drops back to new-record mode so a later save cannot
            ' overwrite the same id by accident.
            Me.KKON.Text = X_YENI_KAYIT
            Me.KKON.ForeColor = Color.Green
            Me.TextBox1.Focus()

            Exit Sub
        End If

    End Sub

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim DT2 As New DataTable
        Dim LU As String = ""

        ' The Kayit_Silebilirmi gate runs before anything else; when it returns False, no message
        ' is shown here.
        If Kayit_Silebilirmi(Me) = False Then
            Me.TextBox1.Focus()
            Exit Sub
        End If

        If Trim(Me.K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Me.TextBox1.Focus()
            Exit Sub
        End If

        ' Only existence matters, so TOP 10 caps the rows read. A single referencing row in
        ' Teklifdet, or next in Teklifmas, blocks the delete.
        SQL = "SELECT TOP 10 a_durum"
        SQL = SQL & " FROM " & KUL.tfrm & "Teklifdet"
        SQL = SQL & " WHERE(a_durum = " & Val(Me.K_ID.Text) & ")"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            SORU("Uyarı", "işlem gören teklif durum kaydı silinemez. Belge", "T")
            Me.TextBox1.Focus()
            Exit Sub
        End If

        SQL = "SELECT TOP 10 a_durum"
        SQL = SQL & " FROM " & KUL.tfrm & "Teklifmas"
        SQL = SQL & " WHERE(a_durum = " & Val(Me.K_ID.Text) & ")"
        DT2 = SQL_TABLO(SQL)
        If DT2.Rows.Count > 0 Then
            SORU("Uyarı", "işlem gören teklif durum kaydı silinemez. Belge Detayı", "T")
            Me.TextBox1.Focus()
            Exit Sub
        End If


        ' The row is read before deleting so that Sil_Log can still record its code and name.
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then

            SQL = ""
            SQL = "SELECT  a_id, a_kod, a_adi"
            SQL = SQL & " FROM " & KUL.tfrm & "Tekdur"
            SQL = SQL & " WHERE(a_id = " & Val(Me.K_ID.Text) & ")"
            DT2 = SQL_TABLO(SQL, "T", False, False, False)

            LU = ""
            Sil_Log("Teklif Durum Kartı", "Silindi", 37, Val(Me.K_ID.Text), NULA(DT2, 0, "a_kod"), "", NULA(DT2, 0, "a_adi"), LU)

            SQL = ""
            ' After the delete, B_YENI resets the form to an empty new-record state.
            SQL = "Delete From " & Me.TABLO & " Where a_id = " & Val(Me.K_ID.Text) & ""
            SQL_KOS(SQL)

            B_YENI_Click(sender, e)

        End If

        Me.TextBox1.Focus()
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Exiting only hides the form instead of closing it. U_YONET.CIKART is called here and
        ' again in FormClosing, so it runs on either path.
        Me.B_CIK.Tag = "1"

        U_YONET.CIKART("Teklif Durum Tanımları")
        Me.Visible = False

        Me.TextBox1.Focus()

    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        Me.KKON.Text = X_YENI_KAYIT
        Me.KKON.ForeColor = Color.Green

        Me.K_ID.Text = ""
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.TextBox1.Focus()
    End Sub

    Private Sub TEK_DURUM_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Teklif Durum Tanımları")
    End Sub

    Private Sub TEK_DURUM_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Every other handler that uses TABLO depends on this assignment.
        Me.TABLO = KUL.tfrm & "Tekdur"

        ' KeyPreview lets the form receive key events before the focused control does.
        Me.KeyPreview = True

        Me.Location = New Point(0, 0)

        Lisan_Yukle("T-SET", Me)
    End Sub

    Public Sub temizle()
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.K_ID.Text = ""
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter in the name box moves focus to the save button, which mirrors the code box's move
        ' to find.
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            Me.B_KAYIT.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' F5 runs the lookup and F3 opens the search dialog, both from the code box.
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e)
            Case Keys.F3
                B_ARA_Click(sender, e)
                Me.TextBox1.Focus()
        End Select
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQL As String
        Dim DT As New DataTable

        SQL = ""
        ' The company name is added to every row as a constant firma column, quoted the same way,
        ' so the report can print it.
        SQL = SQL & "SELECT a_kod, a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' as firma"
        SQL = SQL & " FROM dbo." & KUL.tfrm & "Tekdur"
        DT = SQL_TABLO(SQL, "VERI", True, True, True)

        ' The report window receives the data table directly, with an empty R_SQL, and opens as a
        ' child of F_ANA.
        Dim F2 As New FR_Goster()
        F2.R_TUR = "DATA"
        F2.R_DOSYA = "r_Tekdur.frx"
        F2.R_VERI = DT
        F2.R_SQL = ""
        F2.MdiParent = F_ANA
        F2.Show()

        FARE(Me, 0)

        Me.TextBox1.Focus()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Opens the help page for this form.
        YARDIM_CAGIR("TEK_DURUM.html")
    End Sub
End Class
