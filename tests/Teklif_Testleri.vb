Imports eyaz.eyazdll4

''' <summary>The offer (TEKLIFLER): a given offer (39) with a stock line, saved into Teklifmas / Teklifdet and opened again from the list.</summary>
Public Class Teklif_Testleri

    ''' <summary>An offer state made on its definition screen (TEK_DURUM) as a user does: a new code, Bul, a name, Kaydet.</summary>
    Friend Shared Function Durum_Ac() As String
        Dim Kod As String = Oturum.Kod("D")
        Dim D As New GALBEREX.TEK_DURUM
        D.Show()
        D.TextBox1.Text = Kod
        D.B_BUL.PerformClick()
        D.TextBox2.Text = "Durum " & Kod
        D.B_KAYIT.PerformClick()
        D.Close()
        Return Kod
    End Function

    <Fact>
    Public Sub Verilen_teklif_kalemi_ile_kaydedilir_ve_yeniden_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Durum As String = Durum_Ac()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "Tekdur WHERE a_kod = @KOD", "@KOD", Durum).Rows.Count)
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 40)
                            Dim F As New GALBEREX.TEKLIFLER
                            F.Show()
                            F.ComboBox2.SelectedValue = 39
                            F.Button3.PerformClick()
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 5)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 40)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)

                            ' 5 x 40 = 200, VAT 20% = 40, total 240; the offer has a state.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_durum, c.a_kod FROM " & KUL.tfrm & "Teklifmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 39 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(240.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.NotEqual(0, NULN(M, 0, "a_durum"))
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_tutar, s.a_kod FROM " & KUL.tfrm & "Teklifdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 39 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(5.0, NULD(D, 0, "a_mik"), 2)

                            ' Back to the list, the offer found by its id and opened again.
                            F.Button8.PerformClick()
                            F.TextBox38.Text = ID.ToString
                            F.Button2.PerformClick()
                            F.Button4.PerformClick()
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            Assert.Equal(Cari, F.TextBox19.Text)
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            Assert.Equal(5.0, F.XGrid1.X_NULD(0, "sbrmmik"), 2)
                            F.Button8.PerformClick()
                            F.Close()
                        End Sub)
    End Sub
End Class
