' Maintains the marka list and the model rows tied to each marka, and keeps stok rows in step when
' either one is renamed or removed. ListBox1 is bound to marka names. Selecting one copies it into
' TextBox1 and reloads ListBox2 with that marka's models, and selecting a model copies its name
' into TextBox2. Each add, rename or delete button reads the current selection and text box,
' escapes the values with SqlMetni, and checks the database for duplicates or stok usage. It then
' runs its statements through SQL_KOS and rebinds the affected list. Every table name is built by
' putting KUL.tfrm in front of marka, model or stok.
Option Strict On
Option Explicit On

Public Class MARMOD
    Private Sub MARMOD_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit inside an N'...' literal
    ''' in the concatenated SQL; for example it's\a becomes it''s\\a. Callers then compare the
    ''' result with "", which in VB also matches Nothing, so an unset selection stops there.
    ''' </summary>
    Private Shared Function SqlMetni(ByVal deger As String) As String
        Return Replace(Replace(deger, "\", "\\"), "'", "''")
    End Function


    Private Sub MARMOD_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Loads every marka name sorted by a_adi to seed ListBox1.
        Dim S As String = "" : Dim TBL_MOD As New DataTable
        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ' The members are set before any DataSource so binding uses these columns at once.
        ' ListBox2 takes a_marka as its value and a_adi as its display, so its SelectedValue is
        ' the marka and its Text is the model name, which is why the model handlers read
        ' ListBox2.Text.
        ListBox1.ValueMember = "a_adi"
        ListBox1.DisplayMember = "a_adi"
        ListBox2.ValueMember = "a_marka"
        ListBox2.DisplayMember = "a_adi"
        ' Binding normally selects the first row and raises ListBox1_SelectedIndexChanged, which
        ' fills ListBox2 for that marka.
        ListBox1.DataSource = TBL_MOD
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Leaves "1" in Button3.Tag and then disposes the form, which closes it.
        Button3.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim S As String = "" : Dim TBL_MOD As New DataTable
        ' The escaped copy goes into SQL, while the emptiness test below looks at the raw
        ' TextBox1.Text.
        Dim xyeni As String = SqlMetni(TextBox1.Text)
        If TextBox1.Text = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Marka boş olamaz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " WHERE a_adi = N'" & xyeni & "'"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)

        ' An existing row with the same a_adi stops the insert, so this form never adds a second
        ' marka with the same name.
        If TBL_MOD.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Marka zaten kayıtlı", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        S = ""
        S = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "marka (a_adi) "
        S = S & " VALUES (N'" & xyeni & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)

        ' Rebinding shows the new marka in sorted position and raises the selection change again,
        ' which reloads ListBox2.
        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox1.DataSource = TBL_MOD

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim S As String = "" : Dim xmarka As String = "" : Dim TBL_MOD As New DataTable
        ' A SelectedValue that cannot be turned into a String ends the handler and leaves TextBox1
        ' and ListBox2 as they were.
        Try
            TextBox1.Text = CStr(ListBox1.SelectedValue)
            xmarka = SqlMetni(CStr(ListBox1.SelectedValue))
        Catch ex As Exception
            Exit Sub
        End Try
        S = "Select a_marka, a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " Where a_marka = N'" & xmarka & "'"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox2.DataSource = TBL_MOD
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim S As String = "" : Dim xmarka As String = "" : Dim TBL_MOD As New DataTable
        Try
            xmarka = SqlMetni(CStr(ListBox1.SelectedValue))
        Catch ex As Exception
            Exit Sub
        End Try
        ' Also returns when nothing is selected, because a Nothing value compares equal to "".
        If xmarka = "" Then Exit Sub

        S = ""
        S = "SELECT a_id, a_kod, a_adi, a_marka, a_model"
        S = S & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stok"
        S = S & " WHERE (a_marka = N'" & xmarka & "')"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ' Any stok row using this marka blocks the delete. Otherwise SORU asks in "HE" mode, and
        ' an XL_Hayir answer cancels.
        If TBL_MOD.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", CStr(ListBox1.SelectedValue) & eyaz.eyazdll4.Sozlukde_Bul(" Markası Stok kartlarında kullanılıyor. Silinemez.", eyaz.eyazdll4.L_LISAN), "T")
            TextBox1.Focus()
            Exit Sub
        Else
            If eyaz.eyazdll4.SORU("Uyarı", CStr(ListBox1.SelectedValue) & eyaz.eyazdll4.Sozlukde_Bul(" Markası ve ona bağlı modeller silinecektir. Onaylıyormusunuz ?", eyaz.eyazdll4.L_LISAN), "HE") = eyaz.eyazdll4.XL_Hayir Then
                TextBox1.Focus() : Exit Sub
            End If
        End If

        ' Three separate SQL_KOS calls delete the marka row, then delete its model rows, then
        ' clear a_marka and a_model on stok rows that named it.
        S = "DELETE FROM " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " where a_adi = N'" & xmarka & "'"
        eyaz.eyazdll4.SQL_KOS(S, False)
        S = "DELETE FROM " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " where a_marka = N'" & xmarka & "'"
        eyaz.eyazdll4.SQL_KOS(S, False)

        S = ""
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "stok"
        S = S & " SET a_marka = N'', a_model = N''"
        S = S & " WHERE (a_marka = N'" & xmarka & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)

        ' Reloading ListBox1 moves the selection, so ListBox2 and TextBox1 follow the new current
        ' marka.
        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox1.DataSource = TBL_MOD
        TextBox1.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim S As String = "" : Dim TBL_MOD As New DataTable
        Dim xmarka As String = ""
        Try
            xmarka = SqlMetni(CStr(ListBox1.SelectedValue))
        Catch ex As Exception
            Exit Sub
        End Try
        ' The selected marka is the old name. TextBox1, filled from the selection and then edited,
        ' holds the new one.
        If xmarka = "" Then Exit Sub

        Dim xyeni As String = SqlMetni(TextBox1.Text)
        If TextBox1.Text = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Güncellenecek Marka boş olamaz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " WHERE a_adi = N'" & xyeni & "'"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)

        ' The check looks for the new name, so submitting the name unchanged also finds a row and
        ' is refused.
        If TBL_MOD.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Değiştirilecek Marka zaten kayıtlı", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        S = ""
        ' Renaming A to B turns the marka row A into B. The two statements below then move model
        ' rows and stok rows from a_marka A to B, so both stay attached to the renamed marka.
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " SET a_adi = N'" & xyeni & "'"
        S = S & " WHERE (a_adi = N'" & xmarka & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)

        S = ""
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " SET a_marka = N'" & xyeni & "'"
        S = S & " WHERE (a_marka = N'" & xmarka & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)

        S = ""
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "stok"
        S = S & " SET a_marka = N'" & xyeni & "'"
        S = S & " WHERE (a_marka = N'" & xmarka & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)

        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "marka"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox1.DataSource = TBL_MOD
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim S As String = "" : Dim TBL_MOD As New DataTable
        Dim xmarka As String = ""
        Try
            xmarka = SqlMetni(CStr(ListBox1.SelectedValue))
        Catch ex As Exception
            ' Unlike the other handlers, a failed read of the selection returns focus to TextBox1.
            TextBox1.Focus()
            Exit Sub
        End Try
        If xmarka = "" Then Exit Sub

        Dim xyeni As String = SqlMetni(TextBox2.Text)
        If TextBox2.Text = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Model boş olamaz.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        ' The duplicate check is limited to the selected marka, so the same model name can exist
        ' under different markas.
        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " WHERE a_marka = N'" & xmarka & "' and a_adi = N'" & xyeni & "'"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)

        If TBL_MOD.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Model zaten kayıtlı", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        S = ""
        S = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "model (a_marka, a_adi) "
        S = S & " VALUES (N'" & xmarka & "', N'" & xyeni & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)
        ' Only ListBox2 is reloaded; the ListBox1 selection and TextBox1 stay as they are.
        S = "Select a_marka, a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " Where a_marka = N'" & xmarka & "'"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox2.DataSource = TBL_MOD

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim S As String = "" : Dim xmarka As String = "" : Dim xmodel As String = "" : Dim TBL_MOD As New DataTable
        Try
            xmarka = SqlMetni(CStr(ListBox1.SelectedValue))
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            ' ListBox2.Text gives the displayed model name; SelectedValue would give a_marka.
            xmodel = SqlMetni(ListBox2.Text)
        Catch ex As Exception
            Exit Sub
        End Try
        If xmarka = "" Then Exit Sub
        If xmodel = "" Then Exit Sub

        S = ""
        S = "SELECT a_id, a_kod, a_adi, a_marka, a_model"
        S = S & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stok"
        S = S & " WHERE (a_marka = N'" & xmarka & "') and (a_model = N'" & xmodel & "')"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ' Deletion is blocked only when a stok row carries both this marka and this model.
        ' Otherwise the user confirms as in Button2_Click.
        If TBL_MOD.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", ListBox2.Text & eyaz.eyazdll4.Sozlukde_Bul(" Modeli Stok kartlarında kullanılıyor. Silinemez.", eyaz.eyazdll4.L_LISAN), "T")
            TextBox1.Focus()
            Exit Sub
        Else
            If eyaz.eyazdll4.SORU("Uyarı", ListBox2.Text & eyaz.eyazdll4.Sozlukde_Bul(" Model silinecektir. Onaylıyormusunuz ?", eyaz.eyazdll4.L_LISAN), "HE") = eyaz.eyazdll4.XL_Hayir Then
                TextBox2.Focus() : Exit Sub
            End If
        End If
        ' Matching on marka and name together leaves models with the same name under other markas
        ' untouched.
        S = "DELETE FROM " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " where a_marka = N'" & xmarka & "' and a_adi = N'" & xmodel & "'"
        eyaz.eyazdll4.SQL_KOS(S, False)
        S = ""
        ' Clears only a_model on stok rows for this marka and model pair; their a_marka is kept.
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "stok"
        S = S & " SET  a_model = N''"
        S = S & " WHERE (a_marka = N'" & xmarka & "' and a_model = N'" & xmodel & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)
        S = "Select a_marka, a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " Where a_marka = N'" & xmarka & "'"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox2.DataSource = TBL_MOD
        TextBox2.Focus()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim S As String = "" : Dim TBL_MOD As New DataTable
        Dim xmarka As String = "" : Dim xmodel As String = ""
        Try
            xmarka = SqlMetni(CStr(ListBox1.SelectedValue))
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            ' ListBox2.Text is the model being renamed; TextBox2 holds the replacement.
            xmodel = SqlMetni(ListBox2.Text)
        Catch ex As Exception
            Exit Sub
        End Try
        If xmarka = "" Then Exit Sub
        If xmodel = "" Then Exit Sub

        Dim xyeni As String = SqlMetni(TextBox2.Text)
        If TextBox2.Text = "" Then
            eyaz.eyazdll4.SORU("Uyarı", "Güncellenecek Model boş olamaz.", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        ' The new name is checked within the selected marka, so an unchanged name is refused here
        ' as well.
        S = "Select a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " WHERE a_marka = N'" & xmarka & "' and a_adi = N'" & xyeni & "'"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)

        If TBL_MOD.Rows.Count <> 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Değiştirilecek Model zaten kayıtlı", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        S = ""
        ' The model row is renamed first, then stok rows carrying the old marka and model pair get
        ' the new model name, with a_marka unchanged.
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " SET a_adi = N'" & xyeni & "'"
        S = S & " WHERE (a_marka = N'" & xmarka & "' and a_adi = N'" & xmodel & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)

        S = ""
        S = "Update " & eyaz.eyazdll4.KUL.tfrm & "stok"
        S = S & " SET a_model = N'" & xyeni & "'"
        S = S & " WHERE (a_marka = N'" & xmarka & "' AND a_model = N'" & xmodel & "')"
        eyaz.eyazdll4.SQL_KOS(S, False)


        ' Rebinding ListBox2 shows the renamed model in sorted order.
        S = "Select a_marka, a_adi "
        S = S & " From " & eyaz.eyazdll4.KUL.tfrm & "model"
        S = S & " Where a_marka = N'" & xmarka & "'"
        S = S & " Order By a_adi"
        TBL_MOD = eyaz.eyazdll4.SQL_TABLO(S, "T", False, False, False)
        ListBox2.DataSource = TBL_MOD
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        Try
            ' Copies the displayed model name into TextBox2, where Button5_Click reads it as the
            ' new name and Button7_Click as the model to add.
            TextBox2.Text = CStr(ListBox2.Text)
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub
End Class
