''' <summary>
''' What a user's keyboard and focus do to a box, for the handlers the forms keep private:
''' a key pressed (KeyDown), Enter typed (KeyPress) and the box left (LostFocus), raised through the control itself.
''' </summary>
Public Module Olay_Yardim
    Private Sub Cagir(ByVal C As Control, ByVal Ad As String, ByVal E As EventArgs)
        GetType(Control).GetMethod(Ad, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, New Object() {E})
    End Sub

    Public Sub Tus(ByVal C As Control, ByVal Tuslar As Keys)
        Cagir(C, "OnKeyDown", New KeyEventArgs(Tuslar))
    End Sub

    Public Sub Enter_Bas(ByVal C As Control)
        Cagir(C, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
    End Sub

    Public Sub Birak(ByVal C As Control)
        Cagir(C, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>A left click on the cell of field Alan in row Satir of the grid, as the mouse gives it.</summary>
    Public Sub Tikla(ByVal G As eyaz.XGrid, ByVal Satir As Integer, ByVal Alan As String)
        Dim D As DataGridView = G.GridView1.GetType().GetField("_izgara", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(G.GridView1)
        Dim K As DataGridViewColumn = D.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag Is G.GridView1.Columns(Alan))
        GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D,
            New Object() {New DataGridViewCellMouseEventArgs(K.Index, Satir, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub
End Module
