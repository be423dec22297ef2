''' <summary>
''' Form that moves to the screen's top-left corner on load, applies language text after its
''' initialiser runs, and disposes itself when B_CIK is clicked.
''' </summary>
Public Class rapor_filtre
    Public r_dosya As String
    Private Sub rapor_filtre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        form_ilkle()
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    Public Sub form_ilkle()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it and frees its controls.
        MyBase.Dispose()
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub


End Class
