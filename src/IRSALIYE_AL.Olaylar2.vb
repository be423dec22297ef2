' The list's find button of the purchase waybill: Enter goes to the list, as on the accounting voucher (MUHFIS).
Partial Public Class IRSALIYE_AL

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = ChrW(13) Then DGV1.Focus() : e.Handled = True
    End Sub

End Class
