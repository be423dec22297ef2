' Load adds the five grid columns, sets the range from today to 30 days on and lists the notes.
' Find lists again with the chosen dates, and Delete removes the selected note before listing
' again. Listing and deleting both filter on the signed-in user's KUL.KOD, so another user's notes
' are neither shown nor deleted here.
Imports eyaz.eyazdll4

''' <summary>
''' The work agenda: the signed-in user's notes of the firm (tbl_user_not) between two dates,
''' those that documents left (a_tur, a_tid: the document's type and id) among them, in date
''' order. Ana opens it at start when parameter 040 says so; takvimx writes the notes.
''' </summary>
Public Class Ajanda
    Private Sub Ajanda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim G_Font As New Font("Arial", 8, FontStyle.Bold)
        ' The a_id column must stay in the grid, because B_SIL_Click reads the selected note's id
        ' from it.
        XGrid1.X_Kolon_Ekle("T", 0, "Id", "a_id", 0, 10, "", "", 0, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, G_Font)
        XGrid1.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        XGrid1.X_Kolon_Ekle("T", 2, "Not", "a_not", 450, 2000, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        XGrid1.X_Kolon_Ekle("T", 3, "Belge Türü", "a_tur", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        XGrid1.X_Kolon_Ekle("T", 4, "Belge Id", "a_tid", 80, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, G_Font)
        XGrid1.X_Tasarim_Yukle()
        TbTarih1.Value = Date.Today
        ' BETWEEN includes both ends, so the default range covers 31 days: today and the 30 that
        ' follow.
        TbTarih2.Value = Date.Today.AddDays(30)
        Lisan_Yukle("T-SET", Me)
        Listele()
    End Sub

    Private Sub Listele()
        Dim SQL As String = "SELECT a_id, a_tarih, a_not, a_tur, a_tid FROM tbl_user_not"
        SQL &= " WHERE a_userid = @USER AND a_firma = @FIRMA AND a_tarih BETWEEN @BAS AND @SON ORDER BY a_tarih, a_id"
        Try
            ' Both dates are passed without their time part. Codes go through Val, so a
            ' non-numeric KUL.KOD or KUL.FIRMA becomes 0.
            XGrid1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@USER", CLng(Val(KUL.KOD)), "@FIRMA", CLng(Val(KUL.FIRMA)),
                                                                  "@BAS", TbTarih1.Value.Date, "@SON", TbTarih2.Value.Date)
        Catch ex As Exception
            ' On failure the grid keeps whatever rows it showed before.
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        Listele()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If XGrid1.RowCount = 0 Then Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            ' The user filter means a note belonging to someone else is left in place even if its
            ' id is selected.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_user_not WHERE a_id = @ID AND a_userid = @USER", "@ID", CLng(XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")), "@USER", CLng(Val(KUL.KOD)))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' The list is refreshed whether or not the delete succeeded.
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
