Imports eyaz.eyazdll4

''' <summary>Given orders from received ones (SIPARIS_AV): the automatic order takes every listed line (the list selects several), with their VAT.</summary>
Public Class Siparis_Av_Testleri

    <Fact>
    Public Sub Otomatik_siparis_alinan_satirlari_kdv_ile_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Musteri As String = Cari_Ac()
                            Dim S As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
                            S.Show()
                            S.ComboBox2.SelectedValue = 33
                            S.Button3.PerformClick()
                            S.Button10.PerformClick()
                            S.TextBox8.Text = Oturum.Kod("B")
                            S.TextBox19.Text = Musteri
                            S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok_Ac(20, 100))
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 100)
                            S.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(S.XGrid1, 1, "skod", Stok_Ac(10, 50))
                            Hucre_Yaz(S.XGrid1, 1, "sbrmmik", 2)
                            Hucre_Yaz(S.XGrid1, 1, "sbrmfiy", 50)
                            S.Button7.PerformClick()
                            S.Close()

                            Dim Tedarikci As String = Cari_Ac()
                            Dim F As New GALBEREX.SIPARIS_AV
                            F.Show()
                            F.TextBox3.Text = Musteri
                            F.Button2.PerformClick()
                            F.TextBox14.Text = Tedarikci
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox14, New Object() {EventArgs.Empty})
                            F.SimpleButton1.PerformClick()
                            F.Close()

                            ' both lines: 3 x 100 + 20% VAT and 2 x 50 + 10% VAT, VAT 70, total 470 on the order given to the supplier.
                            Dim M = Oturum.Tablo("SELECT m.a_kdvtop, m.a_tuttop FROM " & KUL.tper & "sipmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 34 AND c.a_kod = @KOD", "@KOD", Tedarikci)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(70.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(470.0, NULD(M, 0, "a_tuttop"), 2)
                        End Sub)
    End Sub
End Class
