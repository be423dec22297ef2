Imports eyaz.eyazdll4

''' <summary>The one-line invoice and waybill (FATURA_TEK, IRSALIYE_TEK): the document rows as the document forms keep them.</summary>
Public Class Tek_Belge_Testleri
    ''' <summary>The print design's query: the stock code of each line the invoice's print stages.</summary>
    Private Const Basilan_Stoklar As String = "SELECT s.a_kod AS skod FROM tbl_fatklm d JOIN tbl_001_stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = <#01fisturu#> AND d.a_id = <#02fisnosu#>"

    Private Function Kaydet(ByVal F As GALBEREX.FATURA_TEK, ByVal Tur As Integer, ByVal Cari As String, ByVal Stok As String, ByVal Miktar As Integer) As Long
        F.Show()
        F.ComboBox1.SelectedValue = Tur
        F.TextBox2.Text = Cari
        F.Cari_Bul()
        F.TextBox3.Text = Stok
        F.Stok_Bul()
        F.TextBox4.Text = Miktar.ToString
        Dim ID As Long = F.Kaydet()
        F.Close()
        Return ID
    End Function

    ''' <summary>The invoice: header and line in stkcmas/stkcdet, approved: the customer owes its total, the stock goes out.</summary>
    <Fact>
    Public Sub Tek_urun_faturasi_belge_olarak_yazilir_ve_cariye_islenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 50)
                            Dim ID As Long = Kaydet(New GALBEREX.FATURA_TEK, 11, Cari, Stok, 2)
                            Assert.NotEqual(0L, ID)
                            ' 2 x 50 = 100, VAT 20, total 120.
                            Dim M = Oturum.Tablo("SELECT a_tuttop, a_kesin FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(120.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(1, NULN(M, 0, "a_kesin"))
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_tutar FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 11 AND d.a_id = @ID AND s.a_kod = @KOD", "@ID", ID, "@KOD", Stok)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            Dim C = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(120.0, NULD(C, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(C, 0, "a_bakiyetur"))
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_cikan FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_cikan"), 2)
                        End Sub)
    End Sub

    ''' <summary>Bul of Toplu Fatura (FATURA_TOP) for the customer's waybills of the type (41 unless given).</summary>
    Private Shared Sub Listele(ByVal F As GALBEREX.FATURA_TOP, ByVal Cari As String, Optional ByVal Tur As Integer = 41)
        F.ComboBox1.SelectedValue = Tur
        F.Y_CARI.T_Kod.Tag = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_id")
        F.Button7.PerformClick()
    End Sub

    ''' <summary>Toplu Fatura (FATURA_TOP) of the customer's waybills (41 unless given) into a wholesale invoice, from a document number with a letter prefix; gives it.</summary>
    Private Shared Function Faturala(ByVal F As GALBEREX.FATURA_TOP, ByVal Cari As String, Optional ByVal Tur As Integer = 41) As String
        Listele(F, Cari, Tur)
        Dim BNO As String = Oturum.Kod("B")
        F.TextBox8.Text = BNO
        F.Button2.PerformClick()
        Return BNO
    End Function

    ''' <summary>The waybill: kept in stkcmas, not booked to the customer, its movement line still to be invoiced (a_fattur its own type), so FATURA_TOP offers it.</summary>
    <Fact>
    Public Sub Tek_urun_irsaliyesi_faturalanmak_uzere_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 50)
                            Dim ID As Long = Kaydet(New GALBEREX.IRSALIYE_TEK, 41, Cari, Stok, 3)
                            Assert.NotEqual(0L, ID)
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_tur = 41 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Dim H = Oturum.Tablo("SELECT a_mik, a_fattur, a_fatid FROM " & KUL.tper & "stkhdet WHERE a_gc = 'C' AND a_tur = 41 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(3.0, NULD(H, 0, "a_mik"), 2)
                            Assert.Equal(41, NULN(H, 0, "a_fattur"))
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_bakiye"), 2)
                        End Sub)
    End Sub

    ''' <summary>Invoicing waybills (FATURA_TOP) offers the one-line waybill at its total with VAT, as the waybill form writes its lines: 3 x 100 + 20% = 360.</summary>
    <Fact>
    Public Sub Tek_urun_irsaliyesi_KDV_dahil_faturalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Kaydet(New GALBEREX.IRSALIYE_TEK, 41, Cari, Stok_Ac(20, 100), 3)
                            Dim F As New GALBEREX.FATURA_TOP
                            F.Show()
                            Listele(F, Cari)
                            Dim T As DataTable = F.DGV1.DataSource
                            F.Close()
                            Assert.Equal(360.0, NULD(T, 0, "t_tuttop"), 2)
                        End Sub)
    End Sub

    ''' <summary>Toplu Fatura of the menu invoices the customer's waybill: one wholesale invoice (11) at its total, owed by the customer, the waybill's line marked with it.</summary>
    <Fact>
    Public Sub Tek_urun_irsaliyesi_toplu_faturalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_fadres1 = N'Birinci Satır', a_fadres2 = N'İkinci Satır' WHERE a_kod = @KOD", "@KOD", Cari)
                            Dim ID As Long = Kaydet(New GALBEREX.IRSALIYE_TEK, 41, Cari, Stok_Ac(20, 100), 3)
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem148").PerformClick()
                            Dim F As GALBEREX.FATURA_TOP = A.MdiChildren.OfType(Of GALBEREX.FATURA_TOP)().Last()
                            Dim BNO As String = Faturala(F, Cari)
                            F.Close()
                            Dim M = Oturum.Tablo("SELECT a_id, a_tuttop, a_fadres2 FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_bno = @BNO", "@BNO", BNO)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(360.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal("İkinci Satır", NULA(M, 0, "a_fadres2"))
                            Dim H = Oturum.Tablo("SELECT a_fattur, a_fatid FROM " & KUL.tper & "stkhdet WHERE a_tur = 41 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(11, NULN(H, 0, "a_fattur"))
                            Assert.Equal(NULN(M, 0, "a_id"), NULN(H, 0, "a_fatid"))
                            Assert.Equal(360.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_bakiye"), 2)
                        End Sub)
    End Sub

    ''' <summary>Invoicing the selected waybills (FATURA_TOP, Button1) takes only their lines within the date range: a waybill of today with the range moved to last year makes no invoice and stays to be invoiced.</summary>
    <Fact>
    Public Sub Secilen_irsaliyenin_tarih_disindaki_satirlari_faturalanmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim ID As Long = Kaydet(New GALBEREX.IRSALIYE_TEK, 41, Cari, Stok_Ac(20, 100), 3)
                            Dim F As New GALBEREX.FATURA_TOP
                            F.Show()
                            Listele(F, Cari)
                            F.DGV2.Rows(0).Selected = True
                            F.TbTarih1.TextBox1.Text = Date.Today.AddYears(-1).ToShortDateString
                            F.TbTarih2.TextBox1.Text = Date.Today.AddYears(-1).ToShortDateString
                            Dim BNO As String = Oturum.Kod("B")
                            F.TextBox8.Text = BNO
                            F.Button1.PerformClick()
                            F.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_bno = @BNO", "@BNO", BNO).Rows.Count)
                            Assert.Equal(41, NULN(Oturum.Tablo("SELECT a_fattur FROM " & KUL.tper & "stkhdet WHERE a_tur = 41 AND a_id = @ID", "@ID", ID), 0, "a_fattur"))
                        End Sub)
    End Sub

    ''' <summary>The waybill form (IRSALIYE_SAT) opens the one-line waybill with its line: a plain line has no parent line (a_refsira NULL).</summary>
    <Fact>
    Public Sub Tek_urun_irsaliyesi_irsaliye_formunda_satiriyla_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ID As Long = Kaydet(New GALBEREX.IRSALIYE_TEK, 41, Cari_Ac(), Stok_Ac(20, 100), 3)
                            Dim F As New GALBEREX.IRSALIYE_SAT
                            F.Show()
                            F.stok_fisi(41, ID)
                            Assert.Equal(1, F.XGrid1.GridView1.RowCount)
                            Assert.Equal(360.0, F.XGrid1.X_NULD(0, "tut_top"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Printing the invoice made from a two-line waybill (FATURA_TOP, Yazdır) through a design on the print's staged lines prints each waybill line once.</summary>
    <Fact>
    Public Sub Iki_satirli_irsaliyenin_faturasi_satirlari_bir_kez_basar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KID As Long = Fatura_Sat_Olay_Testleri.Matbu_Tasarla(11, Basilan_Stoklar, "Text", "skod")
                            Dim Cari As String = Cari_Ac(), Stoklar As String() = {Stok_Ac(20, 50), Stok_Ac(20, 50)}
                            Dim I As New GALBEREX.IRSALIYE_SAT
                            I.Show()
                            I.ComboBox2.SelectedValue = 41
                            I.Button3.PerformClick()
                            I.TextBox8.Text = Oturum.Kod("B")
                            I.TextBox19.Text = Cari
                            I.TextBox19_LostFocus(I.TextBox19, EventArgs.Empty)
                            For S As Integer = 0 To 1
                                If S > 0 Then I.XGrid1.GridView1.AddNewRow()
                                Hucre_Yaz(I.XGrid1, S, "skod", Stoklar(S))
                                Hucre_Yaz(I.XGrid1, S, "sbrmmik", 1)
                            Next
                            I.Button7.PerformClick()
                            I.BFis_Kaydet.PerformClick()
                            I.Close()
                            Dim F As New GALBEREX.FATURA_TOP
                            F.Show()
                            Dim BNO As String = Faturala(F, Cari)
                            F.TextBox4.Text = BNO : F.TextBox3.Text = BNO
                            Dim Baski As String = Fatura_Sat_Olay_Testleri.Yaziciya_Bas(KID, Stoklar(1), AddressOf F.Button5.PerformClick)
                            F.Close()
                            For Each S As String In Stoklar
                                Assert.Equal(S & " 1", S & " " & (Baski.Split({S}, StringSplitOptions.None).Length - 1))
                            Next
                        End Sub)
    End Sub

    ''' <summary>Toplu Fatura of consignment waybills (42, into wholesale invoices 11), then Yazdır over the numbers it gave, prints the invoice.</summary>
    <Fact>
    Public Sub Konsinye_irsaliyesinin_faturasi_toplu_basilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KID As Long = Fatura_Sat_Olay_Testleri.Matbu_Tasarla(11, Basilan_Stoklar, "Text", "skod")
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(20, 50)
                            Kaydet(New GALBEREX.IRSALIYE_TEK, 42, Cari, Stok, 1)
                            Dim F As New GALBEREX.FATURA_TOP
                            F.Show()
                            Faturala(F, Cari, 42)
                            Assert.Contains(Stok, Fatura_Sat_Olay_Testleri.Yaziciya_Bas(KID, Stok, AddressOf F.Button5.PerformClick))
                            F.Close()
                        End Sub)
    End Sub
End Class
