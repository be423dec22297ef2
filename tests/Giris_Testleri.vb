' Drives the login form GIRIS with a typed user and password, then checks the session globals in
' KUL. A correct login passes through firm selection, fills KUL.KOD and the table prefixes, and
' shows F_ANA. A wrong password leaves KUL.KOD empty.
Imports eyaz.eyazdll4

''' <summary>The start: log in with the seed user, pick firm 001, the main window opens.</summary>
Public Class Giris_Testleri
    <Fact>
    Public Sub Kullanici_girer_firma_secer_ana_pencere_acilir()
        Arayuz.Calistir(Sub()
                            Dim G As New GALBEREX.GIRIS
                            G.Show()
                            G.TextBox1.Text = "ADMIN"
                            G.TextBox2.Text = "1234"
                            ' Registered before Button1 is clicked, so the firm-selection form
                            ' that opens during login is answered by picking its first entry.
                            Arayuz.Acilinca(Of GALBEREX.FIRMA_DEG)(Sub(F)
                                                                       F.ListBox1.SelectedIndex = 0
                                                                       F.Button4.PerformClick()
                                                                   End Sub)
                            G.Button1.PerformClick()
                            Assert.Equal("1", KUL.KOD)
                            Assert.Equal("tbl_001_", KUL.tfrm)
                            Assert.Equal("tbl_001_01_", KUL.tper)
                            Assert.True(GALBEREX.genel.F_ANA.Visible)
                            GALBEREX.genel.F_ANA.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Yanlis_sifre_ile_girilmez()
        Arayuz.Calistir(Sub()
                            ' KUL.KOD is cleared first, since an earlier login in the same process
                            ' may have set it and would hide a failed check.
                            KUL.KOD = ""
                            Dim G As New GALBEREX.GIRIS
                            G.Show()
                            G.TextBox1.Text = "ADMIN"
                            G.TextBox2.Text = "yanlis"
                            G.Button1.PerformClick()
                            Assert.Equal("", KUL.KOD)
                            ' A rejected password also empties the password box.
                            Assert.Equal("", G.TextBox2.Text)
                            G.Close()
                        End Sub)
    End Sub
End Class
