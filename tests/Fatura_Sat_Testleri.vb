Imports eyaz.eyazdll4

''' <summary>The sales invoice (FATURA_SAT): a new invoice with a stock line, its totals, the save, reading it back.</summary>
Public Class Fatura_Sat_Testleri

    ''' <summary>Opens the form, picks invoice type TUR, starts a new invoice as a user does and types the customer and the line's stock code.</summary>
    Private Function Yeni_Fatura(ByVal TUR As Integer, ByVal Cari As String, ByVal Stok As String) As GALBEREX.FATURA_SAT
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        F.ComboBox2.SelectedValue = TUR
        F.Button3.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Return F
    End Function

    <Fact>
    Public Sub Satis_faturasi_kalemi_ile_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 100)
                            Dim F = Yeni_Fatura(11, Cari, Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' Toptan (11) prices exclude VAT: 3 x 100 = 300, 10% off = 30, VAT 20% of 270 = 54, total 324.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_kdvtop, m.a_isktop, c.a_kod FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 11 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(324.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(54.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(30.0, NULD(M, 0, "a_isktop"), 2)
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_kdvtut, d.a_isktut, d.a_tutar, s.a_kod FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 11 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(3.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(54.0, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(30.0, NULD(D, 0, "a_isktut"), 2)
                            Assert.Equal(324.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    ''' <summary>Perakende (10) prices include VAT: T_KALEM_HESAPLA takes the VAT out of the price before the discount.</summary>
    <Fact>
    Public Sub Perakende_faturada_fiyat_KDV_dahil_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(10, Cari_Ac(), Stok_Ac(20, 120))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 120)
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            ' 120 with VAT is 100 net: 2 x 100 = 200, 10% off = 20, VAT 20% of 180 = 36, total 216.
                            Assert.Equal(200.0, F.XGrid1.X_NULD(0, "stutar"), 2)
                            Assert.Equal(20.0, F.XGrid1.X_NULD(0, "tut_isk"), 2)
                            Assert.Equal(36.0, F.XGrid1.X_NULD(0, "tut_kdv"), 2)
                            Assert.Equal(216.0, F.XGrid1.X_NULD(0, "tut_top"), 2)
                            Assert.Equal("216.00", F.Label5.Text)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cari_hesabi_olmayan_fatura_kaydedilmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Sorulari_Topla()
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            Dim BNO As String = Oturum.Kod("B")
                            F.TextBox8.Text = BNO
                            F.Button7.PerformClick()
                            Assert.Contains("Cari Hesap Kodu Hatalı", Sorular)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_bno = @BNO", "@BNO", BNO).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
