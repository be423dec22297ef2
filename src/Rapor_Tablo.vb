' Copies the selected rows of XGrid1 into FIS_ICERIK as code-and-quantity pairs. The user picks
' the code column in ComboBox1, and in ComboBox2 either a fixed quantity of 1 or the column
' holding the quantity; both lists are filled from the grid's columns on load.
Imports eyaz

Public Class Rapor_Tablo
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub
    Private Sub Rapor_Tablo_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim I As Integer = 0
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ' The blank entry leaves the code column unset, which the copy button rejects; the "1"
        ' entry selects a fixed quantity of 1.
        ComboBox1.Items.Add("")
        ComboBox2.Items.Add("1")
        For Each x As DevExpress.XtraGrid.Columns.GridColumn In XGrid1.GridView1.Columns
            ComboBox1.Items.Add(x.FieldName)
            ComboBox2.Items.Add(x.FieldName)
        Next
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim I As Integer = 0
        Dim S As Integer = 0
        ' Clearing first means each click replaces the previous contents rather than appending.
        FIS_ICERIK.Rows.Clear()
        If ComboBox1.Text = "" Then
            MKUTU("Stok Kodu Sütününü Belirtiniz.", "T", "Uyarı") : Exit Sub
        End If
        FARE(Me, 1)
        For I = 0 To XGrid1.RowCount - 1
            If XGrid1.Rows(I).Selected Then
                If ST_KART.BUL(XGrid1.X_NULA(I, ComboBox1.Text)) Then
                    If Val(ComboBox2.Text) = 1 Then
                        FIS_ICERIK.Rows.Add(XGrid1.X_NULA(I, ComboBox1.Text), 1)
                        S = S + 1
                    Else
                        ' Rows with a zero or negative quantity are skipped and not counted in S.
                        If XGrid1.X_NULD(I, ComboBox2.Text) > 0 Then
                            FIS_ICERIK.Rows.Add(XGrid1.X_NULA(I, ComboBox1.Text), XGrid1.X_NULD(I, ComboBox2.Text))
                            S = S + 1
                        End If
                    End If
                End If
            End If
        Next
        FARE(Me, 1)
        MKUTU("Toplam " & S & " adet satır kopyalandı.", "T", "Bilgi")
    End Sub
End Class
