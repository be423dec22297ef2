Imports eyaz.eyazdll4

''' <summary>
''' The "Satış Kar/Zarar Raporu" of the stock report (rapor_stok): the sold lines of the period, each with the cost that
''' the stored procedure Maliyet gives back in its output parameter (an RPC call through System.Data.SqlClient to the
''' SQL Server stand-in's TDS front).
''' </summary>
Public Class Rapor_Stok_Kar_Testleri
    <Fact>
    Public Sub Satis_kar_zarar_raporu_satilan_stogun_satirini_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 50)
                            ' an approved sales invoice: 2 x 50 net goes out of stock
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            F.Close()

                            Dim R As New GALBEREX.rapor_stok
                            R.Show()
                            R.ComboBox4.Text = Sozlukde_Bul("Satış Kar/Zarar Raporu", L_LISAN)
                            R.ComboBox7.Text = Sozlukde_Bul("Ağırlıklı Ortalama", L_LISAN)
                            R.TbTarih1.TextBox1.Text = Date.Today.ToString("dd.MM.yyyy")
                            R.TbTarih2.TextBox1.Text = Date.Today.ToString("dd.MM.yyyy")
                            R.TextBox2.Text = Stok
                            R.Button1.PerformClick()
                            Dim G As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, G.R_VERI.Rows.Count)
                            Assert.Equal(Stok, NULA(G.R_VERI, 0, "a_kod"))
                            Assert.Equal(2.0, NULD(G.R_VERI, 0, "a_miktar"), 2)
                            Assert.Equal(100.0, NULD(G.R_VERI, 0, "a_tutar"), 2)
                            ' profit is the net amount less the cost that Maliyet gave
                            Assert.Equal(100.0 - NULD(G.R_VERI, 0, "a_maliyet"), NULD(G.R_VERI, 0, "a_kar"), 2)
                            G.Close()
                            R.Close()
                        End Sub)
    End Sub

    ''' <summary>Bought 4 at 50 and sold 2 at 100 (net 200): the cost 100, the profit 100, and the profit 100% of the cost.</summary>
    <Fact>
    Public Sub Satis_kar_zarar_raporu_kar_oranini_satirin_maliyetine_gore_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Rapor_Stok_Har_Testleri.Alis_Faturasi(Stok)
                            Rapor_Satis_Testleri.Satis_Faturasi(Cari_Ac(), Stok)
                            Dim R As New GALBEREX.rapor_stok
                            R.Show()
                            R.ComboBox4.Text = Sozlukde_Bul("Satış Kar/Zarar Raporu", L_LISAN)
                            R.ComboBox7.Text = Sozlukde_Bul("Ağırlıklı Ortalama", L_LISAN)
                            R.TextBox2.Text = Stok
                            R.Button1.PerformClick()
                            Dim G As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal({100.0, 100.0, 100.0}, {NULD(G.R_VERI, 0, "a_maliyet"), NULD(G.R_VERI, 0, "a_kar"), NULD(G.R_VERI, 0, "a_okar")})
                            G.Close()
                            R.Close()
                        End Sub)
    End Sub
End Class
