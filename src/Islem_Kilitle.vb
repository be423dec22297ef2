' Builds a grid of places read from the kasa table, copies each of them into evrak_kesin, and
' shows evrak_kesin's date and approval values. Saving writes every grid row back: a row with a
' date is stored as approved with a_onay 1, and a row without one gets a NULL date and a_onay 0.
' The second button clears only the selected rows the same way. Both buttons reload the grid
' through Yukle afterwards, and the Load handler must define the columns before Yukle binds the
' table.
Imports eyaz.eyazdll4

Public Class Islem_Kilitle

    Private Sub Islem_Kilitle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim GridFontu As New Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "İşlem Yer ID", "a_id", 10, 20, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, GridFontu)
        DGV1.X_Kolon_Ekle("T", 1, "İşlem Yer Adı", "a_adi", 100, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, GridFontu)
        DGV1.X_Kolon_Ekle("TB", 2, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, False, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, GridFontu)
        DGV1.X_Kolon_Ekle("CH", 3, "Onay", "a_onay", 60, 20, "", "", ContentAlignment.MiddleCenter, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, GridFontu)
        DGV1.X_Kolon_Ekle("CH", 4, "Onay", "a_kesin", 60, 20, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, GridFontu)
        ' The query never selects a_kesin, so this expression fills the column and shows it
        ' checked only when a_onay equals 1.
        DGV1.GridView1.Columns("a_kesin").UnboundExpression = "Iif([a_onay]==1, True , False)"
        DGV1.X_Tasarim_Yukle()
        Yukle()
    End Sub

    Private Sub Yukle()
        Dim SQL As String
        Dim TBL As New DataTable
        SQL = ""
        SQL = "SELECT a_id,a_adi"
        SQL += " FROM " & KUL.tfrm & "kasa"
        TBL = SQL_TABLO(SQL, "T", False, False, False)
        ' One evrak_kesin row is inserted per kasa row, on every call to Yukle, including the
        ' reloads after each button.
        For i As Integer = 0 To TBL.Rows.Count - 1
            SQL = ""
            SQL = "INSERT INTO " & KUL.tfrm & "evrak_kesin"
            SQL += " (a_id, a_adi)"
            SQL += " VALUES ("
            SQL += "   " & NULN(TBL, i, "a_id") & ","
            ' Doubling apostrophes keeps a name inside the literal, so Depo'1 is sent as
            ' N'Depo''1'.
            SQL += " N'" & Replace(NULA(TBL, i, "a_adi"), "'", "''") & "'"
            SQL += ")"
            SQL_KOS(SQL, False)
        Next
        SQL = ""
        SQL = "SELECT a_id,a_adi,a_tarih,a_onay"
        SQL += " FROM " & KUL.tfrm & "evrak_kesin"
        TBL = SQL_TABLO(B_SQL, SQL, False, False, True, False)
        ' The grid is bound only after the inserts, so it also shows the rows just added.
        DGV1.DataSource = TBL
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Dispose()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim SQL As String
        For i As Integer = 0 To DGV1.Rows.Count - 1
            ' Any non-empty date text marks the row as approved; the text goes through TTAR.TR2UK
            ' before it is stored.
            If NULA(DGV1, i, "a_tarih") <> "" Then
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "evrak_kesin"
                SQL += " SET "
                SQL += " a_tarih = '" & Replace(TTAR.TR2UK(NULA(DGV1, i, "a_tarih")), "'", "''") + "',"
                SQL += " a_onay = 1,"
                ' Both branches also record the user code and the current date, so every saved row
                ' is stamped, whether it was changed or not.
                SQL += " a_cuser = " & Val(KUL.KOD) & ", "
                SQL += " a_cdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' "
                SQL += " WHERE a_id=" & NULN(DGV1, i, "a_id")
                SQL_KOS(SQL, False)
            Else
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "evrak_kesin"
                SQL += " SET "
                SQL += " a_tarih = NULL,"
                SQL += " a_onay = 0,"
                SQL += " a_cuser = " & Val(KUL.KOD) & ", "
                SQL += " a_cdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' "
                SQL += " WHERE a_id=" & NULN(DGV1, i, "a_id")
                SQL_KOS(SQL, False)
            End If
        Next
        MKUTU("Kayıt Tamamlandı", "T", "Bilgi")
        Yukle()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim SQL As String
        For i As Integer = 0 To DGV1.Rows.Count - 1
            ' Rows that are not selected are left unchanged in the table.
            If DGV1.Rows(i).Selected Then
                SQL = ""
                SQL = "UPDATE " & KUL.tfrm & "evrak_kesin"
                SQL += " SET "
                SQL += " a_tarih = NULL,"
                SQL += " a_onay = 0,"
                SQL += " a_cuser = " & Val(KUL.KOD) & ", "
                SQL += " a_cdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' "
                SQL += " WHERE a_id=" & NULN(DGV1, i, "a_id")
                SQL_KOS(SQL, False)
            End If
        Next
        MKUTU("Kayıt Silindi", "T", "Bilgi")
        ' Reloading replaces the grid with the stored values, so cleared rows now show no date and
        ' an unchecked box.
        Yukle()
    End Sub
End Class
