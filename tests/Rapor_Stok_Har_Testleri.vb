Imports eyaz.eyazdll4

''' <summary>
''' A stock report (rapor_stok): Raporla with "Stok Hareketleri" hands FR_Goster the card's movement rows,
''' here the incoming line of an approved purchase invoice.
''' </summary>
Public Class Rapor_Stok_Har_Testleri
    ''' <summary>An approved purchase invoice (type 17) of 4 of the stock at its card's price.</summary>
    Friend Shared Sub Alis_Faturasi(ByVal KOD As String)
        Dim A As New GALBEREX.FATURA_AL
        A.Show()
        A.ComboBox2.SelectedValue = 17
        A.Button3.PerformClick()
        A.TextBox8.Text = Oturum.Kod("B")
        A.TextBox19.Text = Cari_Ac()
        A.TextBox19_LostFocus(A.TextBox19, EventArgs.Empty)
        Hucre_Yaz(A.XGrid1, 0, "skod", KOD)
        Hucre_Yaz(A.XGrid1, 0, "sbrmmik", 4)
        A.Button7.PerformClick()
        A.BFis_Kaydet.PerformClick()
        A.Close()
    End Sub

    <Fact>
    Public Sub Stok_hareketleri_raporu_kartin_hareketini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Stok_Ac(10, 50)
                            Alis_Faturasi(KOD)

                            Dim F As New GALBEREX.rapor_stok
                            F.Show()
                            F.ComboBox4.Text = Sozlukde_Bul("Stok Hareketleri", L_LISAN)
                            F.TextBox2.Text = KOD
                            F.TextBox3.Text = KOD
                            F.Button1.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(KOD, NULA(R.R_VERI, 0, "a_kod"))
                            Assert.Equal("G", NULA(R.R_VERI, 0, "a_gc"))
                            Assert.Equal(4.0, NULD(R.R_VERI, 0, "a_giren"), 2)
                            Assert.Equal(0.0, NULD(R.R_VERI, 0, "a_cikan"), 2)
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub
End Class
