' Runs the asked-product window STOK_SORULAN inside Arayuz.Calistir: with a session open, a new
' customer card and a code from Oturum.Kod are made, the form's fields are filled and Button3 is
' clicked. The saved stoksoru row, joined to cari through a_cid, and the form's own TABLO are then
' each checked for that code.
Imports eyaz.eyazdll4

''' <summary>Asked products (STOK_SORULAN): a product a customer asked for is written and listed.</summary>
Public Class Sorulan_Urun_Testleri
    <Fact>
    Public Sub Sorulan_urun_kaydedilir_ve_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim CARI As String = Belge_Yardim.Cari_Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Dim F As New GALBEREX.STOK_SORULAN
                            F.Show()
                            F.Button2.PerformClick()
                            F.TextBox2.Text = KOD
                            F.TextBox5.Text = "Sorulan " & KOD
                            F.TNsayi1.TextBox1.Text = "2"
                            F.TextBox7.Text = CARI
                            Olay_Yardim.Birak(F.TextBox7)
                            F.Button3.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT S.a_adi, S.a_adet, C.a_kod FROM " & KUL.tfrm & "stoksoru S LEFT JOIN " & KUL.tfrm & "cari C ON S.a_cid = C.a_id WHERE S.a_kod = @K", "@K", KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(2.0, NULD(T, 0, "a_adet"), 2)
                            Assert.Equal(CARI, NULA(T, 0, "a_kod"))
                            ' Both counts of one rest on KOD having no earlier stoksoru row; TABLO
                            ' is filtered by the code because the list can hold other rows as
                            ' well.
                            Assert.Equal(1, F.TABLO.Select("a_kod = '" & KOD & "'").Length)
                            F.Close()
                        End Sub)
    End Sub
End Class
