' Gives keyboard and button behaviour to five grid controls on the form, TGrid_A to TGrid_E, each
' exposing its DataGridView as DGV. EYAZ_GridTus takes a key and a cell and picks the grid by the
' name of the cell's DataGridView parent. On Return in the column named S, or in the column just
' before it, editing moves to the first cell of the next row, and a row is added when there is no
' next row. The button handlers add one row, remove the selected rows while keeping at least one,
' or save the column settings of all five grids. Each grid has its own copy of the same logic, so
' a change must be repeated in every branch and handler.
Imports eyaz

Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the pressed key and the cell it applies to. A cell whose grid parent is none of the
    ''' five names is ignored. Any key whose name, uppercased, is not RETURN also does nothing.
    ''' </summary>
    Public Sub EYAZ_GridTus(ByVal e As Keys, ByVal H As DataGridViewCell)
        Dim B As Integer = 0
        Dim K As Integer = 0
        Dim Str_Alan As String = ""
        Dim LongTutar As Long = 0
        Dim DoubleTutar As Double = 0
        Dim LongTutar2 As Long = 0
        Dim DoubleTutar2 As Double = 0
        Dim Stokodu As String = ""
        Dim DT As New DataTable
        Dim Tutx As String = ""
        Dim TutarD As Double = 0
        Dim sorgu As String = ""
        ' B and K are the column and row of the given cell. Every branch uses them to find the S
        ' column and the next row.
        B = H.ColumnIndex
        K = H.RowIndex
        If H.DataGridView.Parent.Name = "TGrid_A" Then
            If UCase(e.ToString) = "RETURN" Then

                ' Rows advance when the current column is S or the column right after it is S.
                ' Example: if column 3 is named S, Return at B=2 or B=3 moves on, but at B=4 sorgu
                ' stays column 4's name and nothing happens.
                sorgu = TGrid_A.DGV.Columns(B).Name
                If sorgu <> "S" Then
                    Try
                        ' When B is the last column, B+1 is out of range. The exception is
                        ' swallowed and sorgu keeps the current column's name.
                        sorgu = TGrid_A.DGV.Columns(B + 1).Name
                    Catch ex As Exception
                    End Try
                End If
                If sorgu = "S" Then
                    ' K < RowCount - 1 means a row exists below. With RowCount 4, K=2 moves to row
                    ' 3, while K=3 takes the Else branch.
                    If K < TGrid_A.DGV.RowCount - 1 Then
                        ' EndEdit commits the pending edit before CurrentCell changes.
                        ' BeginEdit(True) then opens the new cell with its text selected, so
                        ' typing can go on straight away.
                        TGrid_A.DGV.EndEdit()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_A.DGV(0, K + 1)
                        TGrid_A.DGV.CurrentCell = oCell
                        TGrid_A.DGV.BeginEdit(True)
                    Else
                        TGrid_A.DGV.EndEdit()
                        ' The added row is the last one, so it is reached as Rows.Count - 1. With
                        ' 4 rows before the add, that is index 4, column 0.
                        TGrid_A.DGV.Rows.Add()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_A.DGV(0, TGrid_A.DGV.Rows.Count - 1)
                        TGrid_A.DGV.CurrentCell = oCell
                        TGrid_A.DGV.BeginEdit(True)
                    End If
                End If

            End If
        ElseIf H.DataGridView.Parent.Name = "TGrid_B" Then
            If UCase(e.ToString) = "RETURN" Then

                ' Same steps as the TGrid_A branch, applied to TGrid_B.
                sorgu = TGrid_B.DGV.Columns(B).Name
                If sorgu <> "S" Then
                    Try
                        sorgu = TGrid_B.DGV.Columns(B + 1).Name
                    Catch ex As Exception
                    End Try
                End If
                If sorgu = "S" Then
                    If K < TGrid_B.DGV.RowCount - 1 Then
                        TGrid_B.DGV.EndEdit()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_B.DGV(0, K + 1)
                        TGrid_B.DGV.CurrentCell = oCell
                        TGrid_B.DGV.BeginEdit(True)
                    Else
                        TGrid_B.DGV.EndEdit()
                        TGrid_B.DGV.Rows.Add()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_B.DGV(0, TGrid_B.DGV.Rows.Count - 1)
                        TGrid_B.DGV.CurrentCell = oCell
                        TGrid_B.DGV.BeginEdit(True)
                    End If
                End If

            End If


        ElseIf H.DataGridView.Parent.Name = "TGrid_C" Then
            If UCase(e.ToString) = "RETURN" Then

                ' Same steps as the TGrid_A branch, applied to TGrid_C.
                sorgu = TGrid_C.DGV.Columns(B).Name
                If sorgu <> "S" Then
                    Try
                        sorgu = TGrid_C.DGV.Columns(B + 1).Name
                    Catch ex As Exception
                    End Try
                End If
                If sorgu = "S" Then
                    If K < TGrid_C.DGV.RowCount - 1 Then
                        TGrid_C.DGV.EndEdit()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_C.DGV(0, K + 1)
                        TGrid_C.DGV.CurrentCell = oCell
                        TGrid_C.DGV.BeginEdit(True)
                    Else
                        TGrid_C.DGV.EndEdit()
                        TGrid_C.DGV.Rows.Add()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_C.DGV(0, TGrid_C.DGV.Rows.Count - 1)
                        TGrid_C.DGV.CurrentCell = oCell
                        TGrid_C.DGV.BeginEdit(True)
                    End If
                End If

            End If


        ElseIf H.DataGridView.Parent.Name = "TGrid_D" Then
            If UCase(e.ToString) = "RETURN" Then

                ' Same steps as the TGrid_A branch, applied to TGrid_D.
                sorgu = TGrid_D.DGV.Columns(B).Name
                If sorgu <> "S" Then
                    Try
                        sorgu = TGrid_D.DGV.Columns(B + 1).Name
                    Catch ex As Exception
                    End Try
                End If
                If sorgu = "S" Then
                    If K < TGrid_D.DGV.RowCount - 1 Then
                        TGrid_D.DGV.EndEdit()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_D.DGV(0, K + 1)
                        TGrid_D.DGV.CurrentCell = oCell
                        TGrid_D.DGV.BeginEdit(True)
                    Else
                        TGrid_D.DGV.EndEdit()
                        TGrid_D.DGV.Rows.Add()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_D.DGV(0, TGrid_D.DGV.Rows.Count - 1)
                        TGrid_D.DGV.CurrentCell = oCell
                        TGrid_D.DGV.BeginEdit(True)
                    End If
                End If

            End If


        ElseIf H.DataGridView.Parent.Name = "TGrid_E" Then
            If UCase(e.ToString) = "RETURN" Then

                ' Same steps as the TGrid_A branch, applied to TGrid_E.
                sorgu = TGrid_E.DGV.Columns(B).Name
                If sorgu <> "S" Then
                    Try
                        sorgu = TGrid_E.DGV.Columns(B + 1).Name
                    Catch ex As Exception
                    End Try
                End If
                If sorgu = "S" Then
                    If K < TGrid_E.DGV.RowCount - 1 Then
                        TGrid_E.DGV.EndEdit()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_E.DGV(0, K + 1)
                        TGrid_E.DGV.CurrentCell = oCell
                        TGrid_E.DGV.BeginEdit(True)
                    Else
                        TGrid_E.DGV.EndEdit()
                        TGrid_E.DGV.Rows.Add()
                        Dim oCell As DataGridViewCell
                        oCell = TGrid_E.DGV(0, TGrid_E.DGV.Rows.Count - 1)
                        TGrid_E.DGV.CurrentCell = oCell
                        TGrid_E.DGV.BeginEdit(True)
                    End If
                End If

            End If
        End If


    End Sub


    ''' <summary>
    ''' Saves the column settings of every grid, passing each grid's name with its DGV and this
    ''' form. The confirmation through SORU follows only after all five calls return.
    ''' </summary>
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Tablo_Kolon_Kaydet("TGrid_A", TGrid_A.DGV, Me)
        Tablo_Kolon_Kaydet("TGrid_B", TGrid_B.DGV, Me)
        Tablo_Kolon_Kaydet("TGrid_C", TGrid_C.DGV, Me)
        Tablo_Kolon_Kaydet("TGrid_D", TGrid_D.DGV, Me)
        Tablo_Kolon_Kaydet("TGrid_E", TGrid_E.DGV, Me)
        SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Raising RowCount by one appends a single empty row at the end. Buttons 13, 15, 17 and 19
        ' do the same for grids B to E.
        TGrid_A.DGV.RowCount = TGrid_A.DGV.RowCount + 1
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        TGrid_B.DGV.RowCount = TGrid_B.DGV.RowCount + 1
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        TGrid_C.DGV.RowCount = TGrid_C.DGV.RowCount + 1
    End Sub


    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        TGrid_D.DGV.RowCount = TGrid_D.DGV.RowCount + 1
    End Sub

    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        TGrid_E.DGV.RowCount = TGrid_E.DGV.RowCount + 1
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Removes each row in the selection of TGrid_A. Buttons 12, 14, 16 and 18 repeat this for
        ' grids B to E.
        For Each oRow As DataGridViewRow In TGrid_A.DGV.SelectedRows
            TGrid_A.DGV.Rows.Remove(oRow)
        Next
        ' If the removal left no rows, one empty row is put back. This keeps every grid with at
        ' least one row to edit and navigate from.
        If TGrid_A.DGV.RowCount = 0 Then
            TGrid_A.DGV.RowCount = 1
        End If
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        For Each oRow As DataGridViewRow In TGrid_B.DGV.SelectedRows
            TGrid_B.DGV.Rows.Remove(oRow)
        Next
        If TGrid_B.DGV.RowCount = 0 Then
            TGrid_B.DGV.RowCount = 1
        End If
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        For Each oRow As DataGridViewRow In TGrid_C.DGV.SelectedRows
            TGrid_C.DGV.Rows.Remove(oRow)
        Next
        If TGrid_C.DGV.RowCount = 0 Then
            TGrid_C.DGV.RowCount = 1
        End If
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        For Each oRow As DataGridViewRow In TGrid_D.DGV.SelectedRows
            TGrid_D.DGV.Rows.Remove(oRow)
        Next
        If TGrid_D.DGV.RowCount = 0 Then
            TGrid_D.DGV.RowCount = 1
        End If
    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        For Each oRow As DataGridViewRow In TGrid_E.DGV.SelectedRows
            TGrid_E.DGV.Rows.Remove(oRow)
        Next
        If TGrid_E.DGV.RowCount = 0 Then
            TGrid_E.DGV.RowCount = 1
        End If
    End Sub

    Private Sub TGrid_A_Load(sender As Object, e As EventArgs) Handles TGrid_A.Load

    End Sub
End Class
