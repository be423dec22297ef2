' Adds a country through the ULKE definition form and checks its tbl_ULKE row and the emptied code
' box. It then opens the list report and looks for the new name on the report viewer's first page.
' Unlike the other tables in these tests, tbl_ULKE is named without a KUL prefix.
Imports eyaz.eyazdll4

''' <summary>A definition screen (ULKE): a country added there is listed by its list button through the report viewer.</summary>
Public Class ULKE_Testleri
    <Fact>
    Public Sub Eklenen_ulke_listede_gorunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("L")
                            Dim F As New GALBEREX.ULKE
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Ülke " & KOD
                            F.B_KAYIT.PerformClick()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM tbl_ULKE WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            ' After a save, the code box is emptied.
                            Assert.Equal("", F.TextBox1.Text)

                            F.Button1.PerformClick()
                            ' Last picks the most recently opened FR_Goster, which is the one
                            ' Button1 just opened.
                            Dim R As GALBEREX.FR_Goster = Application.OpenForms.OfType(Of GALBEREX.FR_Goster)().Last()
                            Dim Gosterilen As String = R.PreviewControl1.Pages.TabPages(0).Controls(0).Text
                            Assert.Contains("Ülke " & KOD, Gosterilen)
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub
End Class
