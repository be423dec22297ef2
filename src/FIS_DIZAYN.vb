''' <summary>
''' Lists records from the fisdizmas table whose a_tur equals TUR, ordered by a_ondeger, in a grid,
''' and reports the outcome through Tag. Tag is "1" after a selection and "0" otherwise, and the
''' form is hidden rather than closed.
''' </summary>
Public Class FIS_DIZAYN
    ''' <summary>
    ''' Set this before the form loads, because the query reads it only once.
    ''' </summary>
    Public TUR As Long = 0
    Private Sub FIS_DIZAYN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql1 As String = ""
        Dim Tablom As New DataTable
        Dim IZG As New eyaz.eyazdll4.IZGARA2 : Dim FONT1 As New Font("Arial", 14, FontStyle.Bold)

        ' Each column binds to the query field of the same name, such as a_kid.
        IZG.Kolon_Ekle(DGV1, "T", 0, "K_Id", "a_kid", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONT1)
        IZG.Kolon_Ekle(DGV1, "T", 1, "K_Tur", "a_tur", 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONT1)
        IZG.Kolon_Ekle(DGV1, "T", 2, "Açıklama", "a_aciklama", 680, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, FONT1)


        DGV1.RowTemplate.Height = 35
        sql1 = "SELECT a_kid, a_tur,  a_aciklama "
        sql1 &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "fisdizmas"
        sql1 &= " WHERE(a_tur = " & TUR & ")"
        sql1 += " ORDER BY a_ondeger"
        Tablom = eyaz.eyazdll4.SQL_TABLO(sql1, "T", False, False, False)
        DGV1.DataSource = Tablom
        ' Starting at "0" means that closing the form by any other route reports no selection.
        Me.Tag = "0"
    End Sub

    Private Sub B_Sec_Click(sender As Object, e As EventArgs) Handles B_Sec.Click
        ' Hiding keeps the grid's current row available to read afterwards.
        Me.Tag = "1" : Me.Visible = False
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.Tag = "0" : Me.Visible = False
    End Sub

    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.DoubleClick
        ' A double-click takes the same path as the select button.
        B_Sec.PerformClick()
    End Sub
End Class
