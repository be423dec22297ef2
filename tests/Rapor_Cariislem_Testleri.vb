' Saves one sales invoice for a fresh customer, then lists rapor_cariislem over a wide date range,
' once on its first tab and once on TabPage4. After each listing it queries the views okurlar,
' okurlaralan and urunler directly. A third listing with the end date moved to 31.12.2000 must
' leave the customer out of every view. That holds only if the views are rebuilt with the new
' range rather than kept from the earlier listing.
Imports eyaz.eyazdll4

''' <summary>The customer transactions report (rapor_cariislem): each listing drops and creates its views again, and the views built on them stay usable.</summary>
Public Class Rapor_Cariislem_Testleri
    <Fact>
    Public Sub Ikinci_listeleme_gorunumleri_yeniden_kurar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Cari_Ac() ' the report leaves out customer 1, which a new database gives the first card
                            Dim Cari As String = Cari_Ac()
                            Dim S As New GALBEREX.FATURA_SAT
                            S.Show()
                            S.ComboBox2.SelectedValue = 11
                            S.Button3.PerformClick()
                            S.TextBox8.Text = Oturum.Kod("B")
                            S.TextBox19.Text = Cari
                            ' Setting Text in code does not move focus, so the LostFocus handler
                            ' that reacts to the customer code is called by hand.
                            S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok_Ac(20, 100))
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 100)
                            S.Button7.PerformClick()
                            S.BFis_Kaydet.PerformClick()
                            S.Close()
                            Dim F As New GALBEREX.rapor_cariislem
                            F.Show()
                            ' 01.01.2000 to 31.12.2099 takes in today's invoice.
                            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
                            F.B_ARA.PerformClick()
                            ' The listing on TabPage4 uses its own date pair, TbTarih5 and
                            ' TbTarih6, set just as wide.
                            F.TabControl1.SelectedTab = F.TabPage4
                            F.TbTarih5.TextBox1.Text = "01.01.2000" : F.TbTarih6.TextBox1.Text = "31.12.2099"
                            F.Button4.PerformClick()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_kod FROM okurlaralan WHERE a_kod = @KOD", "@KOD", Cari).Rows.Count)
                            Assert.Equal(1, Oturum.Tablo("SELECT a_kod FROM okurlar WHERE a_kod = @KOD", "@KOD", Cari).Rows.Count)
                            F.TabControl1.SelectedTab = F.TabPage1
                            F.TbTarih2.TextBox1.Text = "31.12.2000"
                            F.B_ARA.PerformClick()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_kod FROM okurlar WHERE a_kod = @KOD", "@KOD", Cari).Rows.Count)
                            ' With the narrow range, urunler must be empty as a whole, not just
                            ' free of this customer.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_kod FROM urunler").Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_kod FROM okurlaralan WHERE a_kod = @KOD", "@KOD", Cari).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
