' Closes the form when its B_CIK button is clicked.
Imports EyazWorks
Imports DevExpress.Utils

Partial Public Class rapor_caristok
    Inherits System.Windows.Forms.Form

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing removes the window and frees its resources.
        Me.Dispose()
    End Sub

End Class
