Imports eyaz.eyazdll4

''' <summary>Order (SIPARIS) items joined since: the order's profit, the invoice from an order, the order's customer panel and list picker, the lines menu.</summary>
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

    ''' <summary>An order of 2 x 30 (VAT 10%) on SIPARIS opened as the main menu opens it, saved and approved; the form stays on it.</summary>
    Private Shared Function Onayli_Siparis(ByVal Cari As String) As GALBEREX.SIPARIS
        Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
        F.Show()
        F.ComboBox2.SelectedValue = 33
        F.Button3.PerformClick()
        F.Button10.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
        F.Button7.PerformClick()
        F.BFis_Kaydet.PerformClick()
        Return F
    End Function

    ''' <summary>"Fat/Irs Oluştur" of the "Fatura Oluştur" panel writes the approved order's remaining line as a sales invoice of its customer and closes the line; a closed order gives none.</summary>
    <Fact>
    Public Sub Siparisten_fatura_olusturulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F As GALBEREX.SIPARIS = Onayli_Siparis(Cari)
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("01")
                            F.H_Islem.PerformClick()
                            Assert.True(F.GroupBox9.Visible)
                            F.BT_FatIrs.PerformClick()
                            Assert.False(F.GroupBox9.Visible)
                            Dim SQL As String = "SELECT m.a_tur, m.a_tuttop FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE c.a_kod = @KOD"
                            Dim M = Oturum.Tablo(SQL, "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(11.0, NULN(M, 0, "a_tur"))
                            Assert.Equal(66.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", ID), 0, "a_kapamik"), 2)
                            ' a closed order gives no other
                            F.CHB_Kapat.Checked = True
                            F.H_Islem.PerformClick()
                            F.BT_FatIrs.PerformClick()
                            F.Close()
                            Assert.Contains("Sipariş Otomatik Olarak Kapatılmıştır.", Oturum.Mesajlar)
                            Assert.Equal(1, Oturum.Tablo(SQL, "@KOD", Cari).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The order's customer panel ("Sipariş Cari": Temizle, Siparişten Al, Kapat) gives the name that the waybill made from the
    ''' order ("İrsaliye Oluştur", Vazgeç, "Fat/Irs Oluştur") carries; the list's "..." picks the customer whose orders Bul lists.
    ''' </summary>
    <Fact>
    Public Sub Siparis_carisi_irsaliyeye_yazilir_ve_liste_cariye_gore_suzulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' another customer's order, which the list leaves out
                            Onayli_Siparis(Cari_Ac()).Close()
                            Dim Cari As String = Cari_Ac()
                            Dim F As GALBEREX.SIPARIS = Onayli_Siparis(Cari)
                            F.SimpleButton7.PerformClick()
                            Assert.True(F.GroupBox8.Visible)
                            F.TextBox27.Text = "Eski"
                            F.Button41.PerformClick()
                            Assert.Equal("", F.TextBox27.Text)
                            F.Button42.PerformClick()
                            F.SimpleButton8.PerformClick()
                            Assert.False(F.GroupBox8.Visible)
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("02")
                            F.H_Islem.PerformClick()
                            F.SimpleButton9.PerformClick()
                            Assert.False(F.GroupBox9.Visible)
                            F.H_Islem.PerformClick()
                            F.BT_FatIrs.PerformClick()
                            Dim M = Oturum.Tablo("SELECT m.a_tur, m.a_fcari FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(41.0, NULN(M, 0, "a_tur"))
                            Assert.Equal("Test Cari " & Cari, NULA(M, 0, "a_fcari"))
                            F.Button8.PerformClick()
                            F.ComboBox1.SelectedValue = 33
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y)
                                                                   Y.ComboBox1.SelectedIndex = 0
                                                                   Y.ComboBox4.SelectedIndex = 1
                                                                   Y.TextBox1.Text = Cari
                                                                   Y.XBUL.PerformClick()
                                                                   Y.XSEC.PerformClick()
                                                               End Sub)
                            F.Button1.PerformClick()
                            F.Button2.PerformClick()
                            Assert.Equal(1, F.DGV1.RowCount)
                            Assert.Equal(Cari, F.DGV1.X_NULA(0, "c_kod"))
                            F.Close()
                        End Sub)
    End Sub
End Class
