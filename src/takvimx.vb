' Loads the current user's notes from tbl_user_not into Notlar, bolds their dates on the calendar
' and lists the selected day's notes. Saving and deleting both end by calling Notlari_Oku again,
' so the bold days and the list always come from a fresh read.
Imports eyaz.eyazdll4

''' <summary>
''' The user's calendar notes (tbl_user_not): days with notes are bold, the chosen day's notes
''' are listed, and a note can be written to or deleted from that day. Ana opens it when a note
''' falls in the coming days.
''' </summary>
Public Class takvimx
    ''' <summary>
    ''' Holds all of the user's notes, not just one day's. Gunu_Goster filters it in memory, so
    ''' changing the day runs no query.
    ''' </summary>
    Private Notlar As New DataTable

    Private Sub takvimx_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Notlari_Oku()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Notlari_Oku()
        Dim SQL As String = "SELECT a_id, a_tarih, a_not FROM tbl_user_not WHERE a_userid = @USER ORDER BY a_tarih, a_id"
        Try
            Notlar = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@USER", CLng(Val(KUL.KOD)))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            ' After a failed read the table is replaced by an empty one, so the bold days and the
            ' list are cleared rather than left stale.
            Notlar = New DataTable
        End Try
        Dim Gunler As New List(Of Date)
        For Each R As DataRow In Notlar.Rows
            ' Rows with a null date are skipped here and in Gunu_Goster, so such notes never show.
            If Not IsDBNull(R("a_tarih")) Then Gunler.Add(CDate(R("a_tarih")).Date)
        Next
        MonthCalendar1.BoldedDates = Gunler.ToArray
        Gunu_Goster()
    End Sub

    ''' <summary>Lists the notes of the chosen day; each item keeps its a_id in the list's tag.</summary>
    Private Sub Gunu_Goster()
        Dim Gun As Date = MonthCalendar1.SelectionStart.Date
        Dim Idler As New List(Of Long)
        ListBox1.Items.Clear()
        For Each R As DataRow In Notlar.Rows
            If Not IsDBNull(R("a_tarih")) AndAlso CDate(R("a_tarih")).Date = Gun Then
                ListBox1.Items.Add(R("a_not").ToString)
                ' Idler grows in step with the list items, so list index n matches Idler(n).
                ' B_SIL_Click relies on this to find the a_id.
                Idler.Add(CLng(R("a_id")))
            End If
        Next
        ListBox1.Tag = Idler
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        Gunu_Goster()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        Dim SQL As String
        If Trim(TextBox1.Text) = "" Then TextBox1.Focus() : Exit Sub
        SQL = "INSERT INTO tbl_user_not (a_id, a_userid, a_firma, a_tarih, a_not, a_tur, a_tid)"
        ' The new a_id is the largest a_id across all users plus one, or 1 when the table is
        ' empty. For example, a maximum of 41 gives 42.
        SQL &= " SELECT COALESCE(MAX(a_id), 0) + 1, @USER, @FIRMA, @TARIH, @NOT, 0, 0 FROM tbl_user_not"
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@USER", CLng(Val(KUL.KOD)), "@FIRMA", CLng(Val(KUL.FIRMA)),
                                                 "@TARIH", MonthCalendar1.SelectionStart.Date, "@NOT", Trim(TextBox1.Text))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        TextBox1.Text = ""
        Notlari_Oku()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Dim Id As Long = CType(ListBox1.Tag, List(Of Long))(ListBox1.SelectedIndex)
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_user_not WHERE a_id = @ID AND a_userid = @USER", "@ID", Id, "@USER", CLng(Val(KUL.KOD)))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Notlari_Oku()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
