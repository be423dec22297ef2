''' <summary>
''' On load, passes itself with "T-SET" to eyaz.eyazdll4.Lisan_Yukle; clicking B_CIK disposes this
''' instance, which ends its use.
''' </summary>
Public Class SORGU_STOK

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub SORGU_STOK_Load(sender As Object, e As EventArgs) Handles Me.Load
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
End Class
