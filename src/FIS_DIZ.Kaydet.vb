' Saves the document template being edited on the FIS_DIZ form: one master row in the fisdizmas
' table and its layout rows in fisdizdet, split into five sections A to E that each come from
' their own grid. The save handler checks the required fields, updates the master row and deletes
' every section's detail rows for the same a_kid. It then reinserts them from TGrid_A through
' TGrid_E, restores the selections in DGV0 and DGV1 around calls to BUL and belge_oku, and reports
' the outcome. Both table names get the KUL.tfrm prefix. The combo box handlers pair combo boxes
' 3, 6, 9, 13 and 16 with grids A to E and copy the combo text into that grid's current cell.
Imports eyaz.eyazdll4
Imports System.Data.SqlClient

Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the template whose key is held in TextBox6.Tag. The key feeds the master UPDATE, the
    ''' section DELETEs and the a_kid column of every inserted row, so all three parts act on the
    ''' same template.
    ''' </summary>
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' The checks run in this order and stop at the first failure, showing a message and
        ' focusing a field. Val returns 0 for an empty Tag or non-numeric text, so a template that
        ' has not been picked is rejected here.
        If Val(TextBox6.Tag) = 0 Then
            SORU("Uyarı", "Evrak türü seçilmeden kayıt saklanamaz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If TextBox6.Text = "" Then
            SORU("Uyarı", "Evrak adı belirtilmeden kayıt saklanamaz.", "T")
            TextBox6.Focus()
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            SORU("Uyarı", "Yazıcı script dosyası belirtilmeden kayıt saklanamaz.", "T")
            TextBox8.Focus()
            Exit Sub
        End If
        If TextBox7.Text = "" Then
            SORU("Uyarı", "Kaynak sql cümlesi belirtilmeden kayıt saklanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' Row and column counts must be positive numbers. Val("abc") and Val("-3") both fail here,
        ' while Val("12x") gives 12 and passes.
        If Val(TextBox1.Text) <= 0 Then
            SORU("Uyarı", "Evrak satır sayısı hatalı", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        If Val(TextBox2.Text) <= 0 Then
            SORU("Uyarı", "Evrak sütün sayısı hatalı", "T")
            TextBox2.Focus()
            Exit Sub
        End If

        ' ix is the loop counter for both the section letters and the grid rows. ex and vx later
        ' hold the grid rows to reselect, and KHATA records whether any detail insert failed.
        Dim SQL, YAZI As String
        Dim ix, ex, vx As Integer
        Dim KHATA As Boolean = False
        ' FARE is called with 1 before the database work and with 0 once it ends, so the user is
        ' only told the result after the 0 call.
        FARE(Me, 1)

        SQL = ""
        ' Only the master row whose a_kid matches the selected template is changed. If no row has
        ' that key, nothing is updated, yet the detail rows below are still deleted and inserted.
        SQL = "UPDATE " & KUL.tfrm & "fisdizmas"
        SQL &= " SET "
        ' The source SQL text is passed through String2HEX before storing. The other text fields
        ' are stored as N'' literals with apostrophes doubled, so a name like O'Neil becomes
        ' O''Neil in the statement.
        SQL &= " a_sql = N'" & String2HEX(TextBox7.Text) & "', "
        SQL &= " a_aciklama = N'" & Replace(TextBox6.Text, "'", "''") & "', "
        SQL &= " a_ondeger = N'" & Replace(ComboBox17.Text, "'", "''") & "', "
        SQL &= " a_yazdosya = N'" & Replace(TextBox8.Text, "'", "''") & "' "
        SQL &= " WHERE a_kid = " & Val(TextBox6.Tag) & ""
        SQL_KOS(SQL, False)

        ' Asc("A") to Asc("E") runs over the codes 65 to 69, and Chr(ix) turns each back into the
        ' letters A to E. Every section's old detail rows are therefore removed before any new row
        ' is written, so rows deleted from a grid do not survive the save.
        For ix = Asc("A") To Asc("E")
            SQL = "DELETE FROM " & KUL.tfrm & "fisdizdet"
            SQL &= " WHERE (a_kid = " & Val(TextBox6.Tag) & ") AND "
            SQL &= "(a_bolum = N'" & Chr(ix) & "')"
            SQL_KOS(SQL)
        Next ix

        ' Section A inserts one row per grid row. a_sira takes the grid index, so the saved order
        ' is the grid's display order starting from 0.
        For ix = 0 To TGrid_A.DGV.Rows.Count - 1
            Try
                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                ' The sixteen columns line up with the sixteen values below. The first ten come
                ' from the key, FTUR.Tag, the section letter, the row index and the row's own
                ' cells. The last six repeat the same form-level settings on every row of every
                ' section.
                SQL &= " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL &= " VALUES ("
                SQL &= " " & Val(TextBox6.Tag) & ", "
                ' a_id is taken from FTUR.Tag, not from TextBox6.Tag, so the two tags must both be
                ' set for the stored rows to match the chosen template and type.
                SQL &= " " & Val(FTUR.Tag) & ","
                SQL &= "'A',"
                SQL &= " " & ix & ", "
                ' a_satir, a_sutun and a_uzunluk are written unquoted through NULN. The alignment,
                ' type and field name columns are written as quoted text through NULA.
                SQL &= " " & NULN(TGrid_A.DGV, ix, "a_satir") & ", "
                SQL &= " " & NULN(TGrid_A.DGV, ix, "a_sutun") & ", "
                SQL &= " " & NULN(TGrid_A.DGV, ix, "a_uzunluk") & ", "
                SQL &= " N'" & Replace(NULA(TGrid_A.DGV, ix, "a_yasla"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_A.DGV, ix, "a_tip"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_A.DGV, ix, "a_alan"), "'", "''") & "', "
                ' Worked example of the shared columns: with TextBox1 = 66, TextBox2 = 80,
                ' TextBox3 = 10 and no ComboBox10 selection, every row gets a_eboy 66, a_egen 80,
                ' a_efont 10 and a_ssonu -1, because SelectedIndex is -1 when nothing is selected.
                SQL &= " " & Val(TextBox1.Text) & ", "
                SQL &= " " & Val(TextBox2.Text) & ", "
                SQL &= " " & Val(TextBox3.Text) & ", "
                SQL &= " N'" & Replace(TextBox5.Text, "'", "''") & "',  "
                ' a_kurus is Val of the Tsayi1 text after it passes through V_SIL.
                SQL &= " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ", "
                SQL &= " " & ComboBox10.SelectedIndex & " "
                SQL &= " )"
                ' A failed insert, whether SQL_KOS returns False or an exception is thrown while
                ' building the statement, only sets KHATA. The loop carries on with the next row,
                ' so one bad row does not stop the rest from being saved.
                If Not SQL_KOS(SQL) Then KHATA = True
            Catch ex0 As Exception
                KHATA = True
            End Try
        Next ix
        ' Section B repeats the section A logic against TGrid_B with the letter 'B'. Changes to
        ' the column list or the shared values must be made in all five loops to keep the sections
        ' consistent.
        For ix = 0 To TGrid_B.DGV.Rows.Count - 1
            Try
                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL &= " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL &= " VALUES ("
                SQL &= " " & Val(TextBox6.Tag) & ", "
                SQL &= " " & Val(FTUR.Tag) & ","
                SQL &= "'B',"
                SQL &= " " & ix & ", "
                SQL &= " " & NULN(TGrid_B.DGV, ix, "a_satir") & ", "
                SQL &= " " & NULN(TGrid_B.DGV, ix, "a_sutun") & ", "
                SQL &= " " & NULN(TGrid_B.DGV, ix, "a_uzunluk") & ", "
                SQL &= " N'" & Replace(NULA(TGrid_B.DGV, ix, "a_yasla"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_B.DGV, ix, "a_tip"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_B.DGV, ix, "a_alan"), "'", "''") & "', "
                SQL &= " " & Val(TextBox1.Text) & ", "
                SQL &= " " & Val(TextBox2.Text) & ", "
                SQL &= " " & Val(TextBox3.Text) & ", "
                SQL &= " N'" & Replace(TextBox5.Text, "'", "''") & "',  "
                SQL &= " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ", "
                SQL &= " " & ComboBox10.SelectedIndex & " "
                SQL &= " )"
                If Not SQL_KOS(SQL) Then KHATA = True
            Catch ex0 As Exception
                KHATA = True
            End Try
        Next ix
        ' Section C is saved from TGrid_C with the letter 'C', using the same column order and
        ' shared values as section A.
        For ix = 0 To TGrid_C.DGV.Rows.Count - 1
            Try
                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL &= " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL &= " VALUES ("
                SQL &= " " & Val(TextBox6.Tag) & ", "
                SQL &= " " & Val(FTUR.Tag) & ","
                SQL &= "'C',"
                SQL &= " " & ix & ", "
                SQL &= " " & NULN(TGrid_C.DGV, ix, "a_satir") & ", "
                SQL &= " " & NULN(TGrid_C.DGV, ix, "a_sutun") & ", "
                SQL &= " " & NULN(TGrid_C.DGV, ix, "a_uzunluk") & ", "
                SQL &= " N'" & Replace(NULA(TGrid_C.DGV, ix, "a_yasla"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_C.DGV, ix, "a_tip"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_C.DGV, ix, "a_alan"), "'", "''") & "', "
                SQL &= " " & Val(TextBox1.Text) & ", "
                SQL &= " " & Val(TextBox2.Text) & ", "
                SQL &= " " & Val(TextBox3.Text) & ", "
                SQL &= " N'" & Replace(TextBox5.Text, "'", "''") & "',  "
                SQL &= " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ", "
                SQL &= " " & ComboBox10.SelectedIndex & " "
                SQL &= " )"
                If Not SQL_KOS(SQL) Then KHATA = True
            Catch ex0 As Exception
                KHATA = True
            End Try
        Next ix
        ' Section D is saved from TGrid_D with the letter 'D', using the same column order and
        ' shared values as section A.
        For ix = 0 To TGrid_D.DGV.Rows.Count - 1
            Try
                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL &= " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL &= " VALUES ("
                SQL &= " " & Val(TextBox6.Tag) & ", "
                SQL &= " " & Val(FTUR.Tag) & ","
                SQL &= "'D',"
                SQL &= " " & ix & ", "
                SQL &= " " & NULN(TGrid_D.DGV, ix, "a_satir") & ", "
                SQL &= " " & NULN(TGrid_D.DGV, ix, "a_sutun") & ", "
                SQL &= " " & NULN(TGrid_D.DGV, ix, "a_uzunluk") & ", "
                SQL &= " N'" & Replace(NULA(TGrid_D.DGV, ix, "a_yasla"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_D.DGV, ix, "a_tip"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_D.DGV, ix, "a_alan"), "'", "''") & "', "
                SQL &= " " & Val(TextBox1.Text) & ", "
                SQL &= " " & Val(TextBox2.Text) & ", "
                SQL &= " " & Val(TextBox3.Text) & ", "
                SQL &= " N'" & Replace(TextBox5.Text, "'", "''") & "',  "
                SQL &= " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ", "
                SQL &= " " & ComboBox10.SelectedIndex & " "
                SQL &= " )"
                If Not SQL_KOS(SQL) Then KHATA = True
            Catch ex0 As Exception
                KHATA = True
            End Try
        Next ix
        ' Section E is saved from TGrid_E with the letter 'E', using the same column order and
        ' shared values as section A.
        For ix = 0 To TGrid_E.DGV.Rows.Count - 1
            Try
                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL &= " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL &= " VALUES ("
                SQL &= " " & Val(TextBox6.Tag) & ", "
                SQL &= " " & Val(FTUR.Tag) & ","
                SQL &= "'E',"
                SQL &= " " & ix & ", "
                SQL &= " " & NULN(TGrid_E.DGV, ix, "a_satir") & ", "
                SQL &= " " & NULN(TGrid_E.DGV, ix, "a_sutun") & ", "
                SQL &= " " & NULN(TGrid_E.DGV, ix, "a_uzunluk") & ", "
                SQL &= " N'" & Replace(NULA(TGrid_E.DGV, ix, "a_yasla"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_E.DGV, ix, "a_tip"), "'", "''") & "', "
                SQL &= " N'" & Replace(NULA(TGrid_E.DGV, ix, "a_alan"), "'", "''") & "', "
                SQL &= " " & Val(TextBox1.Text) & ", "
                SQL &= " " & Val(TextBox2.Text) & ", "
                SQL &= " " & Val(TextBox3.Text) & ", "
                SQL &= " N'" & Replace(TextBox5.Text, "'", "''") & "',  "
                SQL &= " " & Val(V_SIL(Tsayi1.TextBox1.Text)) & ", "
                SQL &= " " & ComboBox10.SelectedIndex & " "
                SQL &= " )"
                If Not SQL_KOS(SQL) Then KHATA = True
            Catch ex0 As Exception
                KHATA = True
            End Try
        Next ix

        FARE(Me, 0)
        ' A single failed row from any section gives the partial-save warning. The success message
        ' appears only when every insert succeeded, and a template with empty grids also counts as
        ' success.
        If KHATA Then
            SORU("Uyarı", "Belge şablonu satırlarının bir kısmı saklanamadı", "T")
        Else
            SORU("Bilgi", "Belge şablonu saklandı", "T")
        End If

        ' The current rows of both lists are read before anything is refreshed. If a list has no
        ' current cell, the RowIndex access throws and the row falls back to 0.
        vx = 0 : ex = 0
        Try
            vx = DGV0.CurrentCell.RowIndex
        Catch ex0 As Exception
            vx = 0
        End Try
        Try
            ex = DGV1.CurrentCell.RowIndex
        Catch ex0 As Exception
            ex = 0
        End Try

        ' DGV0 is repositioned on the a_adi column of the remembered row before BUL runs. If that
        ' row no longer exists, the exception is swallowed and the selection stays where it is.
        Try
            DGV0.CurrentCell = DGV0.Item("a_adi", vx)
            DGV0.Focus()
        Catch ex0 As Exception
        End Try
        ' DGV1 is repositioned only after BUL, and belge_oku runs last, once DGV1 points at the
        ' remembered row.
        BUL()
        Try
            DGV1.CurrentCell = DGV1.Item("a_aciklama", ex)
            DGV1.Focus()
        Catch ex0 As Exception
        End Try
        belge_oku()


    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Pressing Enter in ComboBox3 commits its text into TGrid_A's current cell and moves editing
    ''' one column to the right. e.Handled stops the key from being processed further.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            e.Handled = True
            Try
                TGrid_A.DGV.CurrentCell.Value = ComboBox3.Text
                TGrid_A.DGV.EndEdit()
                Dim cs As DataGridViewCell
                ' The target cell is the next column in the same row. In the last column the index
                ' is out of range, the exception is caught, and the current cell stays put with
                ' its value already written.
                cs = TGrid_A.DGV.Item(TGrid_A.DGV.CurrentCell.ColumnIndex() + 1, TGrid_A.DGV.CurrentCell.RowIndex)
                TGrid_A.DGV.CurrentCell = cs
                ' BeginEdit(True) opens the new cell for editing with its content selected, so the
                ' user can type straight over it.
                TGrid_A.DGV.BeginEdit(True)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Every selection change copies the combo text into TGrid_A's current cell at once. If the
    ''' grid has no current cell, the exception is ignored.
    ''' </summary>
    Private Sub ComboBox3_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedValueChanged
        Try
            TGrid_A.DGV.CurrentCell.Value = ComboBox3.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter in ComboBox6 does the same for TGrid_B: commit the text, step one column right and
    ''' start editing.
    ''' </summary>
    Private Sub ComboBox6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox6.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            e.Handled = True
            Try
                TGrid_B.DGV.CurrentCell.Value = ComboBox6.Text
                TGrid_B.DGV.EndEdit()
                Dim cs As DataGridViewCell
                cs = TGrid_B.DGV.Item(TGrid_B.DGV.CurrentCell.ColumnIndex() + 1, TGrid_B.DGV.CurrentCell.RowIndex)
                TGrid_B.DGV.CurrentCell = cs
                TGrid_B.DGV.BeginEdit(True)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies ComboBox6's text into TGrid_B's current cell whenever the selection changes.
    ''' </summary>
    Private Sub ComboBox6_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedValueChanged
        Try
            TGrid_B.DGV.CurrentCell.Value = ComboBox6.Text
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter in ComboBox9 commits its text to TGrid_C and moves to the next column. In the last
    ''' column the move fails silently.
    ''' </summary>
    Private Sub ComboBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox9.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            e.Handled = True
            Try
                TGrid_C.DGV.CurrentCell.Value = ComboBox9.Text
                TGrid_C.DGV.EndEdit()
                Dim cs As DataGridViewCell
                cs = TGrid_C.DGV.Item(TGrid_C.DGV.CurrentCell.ColumnIndex() + 1, TGrid_C.DGV.CurrentCell.RowIndex)
                TGrid_C.DGV.CurrentCell = cs
                TGrid_C.DGV.BeginEdit(True)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies ComboBox9's text into TGrid_C's current cell whenever the selection changes.
    ''' </summary>
    Private Sub ComboBox9_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedValueChanged
        Try
            TGrid_C.DGV.CurrentCell.Value = ComboBox9.Text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter in ComboBox13 commits its text to TGrid_D and moves editing one column right.
    ''' </summary>
    Private Sub ComboBox13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox13.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            e.Handled = True
            Try
                TGrid_D.DGV.CurrentCell.Value = ComboBox13.Text
                TGrid_D.DGV.EndEdit()
                Dim cs As DataGridViewCell
                cs = TGrid_D.DGV.Item(TGrid_D.DGV.CurrentCell.ColumnIndex() + 1, TGrid_D.DGV.CurrentCell.RowIndex)
                TGrid_D.DGV.CurrentCell = cs
                TGrid_D.DGV.BeginEdit(True)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies ComboBox13's text into TGrid_D's current cell whenever the selection changes.
    ''' </summary>
    Private Sub ComboBox13_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedValueChanged
        Try
            TGrid_D.DGV.CurrentCell.Value = ComboBox13.Text
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ComboBox16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox16.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Enter in ComboBox16 commits its text to TGrid_E and moves editing one column right.
    ''' </summary>
    Private Sub ComboBox16_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox16.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            e.Handled = True
            Try
                TGrid_E.DGV.CurrentCell.Value = ComboBox16.Text
                TGrid_E.DGV.EndEdit()
                Dim cs As DataGridViewCell
                cs = TGrid_E.DGV.Item(TGrid_E.DGV.CurrentCell.ColumnIndex() + 1, TGrid_E.DGV.CurrentCell.RowIndex)
                TGrid_E.DGV.CurrentCell = cs
                TGrid_E.DGV.BeginEdit(True)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies ComboBox16's text into TGrid_E's current cell whenever the selection changes.
    ''' </summary>
    Private Sub ComboBox16_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox16.SelectedValueChanged
        Try
            TGrid_E.DGV.CurrentCell.Value = ComboBox16.Text
        Catch ex As Exception
        End Try
    End Sub
End Class
