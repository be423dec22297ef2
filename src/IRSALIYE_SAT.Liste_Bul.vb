' The list's find button of the sales waybill: Enter goes to the list, as on the accounting voucher (MUHFIS).
Partial Public Class IRSALIYE_SAT

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = ChrW(13) Then DGV1.Focus() : e.Handled = True
    End Sub

    ''' <summary>The right button opens the lines' menu (ContextMenu1) where it is pressed, as on the purchase invoice.</summary>
    Private Sub XGrid1_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid1.XGrid_MouseDown
        If e.Button = MouseButtons.Right Then ContextMenu1.Show(CType(XGrid1, Control), New Point(e.X, e.Y))
    End Sub

    ''' <summary>Lines that came from an order (a_sipdur 1) are shown in their own colour, as on the invoices.</summary>
    Private Sub XGrid1_XGrid_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle
        If Val(XGrid1.X_NULA(e.RowHandle, "a_sipdur")) = 1 Then e.Appearance.BackColor = Color.LightYellow
    End Sub

End Class
