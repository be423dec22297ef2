Imports eyaz.eyazdll4

''' <summary>
''' The depot request (DEPISTEK): a line's suggested quantity from the requesting depot's minimum level or
''' its outflows, and a purchase order to a chosen customer for what is left of the lines.
''' </summary>
Public Class Depo_Istek_Testleri
    Private Shared Sub Sec(ByVal CB As ComboBox, ByVal Depo As Long)
        CB.SelectedIndex = CB.FindStringExact(VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Depo))
    End Sub

    ''' <summary>A new request from a depot of its own to the user's depot (giriş), with 3 of stock KOD on its line.</summary>
    Private Shared Function Istek(ByVal KOD As String) As GALBEREX.DEPISTEK
        Dim DKOD As String = Oturum.Kod("D")
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "ambar (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "ambar", "@KOD", DKOD)
        Dim D As New GALBEREX.DEPISTEK
        D.Show()
        D.Button3.PerformClick()
        D.TextBox7.Text = Oturum.Kod("I")
        Sec(D.GG_Combo, KUL.ID_DEPO)
        Sec(D.CC_Combo, NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "ambar WHERE a_kod = @K", "@K", DKOD), 0, "a_id"))
        Belge_Yardim.Hucre_Yaz(D.XGrid2, 0, "a_miktar", 3.0)
        Belge_Yardim.Hucre_Yaz(D.XGrid2, 0, "a_kod", KOD)
        Return D
    End Function

    <Fact>
    Public Sub Minimum_stok_seviyesine_gore_oneri_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_kalan, a_minstok) SELECT a_id, @D, 1, 5 FROM " & KUL.tfrm & "stok WHERE a_kod = @K",
                                "@D", KUL.ID_DEPO, "@K", KOD)
                            Dim D As GALBEREX.DEPISTEK = Istek(KOD)
                            D.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.PerformClick()
                            Assert.Equal(4.0, D.XGrid2.X_NULD(0, "a_oneri"), 2)
                            D.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cikis_miktarina_gore_oneri_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Stok_Islem_Testleri.Cikis_Fisi(KOD).Close()
                            Dim D As GALBEREX.DEPISTEK = Istek(KOD)
                            D.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.PerformClick()
                            D.TbTarih5.TextBox1.Text = Date.Today.ToString("dd.MM.yyyy")
                            D.TbTarih6.TextBox1.Text = Date.Today.ToString("dd.MM.yyyy")
                            D.Button1.PerformClick()
                            Assert.Equal(3.0, D.XGrid2.X_NULD(0, "a_oneri"), 2)
                            D.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Secilen_cariye_verilen_siparis_olusturur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim CARI As String = Belge_Yardim.Cari_Ac()
                            Dim D As GALBEREX.DEPISTEK = Istek(KOD)
                            D.VerilenSiparişOluşturToolStripMenuItem.PerformClick()
                            D.CARI.T_Kod.Text = CARI
                            Olay_Yardim.Birak(D.CARI.T_Kod)
                            D.SimpleButton3.PerformClick()
                            D.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT DET.a_mik FROM " & KUL.tper & "sipdet DET INNER JOIN " & KUL.tper & "sipmas MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id" &
                                " INNER JOIN " & KUL.tfrm & "cari C ON MAS.a_cari_id = C.a_id INNER JOIN " & KUL.tfrm & "stok S ON DET.a_stok_id = S.a_id WHERE MAS.a_tur = 34 AND C.a_kod = @C AND S.a_kod = @S",
                                "@C", CARI, "@S", KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(3.0, NULD(T, 0, "a_mik"), 2)
                        End Sub)
    End Sub
End Class
