Imports eyaz.eyazdll4

''' <summary>The personnel card (PERSONEL): a new card saved by Kaydet is found again by its code through Bul.</summary>
Public Class PERSONEL_Testleri
    <Fact>
    Public Sub Kart_kaydedilir_ve_koduyla_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As New GALBEREX.PERSONEL
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            Assert.Equal(X_YENI_KAYIT, F.KKON.Text)
                            F.TextBox2.Text = "Personel " & KOD
                            F.TextBox30.Text = "17500"
                            F.RadioButton2.Checked = True
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_id, a_maas, a_saathesapyontem FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(1, T.Rows.Count)

                            Dim B As New GALBEREX.PERSONEL
                            B.Show()
                            B.TextBox1.Text = KOD
                            B.B_BUL.PerformClick()
                            Assert.Equal(X_ESKI_KAYIT, B.KKON.Text)
                            Assert.Equal(CStr(NULN(T, 0, "a_id")), B.K_ID.Text)
                            Assert.Equal("Personel " & KOD, B.TextBox2.Text)
                            Assert.Equal("17500", B.TextBox30.Text)
                            Assert.True(B.RadioButton2.Checked)
                            B.Close()
                        End Sub)
    End Sub

    ''' <summary>Each box the card saves into and reads from has its caption on its row, and its page a name.</summary>
    <Fact>
    Public Sub Kartin_kaydettigi_her_kutunun_basligi_var()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.PERSONEL
                            F.Show()
                            For Each K As Control In New Control() {F.TextBox1, F.TextBox2, F.CB_IS_SUBE, F.TextBox14, F.TextBox34, F.ComboBox6, F.ComboBox5,
                                    F.ComboBox4, F.ComboBox3, F.TextBox9, F.TextBox8, F.TextBox7, F.TextBox6, F.TextBox5, F.TextBox4, F.ComboBox1,
                                    F.TextBox30, F.TbTarih1, F.TbTarih2, F.txtEkUcret, F.txtSaatUcret, F.txtGunlukMesaiSaat, F.txtFazlaMesaiUcret,
                                    F.TbGirTar, F.TbSaat1, F.TbSaat2, F.TM_ACK, F.TB_BasTarih, F.TB_BitTarih, F.TNsayi1, F.ComboBox8, F.ComboBox9}
                                Dim Kutu As Control = K
                                Assert.True(Kutu.Parent.Controls.OfType(Of Label).Any(Function(L) L.Text <> "" AndAlso L.Left < Kutu.Left AndAlso Math.Abs(L.Top - Kutu.Top) <= 4), Kutu.Name)
                                Dim Sayfa As Control = Kutu.Parent
                                While Sayfa IsNot Nothing AndAlso Not TypeOf Sayfa Is TabPage
                                    Sayfa = Sayfa.Parent
                                End While
                                If Sayfa IsNot Nothing Then Assert.DoesNotContain("Sayfa", Sayfa.Text)
                            Next
                            F.Close()
                        End Sub)
    End Sub
End Class
