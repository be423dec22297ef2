Imports eyaz.eyazdll4

''' <summary>The personnel card (PERSONEL): a new card saved by Kaydet is found again by its code through Bul.</summary>
Public Class PERSONEL_Testleri
    <Fact>
    Public Sub Kart_kaydedilir_ve_koduyla_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As New GALBEREX.PERSONEL
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            Assert.Equal(X_YENI_KAYIT, F.KKON.Text)
                            F.TextBox2.Text = "Personel " & KOD
                            F.TextBox30.Text = "17500"
                            F.RadioButton2.Checked = True
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_id, a_maas, a_saathesapyontem FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(1, T.Rows.Count)

                            Dim B As New GALBEREX.PERSONEL
                            B.Show()
                            B.TextBox1.Text = KOD
                            B.B_BUL.PerformClick()
                            Assert.Equal(X_ESKI_KAYIT, B.KKON.Text)
                            Assert.Equal(CStr(NULN(T, 0, "a_id")), B.K_ID.Text)
                            Assert.Equal("Personel " & KOD, B.TextBox2.Text)
                            Assert.Equal("17500", B.TextBox30.Text)
                            Assert.True(B.RadioButton2.Checked)
                            B.Close()
                        End Sub)
    End Sub
End Class
