Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco

    ''' <summary>
    ''' New template, beside select (Button13), delete (Button17) and close (Button14) of the template
    ''' box: leaves the chosen template (MID 0, no name), shows the default lines kept under a_mid 0
    ''' and opens the name box (Button10), whose save (Button15) then creates the template from them.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        MID = 0
        MAD = ""
        goster()
        Button14_Click(sender, e)
        Button10_Click(sender, e)
    End Sub
End Class
