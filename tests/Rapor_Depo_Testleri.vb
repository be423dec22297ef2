' Sets up one movement of each kind the warehouse reports read: a transfer of 4, a request of 3
' and minimum and maximum limits. It then opens four report forms from rapor_stok's menus through
' Ac and checks the row for the test's stock in each. Ac is generic over LISTE_RAPOR so that every
' report is listed with the same Listele call. It closes both the stock report and the opened
' report and returns only the data table.
Imports eyaz.eyazdll4

''' <summary>The warehouse reports that the stock report (rapor_stok) opens from its menus, each read after the rows it is made of.</summary>
Public Class Rapor_Depo_Testleri
    ''' <summary>
    ''' The menu item opens the report as an MDI child of F_ANA, and Last() takes the newest form of
    ''' type T, so the click must come before the lookup.
    ''' </summary>
    Private Shared Function Ac(Of T As GALBEREX.LISTE_RAPOR)(ByVal Oge As Func(Of GALBEREX.rapor_stok, ToolStripMenuItem)) As DataTable
        Dim S As New GALBEREX.rapor_stok
        S.Show()
        Oge(S).PerformClick()
        S.Close()
        Dim R As T = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of T)().Last()
        Dim DT As DataTable = R.Listele()
        R.Close()
        Return DT
    End Function

    ''' <summary>A transfer of 4 between two new warehouses, a request of 3, and a minimum of 10 / maximum of 20 in the warehouse left at -4.</summary>
    <Fact>
    Public Sub Depo_raporlari_transferi_istegi_ve_eksigi_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cikis As Long = Depo_Trans_Testleri.Depo_Ac(), Giris As Long = Depo_Trans_Testleri.Depo_Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F As New GALBEREX.DEPO_TRANS
                            F.Show()
                            F.Button3.PerformClick()
                            Depo_Trans_Testleri.Sec(F.CDEPO, Cikis)
                            Depo_Trans_Testleri.Sec(F.GDEPO, Giris)
                            Hucre_Yaz(F.XDG2, 0, "skod", Stok)
                            Hucre_Yaz(F.XDG2, 0, "sbrmmik", 4)
                            F.BFis_Kaydet.PerformClick()
                            F.Close()
                            Dim D As GALBEREX.DEPISTEK = Depo_Istek_Testleri.Istek(Stok)
                            D.BFis_Kaydet.PerformClick()
                            D.Close()
                            ' The limits are written straight into stokdeg for the source depot
                            ' only, joined to stok on a_id to reach the row for this stock code.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stokdeg SET a_minstok = 10, a_maxstok = 20 FROM " & KUL.tfrm & "stok S WHERE " & KUL.tfrm & "stokdeg.a_id = S.a_id AND S.a_kod = @K AND a_ambid = @D", "@K", Stok, "@D", Cikis)
                            ' Single() throws unless exactly one report row carries the stock
                            ' code.
                            Dim Satir = Function(DT As DataTable) DT.Select("skod = '" & Stok & "'").Single()
                            Dim T As DataRow = Satir(Ac(Of GALBEREX.Rapor_Depotrans)(Function(S) S.DepoTransferHareketleriToolStripMenuItem))
                            ' The quantity goes through CDbl and ToString so that 4 reads "4"; the
                            ' expected depot names come from VT_BILGI on ambar for each depot id.
                            Assert.Equal({"4", VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Cikis), VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Giris)}, {CDbl(T("a_mik")).ToString, CStr(T("cdepo")), CStr(T("gdepo"))})
                            T = Satir(Ac(Of GALBEREX.Rapor_Depotrans2)(Function(S) S.StokYeterlilikSeviyesiToolStripMenuItem))
                            ' The source depot stands at −4, so it is 10 − (−4) = 14 short of the
                            ' minimum and 20 − (−4) = 24 short of the maximum.
                            Assert.Equal({-4.0, 14.0, 24.0}, {CDbl(T("a_kalan")), CDbl(T("mineksik")), CDbl(T("maxeksik"))})
                            T = Satir(Ac(Of GALBEREX.rapor_stok_har)(Function(S) S.Islem_Goren_Stok))
                            ' The transfer moves 4 out of one depot and into the other: a count of
                            ' 2, with 4 in and 4 out.
                            Assert.Equal({2.0, 4.0, 4.0}, {CDbl(T("sayi")), CDbl(T("giren")), CDbl(T("cikan"))})
                            T = Satir(Ac(Of GALBEREX.rapor_depoistek)(Function(S) S.DepoİstekYönetimRaporlarıToolStripMenuItem))
                            ' Nothing of the request is closed yet, so 3 − 0 = 3 remain.
                            Assert.Equal({3.0, 0.0, 3.0}, {CDbl(T("a_miktar")), CDbl(T("a_kapamik")), CDbl(T("kalan"))})
                        End Sub)
    End Sub
End Class
