Imports eyaz.eyazdll4

' A handler of the order search form that TextBox7's F3 calls, as
' its twin Button12_Click (the publisher lookup), for the author field beside Button13.
Partial Public Class SIPARIS_AV

    ''' <summary>Picks an author (yazar) from the lookup list into TextBox7 and its name into Label10.</summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("YAZAR_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then TextBox7.Text = YAR.KOD : Label10.Text = YAR.ADI
        YAR.Dispose()
        TextBox7.Focus()
    End Sub

End Class
