' Form that hands itself and "T-SET" to eyazdll4.Lisan_Yukle on load; Button2 disposes it.
Imports eyaz
Public Class A_KRIPTO
    Private Sub A_KRIPTO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        eyazdll4.Lisan_Yukle("T-SET", Me)

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Dispose closes and frees the form, so this instance cannot be shown again.
        Me.Dispose()
    End Sub

End Class
