Imports eyaz.eyazdll4

''' <summary>
''' Yardım: shows the help page of a form (FForm, e.g. "FaturaAl-1") in a window: FForm.html in the help
''' folder, the same folder that YARDIM_CAGIR opens pages from (appSettings "YARDIM", else Yardim beside
''' the program). A page that is not there is said so in the window.
''' </summary>
Public Class Yardim
    Public FForm As String = ""

    Private Sub Yardim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Klasor As String = System.Configuration.ConfigurationManager.AppSettings("YARDIM")
        If String.IsNullOrEmpty(Klasor) Then Klasor = IO.Path.Combine(Application.StartupPath, "Yardim")
        Dim Yol As String = IO.Path.Combine(Klasor, FForm & ".html")
        Me.Text = Sozlukde_Bul("Yardım", L_LISAN) & " : " & FForm
        If IO.File.Exists(Yol) Then
            WebBrowser1.Navigate(New Uri(Yol))
        Else
            WebBrowser1.Visible = False
            Label1.Visible = True
            Label1.Text = Sozlukde_Bul("Yardım sayfası bulunamadı : ", L_LISAN) & FForm
        End If
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class
