' Shows the rows of the fiyatrota table, whose name is prefixed with KUL.tfrm, in a grid ordered
' by a_sira. Saving writes each row's a_statu and a_sira back by a_id and then reloads the grid.
' Load builds the columns, applies the grid design and fills the data, in that order.
Imports eyaz.eyazdll4

Public Class Fiyat_Rora

    ''' <summary>
    ''' Closes the form without writing any grid edits.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Dispose()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim SQL As String = ""
        Dim tablo As New DataTable
        Dim i As Int32 = 0

        ' Each grid row gets its own UPDATE, sent separately through SQL_KOS.
        For i = 0 To XGrid1.RowCount - 1
            SQL = "UPDATE " & KUL.tfrm & "fiyatrota"
            SQL = SQL & " SET "
            ' a_statu is limited to 0 or 1: for example, 2 or -1 is saved as 0, while 0 and 1 pass
            ' through unchanged.
            If (XGrid1.X_NULN(i, "a_statu") > 1) Or (XGrid1.X_NULN(i, "a_statu") < 0) Then
                SQL = SQL & " a_statu = " & 0 & ","
            Else
                SQL = SQL & " a_statu = " & XGrid1.X_NULN(i, "a_statu") & ","
            End If
            SQL = SQL & " a_sira  = " & XGrid1.X_NULN(i, "a_sira") & ""
            SQL = SQL & " WHERE a_id = " & XGrid1.X_NULN(i, "a_id") & ""
            eyaz.eyazdll4.SQL_KOS(SQL, False)
        Next

        ' Reloads the grid so that the rows show in the newly saved a_sira order.
        SQL = ""
        SQL = "SELECT a_id, a_adi, a_statu, a_sira "
        SQL = SQL & " FROM " & KUL.tfrm & "fiyatrota"
        SQL = SQL & " ORDER BY a_sira"
        tablo = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, True, False)
        XGrid1.DataSource = tablo
    End Sub

    Private Sub Fiyat_Rora_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL As String = ""
        Dim tablo As New DataTable
        Dim font As New Font("Arial", 8, FontStyle.Bold)

        ' The column field names match the SELECT fields, and the save loop reads a_statu and
        ' a_sira back from the grid.
        XGrid1.X_Kolon_Ekle("T", 0, "ID No", "a_id", 0, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, font)
        XGrid1.X_Kolon_Ekle("T", 1, "İşlem Adı", "a_adi", 200, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        XGrid1.X_Kolon_Ekle("HM", 2, "Statü", "a_statu", 100, 20, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, font)
        XGrid1.X_Kolon_Ekle("HM", 3, "Sira", "a_sira", 100, 10, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, font)

        XGrid1.X_Tasarim_Yukle()

        SQL = ""
        SQL = "SELECT a_id, a_adi, a_statu, a_sira "
        SQL = SQL & " FROM " & KUL.tfrm & "fiyatrota"
        SQL = SQL & " ORDER BY a_sira"
        tablo = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, True, False)
        XGrid1.DataSource = tablo


        Call Lisan_Yukle("T-SET", Me)

    End Sub

End Class
