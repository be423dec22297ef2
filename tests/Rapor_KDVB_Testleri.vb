Imports eyaz.eyazdll4

''' <summary>The VAT return (rapor_KDVB): a saved return of a period is found again by its year, type and period.</summary>
Public Class Rapor_KDVB_Testleri
    <Fact>
    Public Sub Kaydedilen_beyanname_Bul_ile_geri_gelir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "kdvbeyan WHERE a_yil = 1999")
                            Dim F As New GALBEREX.rapor_KDVB
                            F.Show()
                            F.TextBox3.Text = "1999"
                            F.ComboBox2.SelectedValue = 3
                            F.T1.Text = "Test Mükellef"
                            F.T6.Text = "1000"
                            F.T6_1.Text = "18"
                            F.T7.Text = "180"
                            F.B_KAYIT.PerformClick()
                            F.Close()

                            Dim G As New GALBEREX.rapor_KDVB
                            G.Show()
                            G.TextBox3.Text = "1999"
                            G.ComboBox2.SelectedValue = 3
                            G.B_BUL.PerformClick()
                            Assert.Equal(X_ESKI_KAYIT, G.KKON.Text)
                            Assert.Equal("Test Mükellef", G.T1.Text)
                            Assert.Equal(1000.0, Val(V_SIL(G.T6.Text)))
                            Assert.Equal(180.0, Val(V_SIL(G.T7.Text)))
                            Assert.Equal("18", G.T6_1.Text)
                            G.Button1.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            G.Close()
                        End Sub)
    End Sub
End Class
