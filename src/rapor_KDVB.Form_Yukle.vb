' On load, initialises the form, moves it to the origin, then calls Lisan_Yukle with it.
Partial Public Class rapor_KDVB
    Inherits Form

    Private Sub rapor_KDVB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        form_ilkle()
        ' Assigned after form_ilkle, so this overrides any position set there.
        Location = New Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
End Class
