' Lists active personnel in a read-only DataGrid with numeric columns headed Normal, Tatil, Rapor,
' Y.İzin, Bayram İzni and three FM columns, and lets the user change those numbers through
' TextBox13. Load builds the column layout once and fills a month list, then Button2 replaces
' tablo with a query result whose column names and order match that layout. DG_TEXT re-attaches
' TextBox13 whenever the current cell changes or the mouse is released. KeyPress filters keys per
' column, and KeyDown moves between cells and writes the text back on Enter. Every handler finds
' its column with tablo.Columns(DG2.CurrentCell.ColumnNumber), so grid column index and table
' ordinal must stay equal.
Imports System.Data.OleDb
Imports eyaz.eyazdll4

Public Class p_puantaj

    ''' <summary>
    ''' Shared by all handlers: Grid2_Olustur adds columns to it, Button2 replaces it with the query
    ''' result and binds it to DG2, and the key handlers read column names and the row count from
    ''' it.
    ''' </summary>
    Public tablo As New DataTable

    ''' <summary>
    ''' Defines the table columns and a matching grid style in the same order. Only the columns of
    ''' the table style "hpuan" are shown, so this layout governs the display even after Button2
    ''' swaps in a new table.
    ''' </summary>
    Sub Grid2_Olustur()
        Dim style(0 To 15) As DataGridTextBoxColumn

        ' Column order is significant: the key handlers turn grid column numbers into table
        ' columns by position, and Button2's SELECT lists its aliases in this same order.
        tablo.Columns.Add("bos", GetType(String))
        tablo.Columns.Add("sira", GetType(String))
        tablo.Columns.Add("sid", GetType(String))
        tablo.Columns.Add("skod", GetType(String))
        tablo.Columns.Add("sadi", GetType(String))
        tablo.Columns.Add("sc_normal", GetType(Double))
        tablo.Columns.Add("sc_tatil", GetType(Double))
        tablo.Columns.Add("si_rapor", GetType(Double))
        tablo.Columns.Add("si_yizin", GetType(Double))
        tablo.Columns.Add("si_bayram", GetType(Double))
        tablo.Columns.Add("sfm_normal", GetType(Double))
        tablo.Columns.Add("sfm_hson", GetType(Double))
        tablo.Columns.Add("sfm_bayram", GetType(Double))
        tablo.Columns.Add("stur", GetType(String))

        ' Users cannot type into the grid itself; values change only when the Enter branch of
        ' TextBox13_KeyDown assigns TextBox13's text to the cell.
        DG2.ReadOnly = True

        Dim DG2_Table As New DataGridTableStyle
        With DG2_Table
            .ColumnHeadersVisible = True
            .RowHeadersVisible = True
            .AllowSorting = False

            .AlternatingBackColor = System.Drawing.Color.LightSteelBlue
            .BackColor = System.Drawing.Color.White
            .ForeColor = System.Drawing.Color.DimGray
            .GridLineColor = System.Drawing.Color.DimGray
            .HeaderBackColor = System.Drawing.Color.DimGray
            .HeaderFont = New System.Drawing.Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = System.Drawing.Color.Lavender
            .SelectionBackColor = System.Drawing.Color.DimGray
            .SelectionForeColor = System.Drawing.Color.White
            ' The style applies only to a bound table whose TableName is "hpuan"; Button2 passes
            ' that same name to SQL_TABLO.
            .MappingName = "hpuan"

            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        style(0) = New DataGridTextBoxColumn
        style(0).MappingName = "bos"
        style(0).HeaderText = "Boş"
        ' Width 0 hides bos, sira and sid, but they still occupy columns 0 to 2. That is why
        ' KeyDown treats column 3 (skod) as the leftmost cell and the first cell of a new row.
        style(0).Width = 0
        style(0).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(0))

        style(1) = New DataGridTextBoxColumn
        style(1).MappingName = "sira"
        style(1).HeaderText = "Sıra"
        style(1).Width = 0
        style(1).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(1))

        style(2) = New DataGridTextBoxColumn
        style(2).HeaderText = "Personel ID"
        style(2).MappingName = "sid"
        style(2).Width = 0
        style(2).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(2))

        style(3) = New DataGridTextBoxColumn
        style(3).HeaderText = "Personel Kodu"
        style(3).MappingName = "skod"
        style(3).Width = 80
        style(3).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(3))

        style(4) = New DataGridTextBoxColumn
        style(4).HeaderText = "Personel Adı"
        style(4).MappingName = "sadi"
        style(4).Width = 140
        style(4).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(4))

        style(5) = New DataGridTextBoxColumn
        style(5).HeaderText = "Normal"
        style(5).MappingName = "sc_normal"
        style(5).Width = 50
        style(5).NullText = ""
        style(5).Alignment = HorizontalAlignment.Right
        DG2_Table.GridColumnStyles.Add(style(5))

        style(6) = New DataGridTextBoxColumn
        style(6).HeaderText = "Tatil"
        style(6).MappingName = "sc_tatil"
        style(6).Width = 50
        style(6).NullText = ""
        style(6).Alignment = HorizontalAlignment.Right
        DG2_Table.GridColumnStyles.Add(style(6))

        style(7) = New DataGridTextBoxColumn
        style(7).HeaderText = "Rapor"
        style(7).MappingName = "si_rapor"
        style(7).Width = 50
        style(7).NullText = ""
        style(7).Alignment = HorizontalAlignment.Right
        DG2_Table.GridColumnStyles.Add(style(7))

        style(8) = New DataGridTextBoxColumn
        style(8).HeaderText = "Y.İzin"
        style(8).MappingName = "si_yizin"
        style(8).Width = 50
        style(8).NullText = ""
        style(8).Alignment = HorizontalAlignment.Left
        DG2_Table.GridColumnStyles.Add(style(8))

        style(9) = New DataGridTextBoxColumn
        style(9).HeaderText = "Bayram İzni"
        style(9).MappingName = "si_bayram"
        style(9).Width = 50
        style(9).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(9))

        style(10) = New DataGridTextBoxColumn
        style(10).HeaderText = "FM. Normal"
        style(10).MappingName = "sfm_normal"
        style(10).Width = 50
        style(10).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(10))

        style(11) = New DataGridTextBoxColumn
        style(11).HeaderText = "FM.H.Sonu"
        style(11).MappingName = "sfm_hson"
        style(11).Width = 50
        style(11).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(11))

        style(12) = New DataGridTextBoxColumn
        style(12).HeaderText = "FM.Bayram"
        style(12).MappingName = "sfm_bayram"
        style(12).Width = 50
        style(12).NullText = ""
        DG2_Table.GridColumnStyles.Add(style(12))

        ' No style is added for stur (ordinal 13), so column 12 is the last one shown; the Enter
        ' branch's "< 13" test depends on this.
        DG2.TableStyles.Add(DG2_Table)

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Button8.Tag = "1"
        Dispose()
    End Sub

    Private Sub p_puantaj_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub


    Private Sub p_puantaj_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must run only once per form: a second call would add already existing column names to
        ' tablo, which DataColumnCollection.Add rejects with an exception.
        Grid2_Olustur()
        ' the window's activation does not put the empty grid in edit: Mono's DataGrid edits on entering and ends it on leaving, which needs rows
        DG2.TabStop = False


        ComboBox1.Items.Clear()
        ' Twelve month entries, each passed through Sozlukde_Bul with L_LISAN; SelectedIndex 0
        ' below picks the first of them.
        ComboBox1.Items.Add(Sozlukde_Bul("01 Ocak", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("02 Şubat", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("03 Mart", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("04 Nisan", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("05 Mayıs", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("06 Haziran", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("07 Temmuz", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("08 Agustos", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("09 Eylül", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("10 Ekim", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("11 Kasım", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("12 Aralık", L_LISAN))
        ComboBox1.SelectedIndex = 0

        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub DG2_Navigate(sender As Object, ne As NavigateEventArgs) Handles DG2.Navigate

    End Sub
    Private Sub DG2_CurrentCellChanged(sender As Object, e As EventArgs) Handles DG2.CurrentCellChanged
        ' TextBox13 acts as the cell editor: DG_TEXT is called here and on MouseUp, while
        ' LostFocus and Scroll hide the box so it does not stay over a cell that has moved away.
        DG_TEXT(DG2, TextBox13)
    End Sub

    Private Sub DG2_LostFocus(sender As Object, e As EventArgs) Handles DG2.LostFocus
        TextBox13.Visible = False
    End Sub

    Private Sub DG2_MouseUp(sender As Object, e As MouseEventArgs) Handles DG2.MouseUp
        DG_TEXT(DG2, TextBox13)
    End Sub

    Private Sub DG2_Scroll(sender As Object, e As EventArgs) Handles DG2.Scroll
        TextBox13.Visible = False
    End Sub

    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged

    End Sub


    Private Sub TextBox13_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox13.KeyPress
        ' The Enter character is only suppressed here and the checks below still run; moving and
        ' saving on Enter happen in TextBox13_KeyDown.
        If e.KeyChar = Chr(13) Then e.Handled = True

        ' Every key is blocked on the name column, so a person's name cannot be altered through
        ' the box.
        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "sadi" Then
            e.Handled = True
            Exit Sub
        End If
        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "skar" Then
            e.Handled = True
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "skalan" Then
            e.Handled = True
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "sbrm" Then
            e.Handled = True
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "stutar" Then
            e.Handled = True
            Exit Sub
        End If

        ' For the eight count columns, filtre_s judges the key against the box's current text; a
        ' False result discards the character. Columns matching none of the checks, such as skod,
        ' accept any key.
        If Array.IndexOf(New String() {"sc_normal", "sc_tatil", "si_rapor", "si_yizin", "si_bayram", "sfm_normal", "sfm_hson", "sfm_bayram"}, tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName) >= 0 Then
            If filtre_s(TextBox13, e.KeyChar) = False Then
                e.Handled = True
            End If
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "sfiyat" Then
            If filtre_s(TextBox13, e.KeyChar) = False Then
                e.Handled = True
            End If
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "skdvo" Then
            If filtre_s(TextBox13, e.KeyChar) = False Then
                e.Handled = True
            End If
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "sisko" Then
            If filtre_s(TextBox13, e.KeyChar) = False Then
                e.Handled = True
            End If
            Exit Sub
        End If

        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "stutar" Then
            If filtre_s(TextBox13, e.KeyChar) = False Then
                e.Handled = True
            End If
            Exit Sub
        End If


    End Sub

    Private Sub TextBox13_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Insert Then
        End If
        If e.KeyCode = Keys.Escape Then
            ' Escape throws away what was typed and reloads the box from the grid cell's current
            ' value.
            TextBox13.Text = DG2(DG2.CurrentCell.RowNumber, DG2.CurrentCell.ColumnNumber)
        End If
        ' On the code column, F5 is consumed and focus is kept in the box.
        If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "skod" Then
            If e.KeyCode = Keys.F5 Then
                e.Handled = True
                TextBox13.Focus()
                Exit Sub
            ElseIf e.KeyCode = Keys.F3 Then

            End If
        End If
        Dim belirt As DataGridCell

        ' On the first row the test fails, nothing moves, and the key reaches the text box.
        If e.KeyCode = Keys.Up Then
            If DG2.CurrentCell.RowNumber - 1 >= 0 Then
                belirt = New DataGridCell(DG2.CurrentRowIndex - 1, DG2.CurrentCell.ColumnNumber)
                DG2.CurrentCell = belirt

                DG_TEXT(DG2, TextBox13)
                e.Handled = True
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.Down Then
            ' The limit is tablo.Rows.Count, so Down on the last row does nothing.
            If DG2.CurrentRowIndex + 1 < tablo.Rows.Count Then
                belirt = New DataGridCell(DG2.CurrentRowIndex + 1, DG2.CurrentCell.ColumnNumber)
                DG2.CurrentCell = belirt

                DG_TEXT(DG2, TextBox13)
                e.Handled = True
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.Left Then
            ' Left leaves the cell only when the caret is at index 0 or 1. For example, with the
            ' caret at 0 in sc_normal (column 5), the cursor moves to sadi (column 4); in skod
            ' (column 3) the target 2 is a hidden column, so the cursor stays put.
            If TextBox13.SelectionStart <= 1 Then
                If DG2.CurrentCell.ColumnNumber - 1 >= 3 Then
                    belirt = New DataGridCell(DG2.CurrentRowIndex, DG2.CurrentCell.ColumnNumber - 1)
                    DG2.CurrentCell = belirt
                    DG_TEXT(DG2, TextBox13)
                    e.Handled = True
                    Exit Sub
                End If
            End If
        End If

        If e.KeyCode = Keys.Right Then
        End If

        Dim kso As Integer
        Dim kolonAdi As String
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName = "skod" Then

            End If

            ' The typed value is written only for rows with a code. If writing fails, the error
            ' is shown and the cursor stays on the cell.
            Try
                If NULA(tablo, DG2.CurrentCell.RowNumber, "skod") <> "" Then
                    ' Comparing first skips the write when the text equals the cell's current
                    ' value.
                    If DG2(DG2.CurrentCell.RowNumber, DG2.CurrentCell.ColumnNumber) <> TextBox13.Text Then

                        DG2(DG2.CurrentCell.RowNumber, DG2.CurrentCell.ColumnNumber) = TextBox13.Text

                    End If
                End If
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
                Exit Sub


            End Try

            ' Moves one column right while the next index is still shown. For example, Enter in
            ' sfm_hson (11) goes to sfm_bayram (12), and Enter in 12 goes to the next row's skod.
            If DG2.CurrentCell.ColumnNumber + 1 < 13 Then
                kolonAdi = tablo.Columns(DG2.CurrentCell.ColumnNumber).ColumnName
                ' The lookup by name returns the same number as ColumnNumber, given that table and
                ' grid share one column order.
                kso = tablo.Columns(kolonAdi).Ordinal
                belirt = New DataGridCell(DG2.CurrentRowIndex, kso + 1)
                DG2.CurrentCell = belirt
            Else
                ' From the last shown column, wrap to column 3 (skod) of the following row when
                ' that row exists.
                If DG2.CurrentRowIndex + 1 < tablo.Rows.Count Then
                    belirt = New DataGridCell(DG2.CurrentRowIndex + 1, 3)
                    DG2.CurrentCell = belirt
                Else
                    If DG2.Item(DG2.CurrentCell.RowNumber, 4) <> "" Then
                        belirt = New DataGridCell(DG2.CurrentRowIndex + 1, 3)
                        DG2.CurrentCell = belirt
                    End If

                End If
            End If

            e.Handled = True

            ' Refreshes the box even when the cell did not change and CurrentCellChanged therefore
            ' did not fire.
            DG_TEXT(DG2, TextBox13)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim sql As String = ""

        ' Every listed person starts with 26 in Normal, 4 in Tatil, 0 in the other counts and 'A'
        ' in stur. The aliases and their order match the columns built in Grid2_Olustur.
        sql = "SELECT 0 AS bos, 0 AS sira, a_id AS sid, a_kod AS skod, a_adi AS sadi, 26 AS sc_normal, 4 AS sc_tatil, 0 AS si_rapor, 0 AS si_yizin, 0 AS si_bayram, "
        sql = sql & " 0 AS sfm_normal, 0 AS sfm_hson, 0 AS sfm_bayram, 'A' AS stur"

        ' The table name is KUL.tfrm followed by "personel".
        sql = sql & " FROM " & KUL.tfrm & "personel"

        ' Only rows whose a_statu equals XL_Aktif are returned; the N prefix makes the literal a
        ' Unicode string for the database.
        sql = sql & " WHERE a_statu = N'" & XL_Aktif & "'"

        sql = sql & " ORDER BY a_adi"

        ' Replaces tablo entirely, so the columns Grid2_Olustur added belong to the discarded
        ' table. Passing "hpuan" keeps the grid's table style in effect for the new table.
        tablo = SQL_TABLO(sql, "hpuan", False, False, False)
        DG2.DataSource = tablo

    End Sub
End Class
