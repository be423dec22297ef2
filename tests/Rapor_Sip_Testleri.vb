Imports eyaz.eyazdll4

''' <summary>The order report (rapor_sip): the customer code box narrows the list to that customer's orders.</summary>
Public Class Rapor_Sip_Testleri

    Private Shared Sub Siparis_Ac(ByVal Cari As String, ByVal Stok As String)
        Dim S As New GALBEREX.SIPARIS
        S.Show()
        S.ComboBox2.SelectedValue = 33
        S.Button3.PerformClick()
        S.Button10.PerformClick()
        S.TextBox8.Text = Oturum.Kod("B")
        S.TextBox19.Text = Cari
        S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
        Hucre_Yaz(S.XGrid1, 0, "skod", Stok)
        Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 4)
        Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 10)
        S.Button7.PerformClick()
        S.BFis_Kaydet.PerformClick()
        S.Close()
    End Sub

    <Fact>
    Public Sub Cari_kodu_listeyi_o_carinin_siparislerine_suzer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 10)
                            Dim Cari As String = Cari_Ac()
                            Siparis_Ac(Cari, Stok)
                            Siparis_Ac(Cari_Ac(), Stok)
                            Dim F As New GALBEREX.rapor_sip
                            F.Show()
                            F.ComboBox4.Text = Sozlukde_Bul("Alınan Siparişler", L_LISAN)
                            F.TextBox5.Text = Cari
                            Birak(F.TextBox5)
                            F.Button1.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(Cari, NULA(R.R_VERI, 0, "ckod"))
                            F.Close()
                        End Sub)
    End Sub
End Class
