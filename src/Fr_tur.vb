Imports eyaz.eyazdll4

''' <summary>
''' Report types window. Nothing in the program opens it; Ana builds it only to collect its caption
''' (Ana.Lisan_Cevrimi.vb), so it holds no more than its title and a close button.
''' </summary>
Public Class Fr_tur

    Private Sub Fr_tur_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
