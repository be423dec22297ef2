' Saves two stock cards through the STOK form whose codes share one Oturum.Kod prefix and end in A
' and B. It then asks rapor_stok for the range from A to A. The result is checked twice: the row
' count of the data handed to the newest FR_Goster, and the rendered preview text, which must name
' A and not B.
Imports eyaz.eyazdll4

''' <summary>
''' A stock report (rapor_stok): Raporla with "Stok Yeterlilik" chosen builds the criteria and hands the rows of the chosen
''' code range to FR_Goster, which shows them.
''' </summary>
Public Class Rapor_Stok_Testleri
    <Fact>
    Public Sub Stok_yeterlilik_raporu_secilen_kartlari_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("R")
                            Dim S As New GALBEREX.STOK
                            S.Show()
                            ' The two codes differ only in their last letter, so a range end that
                            ' let one more code through would pick up B.
                            For Each K As String In {KOD & "A", KOD & "B"}
                                S.TextBox1.Text = K
                                S.B_BUL.PerformClick()
                                S.TextBox2.Text = "Rapor Kartı " & K
                                S.ComboBox1.Text = XL_MALZEME
                                S.TextBox3.Text = "ADET"
                                S.B_KAYIT.PerformClick()
                            Next
                            S.Close()

                            Dim F As New GALBEREX.rapor_stok
                            F.Show()
                            F.ComboBox4.Text = Sozlukde_Bul("Stok Yeterlilik", L_LISAN)
                            ' Start and end of the range are the same code, so exactly one card
                            ' falls inside it.
                            F.TextBox2.Text = KOD & "A"
                            F.TextBox3.Text = KOD & "A"
                            F.Button1.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            ' The shown text is read from the first control of the first preview
                            ' page; both text checks depend on PreviewControl1 laying its page out
                            ' that way.
                            Dim Gosterilen As String = R.PreviewControl1.Pages.TabPages(0).Controls(0).Text
                            Assert.Contains(KOD & "A", Gosterilen)
                            Assert.DoesNotContain(KOD & "B", Gosterilen)
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub
End Class
