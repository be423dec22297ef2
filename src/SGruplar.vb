' Fills four linked ComboBoxes (G1 to G4) with stock type names from the stoktur, stoktur1,
' stoktur2 and stoktur3 tables, each level narrowing the next. G2, G3 and G4 each have a parallel
' list (G2_1, G3_1, G4_1) that holds the id for the name at the same index, so keeping the two
' lists in step is what lets a deeper query filter by its parents' ids. Nothing loads until
' Calistir sets Calis. Birlikte picks whether the lower levels are filtered by their parents or
' list each distinct name from the whole table.
Imports eyaz.eyazdll4

Public Class SGruplar
    ''' <summary>
    ''' When True, the lower levels ignore the parent selections and list distinct names, each
    ''' paired with id "0".
    ''' </summary>
    Public Birlikte As Boolean = True
    ''' <summary>
    ''' Gate checked by the fill methods and most event handlers, so events raised while the form is
    ''' built do not run queries.
    ''' </summary>
    Public Calis As Boolean = False
    ''' <summary>
    ''' Must run before the boxes are used. Setting the flag first is needed because grup_doldur
    ''' exits while Calis is False.
    ''' </summary>
    Public Sub Calistir()
        Calis = True
        grup_doldur(G1)
    End Sub
    ''' <summary>
    ''' Only active rows (a_akpas=1) are used, sorted by name, and they are handed to LCD_doldur
    ''' along with "0" and XL_Tumu.
    ''' </summary>
    Public Sub grup_doldur(ByRef cb As ComboBox)
        If Calis = False Then Exit Sub
        Dim SQL As String = ""
        Dim tbl As New DataTable
        SQL = ""
        SQL = "SELECT a_id AS id, a_adi AS adi"
        SQL += " FROM " & KUL.tfrm & "stoktur"
        SQL += " WHERE a_akpas=1 "
        SQL += " ORDER BY a_adi"
        tbl = SQL_TABLO(SQL, "t", False, False, False)
        LCD_doldur(tbl, "id", "adi", cb, "0", XL_Tumu)
    End Sub
    ''' <summary>
    ''' Rebuilds G2 and its id list together so that index i in one always matches index i in the
    ''' other.
    ''' </summary>
    Public Sub alttur_doldur()
        If Calis = False Then Exit Sub
        Dim SQL As String = ""
        Dim tbl As DataTable
        Dim i As Int32 = 0
        G2.Items.Clear()
        G2_1.Items.Clear()
        ' Index 0 of both lists is the XL_Tumu entry paired with id "0", so table rows begin at
        ' index 1.
        G2.Items.Add(XL_Tumu)
        G2_1.Items.Add("0")
        ' Filtered mode uses G1.SelectedValue as the parent id. The other mode groups by a_adi, so
        ' a name shared by several parents appears once.
        If Birlikte = False Then
            SQL = ""
            SQL = "SELECT a_id, a_adi"
            SQL += " FROM " & KUL.tfrm & "stoktur1"
            SQL = SQL & " WHERE a_gid = " & G1.SelectedValue & ""
            SQL += " AND a_akpas=1 "
            SQL += " ORDER BY a_adi"
            tbl = SQL_TABLO(SQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    G2.Items.Add(NULA(tbl, i, "a_adi"))
                    G2_1.Items.Add(NULN(tbl, i, "a_id"))
                Next i
            End If
        Else
            SQL = "Select a_adi"
            SQL += " FROM " & KUL.tfrm & "stoktur1"
            SQL += " WHERE a_akpas=1 "
            SQL += " GROUP BY a_adi"
            tbl = SQL_TABLO(SQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    G2.Items.Add(NULA(tbl, i, "a_adi"))
                    G2_1.Items.Add("0")
                Next i
            End If
        End If
        G2.Text = XL_Tumu
    End Sub
    Public Sub alttur1_doldur()
        If Calis = False Then Exit Sub
        Dim SQL As String = ""
        Dim tbl As DataTable
        Dim i As Int32 = 0
        G3.Items.Clear()
        G3_1.Items.Clear()
        G3.Items.Add(XL_Tumu)
        G3_1.Items.Add("0")
        If Birlikte = False Then
            SQL = ""
            SQL = "SELECT a_id, a_adi"
            SQL += " FROM " & KUL.tfrm & "stoktur2"
            ' G2_1.Text is the id that G2_SelectedIndexChanged selected. For example, picking the
            ' row at index 2 of G2 selects index 2 of G2_1, which might be 7, giving a_gid1 = 7.
            SQL = SQL & " WHERE a_gid = " & G1.SelectedValue & " AND a_gid1 = " & G2_1.Text & ""
            SQL += " AND a_akpas=1 "
            SQL += " ORDER BY a_adi"
            tbl = SQL_TABLO(SQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    G3.Items.Add(NULA(tbl, i, "a_adi"))
                    G3_1.Items.Add(NULN(tbl, i, "a_id"))
                Next i
            End If
        Else
            SQL = "Select a_adi"
            SQL += " FROM " & KUL.tfrm & "stoktur2"
            SQL += " WHERE a_akpas=1 "
            SQL += " GROUP BY a_adi"
            tbl = SQL_TABLO(SQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    G3.Items.Add(NULA(tbl, i, "a_adi"))
                    G3_1.Items.Add("0")
                Next i
            End If
        End If
        G3.Text = XL_Tumu
    End Sub
    Public Sub alttur2_doldur()
        If Calis = False Then Exit Sub
        Dim SQL As String = ""
        Dim tbl As DataTable
        Dim i As Int32 = 0
        G4.Items.Clear()
        G4_1.Items.Clear()
        G4.Items.Add(XL_Tumu)
        G4_1.Items.Add("0")
        If Birlikte = False Then
            SQL = ""
            SQL = "SELECT a_id, a_adi"
            SQL += " FROM " & KUL.tfrm & "stoktur3"
            ' Needs all three parent ids, so G2 and G3 must be synced to their id lists before
            ' this runs.
            SQL = SQL & " WHERE a_gid = " & G1.SelectedValue & " AND a_gid1 = " & G2_1.Text & " AND a_gid2 = " & G3_1.Text & ""
            SQL += " AND a_akpas=1 "
            SQL += " ORDER BY a_adi"
            tbl = SQL_TABLO(SQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    G4.Items.Add(NULA(tbl, i, "a_adi"))
                    G4_1.Items.Add(NULN(tbl, i, "a_id"))
                Next i
            End If
        Else
            SQL = "Select a_adi"
            SQL += " FROM " & KUL.tfrm & "stoktur3"
            SQL += " WHERE a_akpas=1 "
            SQL += " GROUP BY a_adi"
            tbl = SQL_TABLO(SQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                For i = 0 To tbl.Rows.Count - 1
                    G4.Items.Add(NULA(tbl, i, "a_adi"))
                    G4_1.Items.Add("0")
                Next i
            End If
        End If
        G4.Text = XL_Tumu
    End Sub

    ''' <summary>
    ''' Does nothing unless Calistir has already been called, in which case G1 is filled a second
    ''' time.
    ''' </summary>
    Private Sub SGruplar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Calis = False Then Exit Sub
        grup_doldur(G1)
    End Sub

    ''' <summary>
    ''' Refills from the top down, because each level's query reads the id lists of the levels above
    ''' it.
    ''' </summary>
    Private Sub G1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles G1.SelectedIndexChanged
        If Calis = False Then Exit Sub
        alttur_doldur()
        alttur1_doldur()
        alttur2_doldur()
    End Sub

    Private Sub G2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles G2.SelectedIndexChanged
        If Calis = False Then Exit Sub
        ' Copies the index to the hidden id list. G2_1.Text then holds the id that the deeper
        ' queries read.
        G2_1.SelectedIndex = G2.SelectedIndex
        alttur1_doldur()
        alttur2_doldur()
    End Sub
    Private Sub G3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles G3.SelectedIndexChanged
        If Calis = False Then Exit Sub
        G3_1.SelectedIndex = G3.SelectedIndex
        alttur2_doldur()
    End Sub

    Private Sub G1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles G1.KeyPress
        ' Enter (character 13) is consumed and moves focus to the next level.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            G2.Focus()
        End If
    End Sub

    Private Sub G2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles G2.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            G3.Focus()
        End If
    End Sub

    Private Sub G3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles G3.KeyPress
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
            G4.Focus()
        End If

    End Sub

    Private Sub G4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles G4.SelectedIndexChanged
        If Calis = False Then Exit Sub
        ' Keeps G4_1 on the id of the chosen G4 name. In grouped mode that id is always "0".
        G4_1.SelectedIndex = G4.SelectedIndex
    End Sub
End Class
