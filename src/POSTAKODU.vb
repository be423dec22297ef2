' Maintains postal-code records in tbl_POSTAKODU through a form that finds, adds, updates, deletes
' and prints them. The label KKON holds the form's mode: B_BUL_Click sets it to new or existing
' after a lookup, and B_KAYIT_Click branches on it to insert or update. K_ID carries the a_id of
' the loaded row, which the update, delete and info link use. Load must run first because it sets
' TABLO, which most queries are built on. Picking a country reloads the city list for that
' country.
Imports eyaz.eyazdll4

Public Class POSTAKODU

    ''' <summary>
    ''' Stays empty until Load assigns the table name; MAX_POSTAKODU and the print query name the
    ''' table directly instead.
    ''' </summary>
    Public TABLO As String = ""
    ''' <summary>
    ''' Shared by the lookups and the insert, so the insert's seven values must keep this order: id,
    ''' code, country, city, then the three address fields.
    ''' </summary>
    Public Const ALANLAR As String = "a_id, a_kod, a_ulke, a_sehir, a_adres, a_adres1, a_adres2 "

    ''' <summary>
    ''' Doubles single quotes so user text can sit inside an N'...' literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SQL_METIN(ByVal DEGER As String) As String
        Return Replace(DEGER, "'", "''")
    End Function

    ''' <summary>
    ''' The next id is the highest existing a_id plus one, so with ids 1 to 7 in the table it
    ''' returns 8.
    ''' </summary>
    Public Function MAX_POSTAKODU() As Long
        Dim SQL_SORGUSU As String
        Dim KAYITLAR As New DataTable

        SQL_SORGUSU = ""

        SQL_SORGUSU = "SELECT Max(a_id) As EBID"
        SQL_SORGUSU = SQL_SORGUSU + " FROM tbl_POSTAKODU"

        KAYITLAR = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)
        MAX_POSTAKODU = NULN(KAYITLAR, 0, "EBID") + 1
    End Function

    ''' <summary>
    ''' Enter is marked handled so no character is typed, and focus moves to the find button.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            B_BUL.Focus()
        End If
    End Sub

    Private Sub B_BUL_Click(sender As Object, e As EventArgs) Handles B_BUL.Click
        Dim SQL_SORGUSU As String = ""
        Dim KAYITLAR As New DataTable
        K_ID.Tag = ""

        ' An empty code field is filled with the next id instead of looking a record up, in
        ' new-record mode.
        If Trim(TextBox1.Text) = "" Then
            TextBox1.Text = CStr(MAX_POSTAKODU())
            KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
            K_ID.Text = ""
        Else
            ' A typed code is looked up exactly, and whether a row comes back decides the form's
            ' mode.
            SQL_SORGUSU = ""
            SQL_SORGUSU = "Select " & ALANLAR
            SQL_SORGUSU = SQL_SORGUSU & " From " & TABLO
            SQL_SORGUSU = SQL_SORGUSU & " Where a_kod = N'" & SQL_METIN(TextBox1.Text) & "'"

            KAYITLAR = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)
            If KAYITLAR.Rows.Count <> 0 Then
                KKON.Text = X_ESKI_KAYIT
                KKON.ForeColor = Color.Red

                ' K_ID is filled only here, when an existing row is loaded, and later identifies
                ' the row to update or delete.
                K_ID.Text = Trim(NULA(KAYITLAR, 0, "a_id"))
                TextBox2.Text = Trim(NULA(KAYITLAR, 0, "a_adres"))
                TextBox3.Text = Trim(NULA(KAYITLAR, 0, "a_adres1"))
                TextBox4.Text = Trim(NULA(KAYITLAR, 0, "a_adres2"))

                ' If the country or city cannot be set, the error is ignored and the combo keeps
                ' its previous value.
                Try
                    ComboBox1.SelectedValue = NULN(KAYITLAR, 0, "a_ulke")
                Catch ex As Exception

                End Try

                Try
                    ComboBox2.Text = NULA(KAYITLAR, 0, "a_sehir")
                Catch ex As Exception

                End Try
            Else
                ' With no match, the typed code is kept for saving as a new record, while the
                ' address fields are emptied and the combos are left as they are.
                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green

                K_ID.Text = ""
                TextBox2.Text = ""


                TextBox3.Text = ""
                TextBox4.Text = ""
            End If
            TextBox2.Focus()
        End If
    End Sub

    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        ' When the search dialog returns an empty KOD, nothing is looked up; otherwise the chosen
        ' code runs the same lookup as the find button.
        Dim ara As New A_YARDIM

        ara.YUKLE("POSTAKODU_Y")
        ara.ShowDialog()

        If ara.KOD <> "" Then
            TextBox1.Text = ara.KOD
            B_BUL_Click(sender, e)
        End If

        ara.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL_SORGUSU As String = ""
        Dim KAYITLAR As New DataTable
        Dim KID As Double = 0

        ' Code and name are required; either one empty stops the save with a warning and focuses
        ' that field.
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Kod hanesi boş bırakamaz.", "T")
            TextBox1.Focus() : Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            SORU("Uyarı", "Ad hanesi boş bırakılamaz.", "T")
            TextBox2.Focus() : Exit Sub
        End If

        If KKON.Text = X_YENI_KAYIT Then
            ' In new mode the code is checked again before inserting, because it may have been
            ' typed or changed after the lookup.
            SQL_SORGUSU = ""
            SQL_SORGUSU = "SELECT " & ALANLAR
            SQL_SORGUSU = SQL_SORGUSU & " FROM " & TABLO
            SQL_SORGUSU = SQL_SORGUSU & " WHERE a_kod = N'" & SQL_METIN(TextBox1.Text) & "'"

            KAYITLAR = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)

            If KAYITLAR.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
            Else
                KID = MAX_POSTAKODU()

                SQL_SORGUSU = ""
                ' INSERT ... SELECT with aliased constants writes one row; the id comes from
                ' MAX_POSTAKODU at save time.
                SQL_SORGUSU = "INSERT INTO " & TABLO & "(" & ALANLAR & " )"
                SQL_SORGUSU = SQL_SORGUSU & " Select " & KID & " as a_id,"
                SQL_SORGUSU = SQL_SORGUSU & " N'" & SQL_METIN(TextBox1.Text) & "' as a_kod,"
                ' The country id is written as an unquoted number, while the city is written as
                ' text from the combo.
                SQL_SORGUSU = SQL_SORGUSU & " " & Val(ComboBox1.SelectedValue) & " as a_ulke,"
                SQL_SORGUSU = SQL_SORGUSU & " N'" & SQL_METIN(ComboBox2.Text) & "' as a_sehir,"
                SQL_SORGUSU = SQL_SORGUSU & " N'" & SQL_METIN(TextBox2.Text) & "' as a_adres, "
                SQL_SORGUSU = SQL_SORGUSU & " N'" & SQL_METIN(TextBox3.Text) & "' as a_adres1, "
                SQL_SORGUSU = SQL_SORGUSU & " N'" & SQL_METIN(TextBox4.Text) & "' as a_adres2 "

                If SQL_KOS(SQL_SORGUSU) = True Then
                End If

                ' After an insert the fields are cleared but KKON stays in new mode, ready for the
                ' next record.
                temizle()
                TextBox1.Focus()

            End If
        ElseIf KKON.Text = X_ESKI_KAYIT Then

            ' In existing mode the duplicate check skips the loaded row itself, so saving with an
            ' unchanged code is allowed.
            SQL_SORGUSU = ""
            SQL_SORGUSU = "SELECT a_id, a_kod"
            SQL_SORGUSU = SQL_SORGUSU & " FROM " & TABLO
            SQL_SORGUSU = SQL_SORGUSU & " WHERE a_id <> " & K_ID.Text & " AND a_kod = N'" & SQL_METIN(TextBox1.Text) & "'"

            KAYITLAR = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)

            If KAYITLAR.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı", "T")
            Else
                SQL_SORGUSU = ""
                SQL_SORGUSU = "UPDATE " & TABLO & " SET "
                SQL_SORGUSU = SQL_SORGUSU & " a_kod    = N'" & SQL_METIN(TextBox1.Text) & "',"
                SQL_SORGUSU = SQL_SORGUSU & " a_ulke   = " & Val(ComboBox1.SelectedValue) & ", "
                SQL_SORGUSU = SQL_SORGUSU & " a_sehir  = N'" & SQL_METIN(ComboBox2.Text) & "',"
                SQL_SORGUSU = SQL_SORGUSU & " a_adres  = N'" & SQL_METIN(TextBox2.Text) & "',"
                SQL_SORGUSU = SQL_SORGUSU & " a_adres1 = N'" & SQL_METIN(TextBox3.Text) & "',"
                SQL_SORGUSU = SQL_SORGUSU & " a_adres2 = N'" & SQL_METIN(TextBox4.Text) & "'"
                SQL_SORGUSU = SQL_SORGUSU & " WHERE a_id=" & K_ID.Text & ""
                SQL_KOS(SQL_SORGUSU)

                ' Once the update is done, the form returns to new mode because temizle has
                ' emptied K_ID.
                temizle()

                KKON.Text = X_YENI_KAYIT
                KKON.ForeColor = Color.Green

                TextBox1.Focus()
            End If
        Else
            ' Any other label text saves nothing.
            Exit Sub
        End If
    End Sub

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL_SORGUSU As String = ""

        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus() : Exit Sub
        End If

        ' Without a loaded row there is no id to delete by.
        If Trim(K_ID.Text) = "" Then
            SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T")
            Exit Sub
        End If

        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") = XL_Evet Then

            SQL_SORGUSU = ""
            SQL_SORGUSU = "Delete From " & TABLO & " Where a_id = " & K_ID.Text & ""
            SQL_KOS(SQL_SORGUSU)

            ' After a delete KKON still reads existing mode, so B_YENI_Click clears the form
            ' without asking for confirmation.
            B_YENI_Click(sender, e)
        End If
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' Only a new-mode screen asks before clearing; a screen showing a loaded record clears at
        ' once.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If

        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        K_ID.Text = ""

        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox1.Focus()

        Try
            ' The country is reset to the value of Parametre(-1, "052"), and any error while
            ' setting it is ignored.
            ComboBox1.Text = Parametre(-1, "052")
        Catch ex As Exception

        End Try


    End Sub


    Private Sub POSTAKODU_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub POSTAKODU_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim SQL_SORGUSU As String
        Dim KAYITLAR As New DataTable
        Dim KAYITLAR1 As New DataTable

        ' TABLO is set before any query that uses it.
        TABLO = "tbl_POSTAKODU"
        Me.KeyPreview = True
        Me.Location = New Point(0, 0)

        ' Countries are loaded first so that the default country can be chosen and then used to
        ' filter the cities.
        SQL_SORGUSU = "Select a_id, a_adi"
        SQL_SORGUSU = SQL_SORGUSU & " From tbl_ULKE"
        SQL_SORGUSU = SQL_SORGUSU & " Order By a_adi"

        KAYITLAR = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)

        LCD_doldur(KAYITLAR, "a_id", "a_adi", ComboBox1)

        Try
            ComboBox1.Text = Parametre(-1, "052")
        Catch ex As Exception

        End Try

        SQL_SORGUSU = ""
        SQL_SORGUSU = "Select a_adi"
        SQL_SORGUSU = SQL_SORGUSU & " From tbl_sehir "
        ' The city list is filtered by whichever country ends up selected after the default is
        ' applied.
        SQL_SORGUSU = SQL_SORGUSU & " Where a_ulke = " & Val(ComboBox1.SelectedValue) & ""
        SQL_SORGUSU = SQL_SORGUSU & " Order By a_adi"

        KAYITLAR1 = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)
        LCD_doldur(KAYITLAR1, "a_id", "a_adi", ComboBox2)

        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Clears only the text fields and K_ID; the combos and KKON are left for callers to set.
    ''' </summary>
    Sub temizle()

        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = ""
        K_ID.Text = ""

    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter in the name field moves focus to the save button.
        If e.KeyChar = Chr(13) Then e.Handled = True : B_KAYIT.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown

        ' F5 runs the lookup and F3 opens the search dialog, both from the code field.
        Select Case e.KeyCode
            Case Keys.F5
                B_BUL_Click(sender, e)
            Case Keys.F3
                B_ARA_Click(sender, e)
                TextBox1.Focus() : Exit Sub
            Case Else
        End Select

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQL_SORGUSU As String
        Dim KAYITLAR As New DataTable
        Dim RP As FR_Goster

        SQL_SORGUSU = ""
        ' Every postal-code row is selected for the report, with the user's company name added as
        ' an extra column called firma.
        SQL_SORGUSU = SQL_SORGUSU & "SELECT " & ALANLAR & ", N'" & SQL_METIN(KUL.FIRAD) & "' as firma"
        SQL_SORGUSU = SQL_SORGUSU & " FROM tbl_POSTAKODU"

        KAYITLAR = SQL_TABLO(SQL_SORGUSU, "VERI", True, True, True)

        RP = New FR_Goster
        RP.R_TUR = "DATA"
        RP.R_DOSYA = "r_POSTAKODU.frx"
        RP.R_VERI = KAYITLAR
        RP.R_SQL = ""
        RP.MdiParent = genel.F_ANA
        RP.Show()

        FARE(Me, 0)
        TextBox2.Focus()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Splitter2_SplitterMoved(sender As Object, e As SplitterEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' An empty K_ID becomes 0 through Val.
        INFO_GORSER("tbl_POSTAKODU", "K", 0, CLng(Val(K_ID.Text)))

    End Sub

    ''' <summary>
    ''' Each country change reloads the cities for the newly selected country id.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim SQL_SORGUSU As String
        Dim KAYITLAR As New DataTable

        SQL_SORGUSU = ""
        SQL_SORGUSU = "Select a_adi"
        SQL_SORGUSU = SQL_SORGUSU & " From tbl_sehir "
        SQL_SORGUSU = SQL_SORGUSU & " Where a_ulke = " & Val(ComboBox1.SelectedValue) & ""
        SQL_SORGUSU = SQL_SORGUSU & " Order By a_adi"

        KAYITLAR = SQL_TABLO(SQL_SORGUSU, "T", False, False, False)
        LCD_doldur(KAYITLAR, "a_id", "a_adi", ComboBox2)
    End Sub
End Class
