Imports eyaz.eyazdll4

''' <summary>The customer card (CARI): saved and found by its code; an opening debt enters the balance; a taken code moves on.</summary>
Public Class CARI_Testleri
    Private Shared Function Kaydet(ByVal F As GALBEREX.CARI, ByVal KOD As String, ByVal AD As String) As DataTable
        F.TextBox1.Text = KOD
        F.TextBox2.Text = AD
        F.B_KAYIT.PerformClick()
        Return Oturum.Tablo("SELECT a_id, a_kod, a_bakiye, a_bbakiye FROM " & KUL.tfrm & "cari WHERE a_adi = @AD", "@AD", AD)
    End Function

    <Fact>
    Public Sub Kart_kaydedilir_ve_koduyla_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Dim T As DataTable = Kaydet(F, KOD, "Deneme Ltd " & KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(KOD, NULA(T, 0, "a_kod"))
                            F.Close()

                            Dim B As New GALBEREX.CARI
                            B.Show()
                            B.TextBox1.Text = KOD
                            B.B_BUL.PerformClick()
                            Assert.Equal("Deneme Ltd " & KOD, B.TextBox2.Text)
                            Assert.Equal(X_ESKI_KAYIT, B.KKON.Text)
                            Assert.Equal(CStr(NULN(T, 0, "a_id")), B.K_ID.Text)
                            B.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Devir_borcu_bakiyeye_girer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.Tsayi1.TextBox1.Text = "150"
                            Dim T As DataTable = Kaydet(F, KOD, "Devirli " & KOD)
                            Assert.Equal(150.0, NULD(T, 0, "a_bbakiye"))
                            Dim ID As Long = CLng(NULN(T, 0, "a_id"))
                            Dim H As DataTable = Oturum.Tablo("SELECT a_mebla, a_gc FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 24", "@ID", ID)
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(150.0, NULD(H, 0, "a_mebla"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Kullanilan_kodla_kaydedilen_kart_siradaki_kodu_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Kaydet(F, KOD, "Ilk " & KOD)
                            F.B_YENI.PerformClick()
                            Dim T As DataTable = Kaydet(F, KOD, "Ikinci " & KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.NotEqual(KOD, NULA(T, 0, "a_kod"))
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
