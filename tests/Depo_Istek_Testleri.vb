' Drives the depot request form, its suggestion menus and the manager's approval form through
' their buttons, then checks grids, reports and tables. Every test starts from Istek: a new depot
' row and an open request with one line of 3, both depots already chosen. Transferli_Onay takes
' such a request on through saving and approval, so the print and delete tests start from an open
' approval form listing one transfer slip. The request is found again in the approval form by the
' code typed into TextBox7.
Imports eyaz.eyazdll4

''' <summary>
''' The depot request (DEPISTEK): a line's suggested quantity from the requesting depot's minimum level or
''' its outflows, and a purchase order to a chosen customer for what is left of the lines.
''' </summary>
Public Class Depo_Istek_Testleri
    ''' <summary>
    ''' The depot is picked by its name, looked up from its id; FindStringExact returns -1 when no
    ''' item matches, which leaves nothing selected.
    ''' </summary>
    Private Shared Sub Sec(ByVal CB As ComboBox, ByVal Depo As Long)
        CB.SelectedIndex = CB.FindStringExact(VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Depo))
    End Sub

    ''' <summary>A new request from a depot of its own to the user's depot (giriş), with 3 of stock KOD on its line.</summary>
    Friend Shared Function Istek(ByVal KOD As String) As GALBEREX.DEPISTEK
        Dim DKOD As String = Oturum.Kod("D")
        ' a_id is taken as the current maximum plus 1, and the code also serves as the name, so
        ' Sec can find the depot in the list.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "ambar (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "ambar", "@KOD", DKOD)
        Dim D As New GALBEREX.DEPISTEK
        D.Show()
        D.Button3.PerformClick()
        ' The request's code is kept in TextBox7; callers read it back to find the request in the
        ' approval form and in depistmas.
        D.TextBox7.Text = Oturum.Kod("I")
        Sec(D.GG_Combo, KUL.ID_DEPO)
        ' The supplying depot is the one just inserted, found again by its code.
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
                            ' The user's depot holds 1 of the card with a minimum of 5.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_kalan, a_minstok) SELECT a_id, @D, 1, 5 FROM " & KUL.tfrm & "stok WHERE a_kod = @K",
                                "@D", KUL.ID_DEPO, "@K", KOD)
                            Dim D As GALBEREX.DEPISTEK = Istek(KOD)
                            D.MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.PerformClick()
                            ' Suggestion = minimum − remaining = 5 − 1 = 4.
                            Assert.Equal(4.0, D.XGrid2.X_NULD(0, "a_oneri"), 2)
                            D.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cikis_miktarina_gore_oneri_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' An outflow slip of KOD is written and closed first, so there is a
                            ' movement for the outflow suggestion to count.
                            Stok_Islem_Testleri.Cikis_Fisi(KOD).Close()
                            Dim D As GALBEREX.DEPISTEK = Istek(KOD)
                            D.ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.PerformClick()
                            ' The range is today to today, the day of the outflow slip; Button1
                            ' computes the suggestion over it.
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
                            ' Birak runs on the code field after its text is set and before
                            ' SimpleButton3 creates the order.
                            Olay_Yardim.Birak(D.CARI.T_Kod)
                            D.SimpleButton3.PerformClick()
                            D.Close()
                            ' Order lines of type 34 are joined to their master, customer and
                            ' card, so only this customer's line for KOD counts.
                            Dim T As DataTable = Oturum.Tablo("SELECT DET.a_mik FROM " & KUL.tper & "sipdet DET INNER JOIN " & KUL.tper & "sipmas MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id" &
                                " INNER JOIN " & KUL.tfrm & "cari C ON MAS.a_cari_id = C.a_id INNER JOIN " & KUL.tfrm & "stok S ON DET.a_stok_id = S.a_id WHERE MAS.a_tur = 34 AND C.a_kod = @C AND S.a_kod = @S",
                                "@C", CARI, "@S", KOD)
                            Assert.Equal(1, T.Rows.Count)
                            ' The order line carries the request line's full 3.
                            Assert.Equal(3.0, NULD(T, 0, "a_mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A request of 3 of KOD that its user approved, opened in the manager's approval form (DEPISTEK_ONAY),
    ''' approved there and turned into a transfer slip, whose list (DGV2) stays open.
    ''' </summary>
    Private Shared Function Transferli_Onay(ByVal KOD As String) As GALBEREX.DEPISTEK_ONAY
        Dim D As GALBEREX.DEPISTEK = Istek(KOD)
        ' The code is read before the form closes, since the approval form finds the request by
        ' it.
        Dim ISLEM As String = D.TextBox7.Text
        D.BFis_Kaydet.PerformClick()
        D.Close()
        Dim O As New GALBEREX.DEPISTEK_ONAY
        O.Show()
        O.TextBox4.Text = ISLEM
        O.Button2.PerformClick()
        ' A cell of row 0 is made current so the buttons that follow act on the request's single
        ' line.
        O.DGV1.CurrentCell = O.DGV1.Item("a_kod", 0)
        O.Button4.PerformClick()
        O.Button11.PerformClick()
        O.Button3.PerformClick()
        ' The form is returned open because its DGV2 lists the new transfer slip.
        Return O
    End Function

    <Fact>
    Public Sub Istegin_transfer_fisi_yazdirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim O As GALBEREX.DEPISTEK_ONAY = Transferli_Onay(KOD)
                            Assert.Equal(1, O.DGV2.Rows.Count)
                            O.DGV2.CurrentCell = O.DGV2.Item("a_kod", 0)
                            O.Button13.PerformClick()
                            ' The report opens as an MDI child of the main form; Last takes the
                            ' one added most recently.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_depotrans.frx", R.R_DOSYA)
                            ' One report row for the single line, with its card code and the
                            ' quantity 3.
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(KOD, NULA(R.R_VERI, 0, "skod"))
                            Assert.Equal(3.0, NULD(R.R_VERI, 0, "smik"), 2)
                            R.Close()
                            O.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Istegin_transfer_fisi_silinir_istek_yeniden_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim O As GALBEREX.DEPISTEK_ONAY = Transferli_Onay(KOD)
                            ' K_ID holds the request's id as text; Val converts it and the result
                            ' is stored as a Long.
                            Dim IST As Long = Val(O.K_ID.Text)
                            O.DGV2.CurrentCell = O.DGV2.Item("a_kod", 0)
                            Dim FIS As Long = Val(NULA(O.DGV2, 0, "a_id"))
                            O.Button5.PerformClick()
                            Assert.Equal(0, O.DGV2.Rows.Count)
                            O.Close()
                            ' No detail line of the deleted slip remains for the card.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_fatid = @ID AND a_stok_id = (SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K)", "@ID", FIS, "@K", KOD).Rows.Count)
                            ' The request's closed quantity a_kapamik is back to 0, so the request
                            ' is open again.
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "depistdet WHERE a_id = @ID", "@ID", IST), 0, "a_kapamik"), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Toplu_fis_yonetimi_secilen_istekleri_onaylar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim D As GALBEREX.DEPISTEK = Istek(Belge_Yardim.Stok_Ac(18, 10))
                            Dim ISLEM As String = D.TextBox7.Text
                            D.BFis_Kaydet.PerformClick()
                            D.Close()
                            Dim O As New GALBEREX.DEPISTEK_ONAY
                            O.Show()
                            O.TextBox4.Text = ISLEM
                            O.Button2.PerformClick()
                            ' Only the row's selection is set, as SimpleButton2 acts on the
                            ' selected rows.
                            O.DGV1.Rows(0).Selected = True
                            O.SimpleButton2.PerformClick()
                            O.Close()
                            ' The request's master row, found by its code, holds a_yononay 1.
                            Assert.Equal(1L, NULN(Oturum.Tablo("SELECT a_yononay FROM " & KUL.tper & "depistmas WHERE a_kod = @K", "@K", ISLEM), 0, "a_yononay"))
                        End Sub)
    End Sub
End Class
