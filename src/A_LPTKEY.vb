Imports eyaz.eyazdll4

''' <summary>The LPT port key window that genel keeps as LPT_KEY.</summary>
Public Class A_LPTKEY
    Private Sub A_LPTKEY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Visible = False
    End Sub
End Class
