Imports eyaz.eyazdll4

''' <summary>The sales invoice list (FATURA_SAT.Button2): a saved invoice is found by its date and time (a_tarih + a_ctime).</summary>
Public Class Fatura_Sat_Liste_Testleri

    <Fact>
    Public Sub Kaydedilen_fatura_listede_gorunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 100)
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            Dim BNO = Oturum.Kod("B")
                            F.TextBox8.Text = BNO
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 1)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            F.Button7.PerformClick()
                            ' the list of today's invoices, from 00:00 to 23:59
                            F.TbTarih1.Deger_Ata(Date.Today)
                            F.TbTarih2.Deger_Ata(Date.Today)
                            F.TbSaat1.TextBox1.Text = "00:00"
                            F.TbSaat2.TextBox1.Text = "23:59"
                            F.Button2_Click(F.Button2, EventArgs.Empty)
                            Dim T As DataTable = F.DGV1.GridView1.DataSource.Table
                            F.Close()
                            Assert.Equal(1, T.Select("a_bno = '" & BNO & "'").Length)
                        End Sub)
    End Sub
End Class
