' Shows the designs in TBL_TASARIM whose a_turid1 equals TUR and a_turid2 is T-SET, then starts
' DIZAYN.exe for the chosen one. Load fills the list box, so TUR must be set before the form
' loads. Button21 writes ccon.ini before the process starts.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors

Public Class A_GRPYAZDIR
    Public TUR As String = ""
    Public IDD As String = ""

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Dim hTime As Integer
        Dim komut As String = ""
        Dim kodu As Long = 0
        Try
            ' If the selection is missing or won't convert, kodu stays 0 and the next line exits
            ' without launching.
            kodu = ListBox1.SelectedValue
        Catch ex As Exception
        End Try
        If kodu = 0 Then Exit Sub
        ' Double quotes become single quotes before the text is written to ccon.ini.
        komut = eyaz.eyazdll4.B_SQL.Replace(Chr(34), "'")
        FileOpen(1, "ccon.ini", OpenMode.Output)
        WriteLine(1, komut)
        FileClose(1)
        Try
            hTime = Shell("DIZAYN.exe " & eyaz.eyazdll4.SQL_TUR & " " & eyaz.eyazdll4.KUL.KOD & " " & eyaz.eyazdll4.KUL.FIRMA & " " & eyaz.eyazdll4.KUL.tfrm & " " & eyaz.eyazdll4.KUL.tper & " " & kodu & " " & TUR & " " & IDD & " T-SET", AppWinStyle.NormalFocus)
        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
        End Try
        ' The form closes even when Shell fails.
        Dispose()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dispose()
    End Sub
    Private Sub A_GRPYAZDIR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL_Sorgu As String = ""
        Dim sql_tablo As New DataTable
        SQL_Sorgu = ""
        SQL_Sorgu = "SELECT a_id, a_adi"
        SQL_Sorgu &= " FROM TBL_TASARIM"
        ' Single quotes in TUR are doubled so the value stays inside the N'...' literal.
        SQL_Sorgu &= " WHERE a_turid1 = N'" & Replace(TUR, "'", "''") & "'"
        SQL_Sorgu &= " AND a_turid2 = N'T-SET'"
        ' GROUP BY lists each id and name pair only once.
        SQL_Sorgu &= " GROUP BY a_id, a_adi"
        sql_tablo = eyaz.eyazdll4.SQL_TABLO(SQL_Sorgu, "Tas", False, False, False)
        ListBox1.ValueMember = "a_id"
        ListBox1.DisplayMember = "a_adi"
        ListBox1.DataSource = sql_tablo
        Lisan_Yukle("T-SET", Me)
    End Sub
End Class
