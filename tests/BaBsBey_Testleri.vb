Imports eyaz.eyazdll4

''' <summary>The BA - BS declaration (BaBsBey), opened from the main menu as a user does.</summary>
Public Class BaBsBey_Testleri
    <Fact>
    Public Sub BS_bildirimi_ay_icin_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem356").PerformClick()
                            Dim B As GALBEREX.BaBsBey = A.MdiChildren.OfType(Of GALBEREX.BaBsBey)().Last()
                            ' the country list ships beside the program, where Bul reads it; under the test runner that is the runner's folder
                            Dim U As String = IO.Path.Combine(Application.StartupPath, "Ulkeler.xml")
                            If Not IO.File.Exists(U) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ulkeler.xml"), U)
                            B.CmbAY.SelectedValue = 7
                            B.Button2.PerformClick()
                            B.TabControl1.SelectedIndex = 1
                            B.SimpleButton3.PerformClick()
                            Dim D As DataTable = Oturum.Tablo("SELECT a_xml FROM " & KUL.tfrm & "BaBsBey WHERE a_yil = @Y AND a_ay = 7 AND a_tur = N'BS'", "@Y", Val(B.Tyil.TText))
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Contains("FORMBS", NULA(D, 0, "a_xml"))
                            B.Close()
                        End Sub)
    End Sub
End Class
