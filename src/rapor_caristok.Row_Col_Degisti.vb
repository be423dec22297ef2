Imports eyaz.eyazdll4

Partial Public Class rapor_caristok

    ''' <summary>
    ''' The count and the quantity and amount totals (Label8, Label9, Label10, as the listing fills them
    ''' for XGrid1) follow the grid last touched (Cagiran), so they tell of the list on screen.
    ''' </summary>
    Private Sub Row_Col_Degisti()
        Dim G() As eyaz.XGrid = {XGrid1, XGrid2, XGrid3, XGrid4, XGrid5}
        If Cagiran < 1 OrElse Cagiran > G.Length Then Exit Sub
        Dim DT As DataTable = TryCast(G(CInt(Cagiran) - 1).DataSource, DataTable)
        If DT Is Nothing Then Exit Sub
        Dim T_Mikt As Double = 0, T_Tut As Double = 0
        For I As Integer = 0 To DT.Rows.Count - 1
            T_Mikt += NULD(DT, I, "T_Miktar") : T_Tut += NULD(DT, I, "T_Tutar")
        Next
        Label8.Text = DT.Rows.Count
        Label9.Text = Format(T_Mikt, "##,###.##") : Label10.Text = Format(T_Tut, "##,###.##")
    End Sub
End Class
