Imports eyaz.eyazdll4

''' <summary>Order (SIPARIS) line-menu items joined since: the order's profit.</summary>
Public Class Siparis_Olay_Testleri

    ''' <summary>"Sipariş Karlılık Durumu" shows the lines' net sale against the stock's purchase price: 2 x 50 sold, bought at 30, profit 40.</summary>
    <Fact>
    Public Sub Siparis_karliligi_gosterilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 30)
                            Dim F As New GALBEREX.SIPARIS
                            F.Show()
                            F.ComboBox2.SelectedValue = 33
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            F.Button7.PerformClick()
                            Dim Kar As String = ""
                            Acilinca(Of GALBEREX.FAT_KAR)(Sub(K)
                                                              Kar = K.Label3.Text
                                                              K.Close()
                                                          End Sub)
                            F.SiparişKarlılıkDurumuToolStripMenuItem.PerformClick()
                            F.Close()
                            Assert.StartsWith("40.00", Kar)
                        End Sub)
    End Sub
End Class
