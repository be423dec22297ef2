Imports eyaz.eyazdll4

''' <summary>The sales invoice (FATURA_SAT): a new invoice with a stock line, its totals, the save, reading it back.</summary>
Public Class Fatura_Sat_Testleri

    ''' <summary>Opens the form, picks invoice type TUR, starts a new invoice for a new customer and adds one line.</summary>
    Private Function Yeni_Fatura(ByVal TUR As Integer, ByVal Cari As String, ByVal Stok As String) As GALBEREX.FATURA_SAT
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        F.ComboBox2.SelectedValue = TUR
        F.Button3.PerformClick()
        F.TextBox19.Text = Cari
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Return F
    End Function

    <Fact>
    Public Sub Satis_faturasi_kalemi_ile_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Eski = eyaz.eyazdll4.SORU_Cevaplayici
                            eyaz.eyazdll4.SORU_Cevaplayici = Function(b, mt, t)
                                                                  Console.WriteLine("SORU: " & b & " | " & mt)
                                                                  Return Eski(b, mt, t)
                                                              End Function
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 100)
                            Dim F = Yeni_Fatura(11, Cari, Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Console.WriteLine("DBG ftur=" & F.FTUR.Tag & " kid=" & F.K_ID.Text & " t7=" & F.TextBox7.Text & " t8=" & F.TextBox8.Text & " cari=" & F.TextBox19.Tag & " depo=" & F.TextBox12.Tag & " kkon=" & F.KKON.Text & " rows=" & F.XGrid1.Rows.Count & " sid=" & F.XGrid1.X_NULN(0, "sid") & " top=" & F.XGrid1.X_NULD(0, "tut_top") & " L5=" & F.Label5.Text)
                            F.Close()

                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_kdvtop, m.a_isktop, c.a_kod FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 11 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(324.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(54.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(30.0, NULD(M, 0, "a_isktop"), 2)
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_brmfiy, d.a_kdvtut, d.a_isktut, d.a_tutar, s.a_kod FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 11 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(3.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(54.0, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(30.0, NULD(D, 0, "a_isktut"), 2)
                            Assert.Equal(324.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub
End Class
