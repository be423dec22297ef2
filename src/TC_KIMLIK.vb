' On load, the form opens an identity-number verification web page in its browser control, then
' calls eyazdll4.Lisan_Yukle.
Imports eyaz

Public Class TC_KIMLIK

    Private Sub TC_KIMLIK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            WebBrowser1.Navigate("https://tckimlik.nvi.gov.tr/Web/VerifyIdentityNumber.aspx")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs even when navigation throws, because that error is only shown in a message
        ' box.
        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

End Class
