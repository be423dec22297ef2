Imports eyaz.eyazdll4

''' <summary>
''' Buttons of the stock forms that did nothing before: the product tree's print and notes, the price list's
''' barcode labels, the price update screen's cash-register price change.
''' </summary>
Public Class Stok_Olay_Testleri
    ''' <summary>A product tree with one material line, saved through STOK_PAKET and left open.</summary>
    Private Shared Function Agac(ByVal AGAC_KOD As String, ByVal HAM As String) As GALBEREX.STOK_PAKET
        Dim P As New GALBEREX.STOK_PAKET
        P.Show()
        P.Button3.PerformClick()
        P.TextBox7.Text = AGAC_KOD
        P.TextBox19.Text = Belge_Yardim.Stok_Ac(18, 0)
        Olay_Yardim.Birak(P.TextBox19)
        P.DGV3.GridView1.AddNewRow()
        Belge_Yardim.Hucre_Yaz(P.DGV3, 0, "a_skod", HAM)
        Belge_Yardim.Hucre_Yaz(P.DGV3, 0, "a_mik", 2.0)
        P.Button7.PerformClick()
        Return P
    End Function

    <Fact>
    Public Sub Urun_agaci_yazdirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim P As GALBEREX.STOK_PAKET = Agac(Oturum.Kod("A"), HAM)
                            P.Button23.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_uretger01.frx", R.R_DOSYA)
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(HAM, NULA(R.R_VERI, 0, "a_skod"))
                            Assert.Equal(P.TextBox7.Text, NULA(R.R_VERI, 0, "a_kod"))
                            R.Close()
                            P.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Urun_agacina_ek_not_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim P As GALBEREX.STOK_PAKET = Agac(Oturum.Kod("A"), Belge_Yardim.Stok_Ac(18, 10))
                            Dim NOT_ As String = Oturum.Kod("N")
                            Arayuz.Acilinca(Of GALBEREX.EK_NOTLAR)(Sub(N)
                                                                      N.TextBox1.Text = NOT_
                                                                      N.XKAYIT.PerformClick()
                                                                      N.Close()
                                                                  End Sub)
                            P.Button20.PerformClick()
                            Dim ID As Long = Val(P.K_ID.Text)
                            P.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_not FROM " & KUL.tper & "nots WHERE a_tur = 63 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(NOT_, NULA(T, 0, "a_not"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Fiyat_listesi_satirlarinin_barkodu_basilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' the label query reads the card through its warehouse row
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_kalan) SELECT a_id, 1, 0 FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD)
                            Dim F As New GALBEREX.FListe
                            F.Show()
                            F.Button2.PerformClick()
                            F.XGrid1.GridView1.AddNewRow()
                            Belge_Yardim.Hucre_Yaz(F.XGrid1, 0, "SKOD", KOD)
                            F.Button11.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("stok_bar_1.frx", R.R_DOSYA)
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(KOD, NULA(R.R_VERI, 0, "a_kod"))
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Yazar_kasa_fiyat_degisimi_secili_kartlara_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            F.CheckBox1.Checked = True
                            F.TextBox1.Text = KOD
                            F.TextBox2.Text = KOD
                            F.Button1.PerformClick()
                            Assert.Equal(1, F.XGrid1.RowCount)
                            F.XGrid1.GridView1.SetRowCellValue(0, "a_sec", True)
                            F.TabControl1.SelectedTab = F.TabPage4
                            F.ComboBox17.SelectedIndex = 1
                            F.SimpleButton26.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_ykfiydeg FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD)
                            Assert.Equal("H", NULA(T, 0, "a_ykfiydeg"))
                        End Sub)
    End Sub

    ''' <summary>A plan of 10 on tree AGAC, started with Ekle on the list page and saved; its id.</summary>
    Friend Shared Function Plan_Ekle(ByVal U As GALBEREX.URETIM_PLANLAMA, ByVal AGAC As String) As Long
        U.B_EKLE.PerformClick()
        U.TM_KOD.Metin.Text = Oturum.Kod("P")
        U.TB_UAID.Metin.Text = AGAC
        ' the box is left: the entry box tells its form through its text box's Leave
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(U.TB_UAID.Metin, New Object() {EventArgs.Empty})
        U.TN_MIKTAR.TextBox1.Text = "10"
        U.B_KAYDET.PerformClick()
        Return CLng(Val(U.KKON.Tag & ""))
    End Function

    <Fact>
    Public Sub Uretim_plani_tamamlandi_isaretlenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AGAC As String = Oturum.Kod("A")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_kod, a_ack) SELECT 63, COALESCE(MAX(a_id), 0) + 1, @K, @K FROM " & KUL.tper & "uagacmas", "@K", AGAC)
                            Dim U As New GALBEREX.URETIM_PLANLAMA
                            U.Show()
                            Dim ID As Long = Plan_Ekle(U, AGAC)
                            Assert.NotEqual(0L, ID)
                            U.B_TAMAM.PerformClick()
                            ' back on the list, Ekle after the completed plan starts a new record
                            U.B_KAPAT.PerformClick()
                            Dim ID2 As Long = Plan_Ekle(U, AGAC)
                            U.Close()
                            Assert.NotEqual(0L, ID2)
                            Assert.NotEqual(ID, ID2)
                            Dim T As DataTable = Oturum.Tablo("SELECT a_kesin, a_kalan FROM " & KUL.tfrm & "urtplmas WHERE a_id = @ID", "@ID", ID)
                            Assert.Equal(1L, NULN(T, 0, "a_kesin"))
                            Assert.Equal(10.0, NULD(T, 0, "a_kalan"), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Urun_agaci_listeden_secilerek_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("A")
                            Dim P As GALBEREX.STOK_PAKET = Agac(KOD, Belge_Yardim.Stok_Ac(18, 10))
                            P.Button11.PerformClick()
                            Belge_Yardim.Listeden_Sec(KOD)
                            P.Button10.PerformClick()
                            Assert.Equal(KOD, P.TextBox7.Text)
                            Assert.Equal(1, P.DGV3.RowCount)
                            P.Close()
                        End Sub)
    End Sub
End Class
