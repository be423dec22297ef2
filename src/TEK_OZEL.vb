' A Windows form keeps offer-feature records. Each record is a master row (id, code, name) in the
' Tekozmas table, whose name carries the KUL.tfrm prefix, plus an ordered list of feature/value
' rows in Tekozdet that share its a_id. The user types or picks a code, B_BUL loads the master,
' and dg1_yukle fills the grid with its details. KKON's text then tells B_KAYIT whether to insert
' or update. Either save deletes all Tekozdet rows for the id and writes the grid rows back in
' grid order.
Imports eyaz.eyazdll4

Public Class TEK_OZEL

    ' Bu form teklif verilen projelerde kullanacagiz

    Public TABLO As String = ""

    ''' <summary>
    ''' Column list shared by the lookup, the duplicate checks and the delete-log query. B_BUL
    ''' copies a_id into K_ID and a_adi into TextBox2.
    ''' </summary>
    Public Const ALANLAR = "a_id, a_kod, a_adi"
    '----------------------------------------------
    ' Datagrid
    '----------------------------------------------
    Public Sub dg1_yukle(ByVal ID As Long)
        Dim DT As New DataTable
        Dim S As String = ""
        S = ""
        S = "SELECT a_ozellik, a_izahat"
        S &= " FROM " & KUL.tfrm & "Tekozdet"
        ' ID is a Long, so concatenating it puts only a number into the query.
        S &= " WHERE(a_id = " & ID & ")"
        S &= " ORDER BY a_sira"
        DT = SQL_TABLO(S, "PRM", True, True, True)
        DG1.DataSource = DT
    End Sub

    ''' <summary>
    ''' Defines the grid layout under the "PRM" key, the same key dg1_yukle passes to SQL_TABLO.
    ''' Load calls it once, before the first dg1_yukle.
    ''' </summary>
    Public Sub dg1_init()
        Dim IZG As New IZGARA
        IZG.Yeni("PRM", 15)
        IZG.Kolon_Ekle("Özellik", "a_ozellik", 150, "", "", 0, True, 50)
        IZG.Kolon_Ekle("Değeri", "a_izahat", 280, "", "", 0, True, 200)
        IZG.Yukle(DG1, False, "Teklif Özellik Detayları", False)
    End Sub
    '-------------------------------------------------
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter is swallowed and moves focus to the search button, so a second Enter runs the
        ' lookup.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the typed code. A hit switches to existing-record mode (red marker), stores a_id in
    ''' K_ID and loads its details. A miss switches to new-record mode with an empty name and an
    ''' empty grid.
    ''' </summary>
    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click

        Dim X As String = ""
        Dim DT As New DataTable
        Me.K_ID.Tag = ""

        ' An empty code does no lookup. It fills the box from TSAY.MAX_TEK_OZEL(0), sets the
        ' new-record state and stops.
        If Trim(Me.TextBox1.Text) = "" Then
            Me.KKON.Text = X_YENI_KAYIT : Me.KKON.ForeColor = Color.Green : Me.K_ID.Text = ""
            Me.TextBox1.Text = TSAY.MAX_TEK_OZEL(0)
            Exit Sub
        End If

        X = ""
        X = "Select " & ALANLAR
        X += " From " & TABLO
        ' Single quotes are doubled and the N prefix makes a Unicode literal. Every text value in
        ' this file's SQL is escaped the same way.
        X += " Where a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "'"

        DT = SQL_TABLO(X, "T", False, False, False)

        If DT.Rows.Count <> 0 Then

            Me.KKON.Text = X_ESKI_KAYIT
            Me.KKON.ForeColor = Color.Red

            Me.K_ID.Text = NULA(DT, 0, "a_id")
            Me.TextBox2.Text = Trim(NULA(DT, 0, "a_adi"))
            ' Val turns the id text into a number; for example, "12" gives 12.
            dg1_yukle(Val(Me.K_ID.Text))
        Else

            Me.KKON.Text = X_YENI_KAYIT
            Me.KKON.ForeColor = Color.Green

            Me.K_ID.Text = ""
            Me.TextBox2.Text = ""
            dg1_yukle(-1)

        End If

        Me.TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' If the dialog returns a code, it goes into the code box and the same lookup as B_BUL runs,
    ''' so both paths leave the form in the same state.
    ''' </summary>
    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim YRD As New A_YARDIM

        YRD.YUKLE("TEK_OZEL_Y")
        YRD.ShowDialog()
        If YRD.KOD <> "" Then
            Me.TextBox1.Text = YRD.KOD
            B_BUL_Click(sender, e)
        End If

        YRD.Dispose()
        Me.TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Requires both code and name, then branches on the KKON marker. In both branches, duplicate
    ''' names and codes are refused before anything is written. Detail rows are replaced only when
    ''' the master write reports success.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim X As String = ""
        Dim DT As New DataTable
        Dim ESK_ID As Double = 0
        Dim DTG As New DataTable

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

        ' The name is checked before the code, so when both are duplicated only the name warning
        ' appears.
        If Me.KKON.Text = X_YENI_KAYIT Then

            X = ""
            X = "SELECT " & ALANLAR
            X += " FROM " & TABLO
            X += " WHERE a_adi = N'" & Replace(Me.TextBox2.Text, "'", "''") & "'"

            DT = SQL_TABLO(X, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Aynı isimli iki farklı Teklif Özelliği olamaz.", "T")
                Me.TextBox2.Focus()
                Exit Sub
            End If

            'kod denetim
            X = ""
            X = "SELECT " & ALANLAR
            X += " FROM " & TABLO
            X += " WHERE a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "'"

            DT = SQL_TABLO(X, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                Me.TextBox1.Focus()
                Exit Sub
            End If


            ' MAX_TEK_OZEL(1) gives the new master's id, while B_BUL uses MAX_TEK_OZEL(0) to
            ' propose a code when the box is empty.
            ESK_ID = TSAY.MAX_TEK_OZEL(1)


            X = ""
            X = "INSERT INTO " & TABLO & "(a_id, a_kod, a_adi)"
            X += " Select " & (ESK_ID) & " as a_id,"
            X += " N'" & Replace(Me.TextBox1.Text, "'", "''") & "' as a_kod,"
            X += " N'" & Replace(Me.TextBox2.Text, "'", "''") & "' as a_adi"

            If SQL_KOS(X) = True Then

                X = ""
                ' Clears any detail rows already stored under the new id, so rows left under that
                ' id do not mix with the new ones.
                X = "DELETE FROM " & KUL.tfrm & "Tekozdet"
                X = X & " WHERE(a_id = " & (ESK_ID) & ")"
                SQL_KOS(X, False)

                DTG = CType(Me.DG1.DataSource, DataTable)
                ' Rows marked Deleted are skipped, but a_sira still comes from the row position.
                ' For rows at positions 0, 1 and 2 with position 1 deleted, a_sira becomes 1 and
                ' 3. ORDER BY a_sira still brings them back in grid order.
                For i As Long = 0 To DTG.Rows.Count - 1
                    If DTG.Rows(i).RowState = DataRowState.Deleted Then Continue For
                    X = ""
                    X = "INSERT INTO " & KUL.tfrm & "Tekozdet"
                    X = X & " (a_id, a_sira, a_ozellik, a_izahat)"
                    X = X & " VALUES ("
                    X = X & " " & (ESK_ID) & ", "
                    X = X & " " & (i + 1) & ", "
                    X = X & " N'" & Replace(NULA(DTG, i, "a_ozellik"), "'", "''") & "', "
                    X = X & " N'" & Replace(NULA(DTG, i, "a_izahat"), "'", "''") & "'"
                    X = X & " )"
                    SQL_KOS(X, False)
                Next
            End If

            ' The fields and grid are cleared after the save, and KKON stays in new-record mode,
            ' the mode this branch started in.
            Call temizle()
            dg1_yukle(-1)
            Me.TextBox1.Focus()

        ElseIf Me.KKON.Text = X_ESKI_KAYIT Then

            ' The duplicate checks exclude the record's own a_id, so saving with an unchanged code
            ' or name passes. K_ID.Text goes into the query as it is and depends on B_BUL having
            ' put the numeric id there.
            X = ""
            X = "SELECT a_id, a_kod"
            X += " FROM " & TABLO
            X += " WHERE a_id <> " & Me.K_ID.Text & " AND" & " a_adi = N'" & Replace(Me.TextBox2.Text, "'", "''") & "'"

            DT = SQL_TABLO(X, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Aynı isimli iki farklı Teklif Özelliği olamaz.", "T")
                Me.TextBox2.Focus()
                Exit Sub
            End If


            'kod denetim
            X = ""
            X = "SELECT a_id, a_kod"
            X += " FROM " & TABLO
            X += " WHERE a_id <> " & Me.K_ID.Text & " AND a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "'"

            DT = SQL_TABLO(X, "T", False, False, False)

            If DT.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
                Me.TextBox1.Focus()
                Exit Sub
            End If

            X = ""
            X = "UPDATE " & TABLO & " SET a_kod = N'" & Replace(Me.TextBox1.Text, "'", "''") & "',"
            X = X & "  a_adi = N'" & Replace(Me.TextBox2.Text, "'", "''") & "'"
            X = X & " WHERE a_id=" & Me.K_ID.Text & ""

            ' As in the insert branch, details are rewritten only if the UPDATE succeeds. Deleting
            ' and then re-inserting makes the stored order match the grid's row order.
            If SQL_KOS(X) = True Then
                X = ""
                X = "DELETE FROM " & KUL.tfrm & "Tekozdet"
                X = X & " WHERE(a_id = " & (Val(Me.K_ID.Text)) & ")"
                SQL_KOS(X, False)

                DTG = CType(Me.DG1.DataSource, DataTable)
                For i As Long = 0 To DTG.Rows.Count - 1
                    If DTG.Rows(i).RowState = DataRowState.Deleted Then Continue For
                    X = ""
                    X = "INSERT INTO " & KUL.tfrm & "Tekozdet"
                    X = X & " (a_id, a_sira, a_ozellik, a_izahat)"
                    X = X & " VALUES ("
                    X = X & " " & (Val(Me.K_ID.Text)) & ", "
                    X = X & " " & (i + 1) & ", "
                    X = X & " N'" & Replace(NULA(DTG, i, "a_ozellik"), "'", "''") & "', "
                    X = X & " N'" & Replace(NULA(DTG, i, "a_izahat"), "'", "''") & "'"
                    X = X & " )"
                    SQL_KOS(X, False)
                Next

            End If

            Call temizle()
            dg1_yukle(-1)

            ' Returns to new-record mode because the fields are now empty. Without this, the next
            ' save would build an UPDATE with an empty K_ID.
            Me.KKON.Text = X_YENI_KAYIT
            Me.KKON.ForeColor = Color.Green
            Me.TextBox1.Focus()
        Else

        End If

    End Sub

    ''' <summary>
    ''' Checks delete permission and that a record is loaded, then asks for confirmation. It reads
    ''' the code and name for the log, deletes the master and its details, and resets the form
    ''' through B_YENI_Click.
    ''' </summary>
    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        Dim X As String = ""
        Dim DT As New DataTable
        Dim YZ As String = ""

        If Kayit_Silebilirmi(Me) = False Then
            Me.TextBox1.Focus()
            Exit Sub
        End If

        If Trim(Me.K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Me.TextBox1.Focus()
            Exit Sub
        End If

        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then

            X = ""
            X = "SELECT  " & ALANLAR
            X += " FROM " & KUL.tfrm & "Tekozmas"
            X += " WHERE(a_id = " & (Val(Me.K_ID.Text)) & ")"

            DT = SQL_TABLO(X, "T", False, False, False)

            YZ = ""
            ' Logging must happen before the delete, because it reads a_kod and a_adi from the
            ' master row fetched just above.
            Sil_Log("Teklif Özellik Kartı", "Silindi", 38, Val(Me.K_ID.Text), NULA(DT, 0, "a_kod"), "", NULA(DT, 0, "a_adi"), YZ)

            X = ""
            X = "Delete From " & TABLO & " Where a_id = " & (Val(Me.K_ID.Text)) & ""
            SQL_KOS(X)
            ' The detail rows go through a parameterized command with the same id as the master
            ' delete.
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "Tekozdet WHERE a_id = @ID", "@ID", CLng(Val(Me.K_ID.Text)))
            Call B_YENI_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the same instance and its field values are shown
    ''' next time.
    ''' </summary>
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        U_YONET.CIKART("Teklif Özellik Tanımları")
        Me.Visible = False
        Me.TextBox1.Focus()
    End Sub

    Private Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        Me.KKON.Text = X_YENI_KAYIT
        Me.KKON.ForeColor = Color.Green
        Me.K_ID.Text = ""
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Call dg1_yukle(-1)
        Me.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Cancels the close and hides the form instead, the same way B_CIK does.
    ''' </summary>
    Private Sub TEK_OZEL_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Teklif Özellik Tanımları")
        Me.Visible = False
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Sets TABLO before any handler uses it, then lays out and empties the grid. Lisan_Yukle runs
    ''' last, over the form's controls.
    ''' </summary>
    Private Sub TEK_OZEL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TABLO = KUL.tfrm & "Tekozmas"

        Me.KeyPreview = True
        Me.Location = New Point(0, 0)

        dg1_init()
        dg1_yukle(-1)

        Lisan_Yukle("T-SET", Me)
    End Sub

    Public Sub temizle()
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.K_ID.Text = ""
    End Sub

    ''' <summary>
    ''' Enter in the name box moves focus to the save button.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            B_KAYIT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' F5 runs the lookup and F3 opens the search dialog, both from the code box.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.F5 : B_BUL_Click(sender, e)
            Case Keys.F3 : B_ARA_Click(sender, e) : Me.TextBox1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Joins every master to its detail rows and adds the company name as a constant column. Rows
    ''' are ordered by id and then a_sira, so each master's features print in grid order. The inner
    ''' join leaves out masters with no details. The table is passed to the r_Tekoz.frx report,
    ''' shown as an MDI child.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim S As String = "", DT As New DataTable
        S = ""

        ' The company name is escaped like the other text literals before it goes into the SELECT
        ' list.
        S = S & "SELECT " & KUL.tfrm & "Tekozmas.a_kod, " & KUL.tfrm & "Tekozmas.a_adi, N'" & Replace(KUL.FIRAD, "'", "''") & "' AS firma, " & KUL.tfrm & "Tekozdet.a_id, "
        S = S & " " & KUL.tfrm & "Tekozdet.a_sira, " & KUL.tfrm & "Tekozdet.a_ozellik, " & KUL.tfrm & "Tekozdet.a_izahat"
        S = S & " FROM " & KUL.tfrm & "Tekozmas INNER JOIN"
        S = S & " " & KUL.tfrm & "Tekozdet ON " & KUL.tfrm & "Tekozmas.a_id = " & KUL.tfrm & "Tekozdet.a_id"
        S = S & " ORDER BY " & KUL.tfrm & "Tekozdet.a_id, " & KUL.tfrm & "Tekozdet.a_sira"

        DT = SQL_TABLO(S, "VERI", True, True, True)

        Dim x As New FR_Goster
        x.R_TUR = "DATA"
        x.R_DOSYA = "r_Tekoz.frx"
        x.R_VERI = DT
        x.R_SQL = ""
        x.MdiParent = F_ANA
        x.Show()

        FARE(Me, 0)

        Me.TextBox1.Focus()

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("TEK_OZEL.html")
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
