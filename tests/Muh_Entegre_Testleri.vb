' These tests drive the accounting integration form (MUH_ENTEGRE) against documents they create
' themselves. Hesap_Ac makes a fresh chart account and Hesap_Id turns its code into an id.
' Kdv_Sablonu resets the first template to a single VAT row. Listele opens the form on one tab,
' lists, and ticks one document. Fatura_Fisi and Fis_Satirlari read back the voucher link and the
' voucher's netted lines. A typical test opens accounts, sets up the template, saves a document on
' its own form, lists and posts it with B_KAYIT, compares the lines with worked amounts, then
' cancels and checks that the link is 0 and the lines are gone.
Imports eyaz.eyazdll4

''' <summary>The accounting integration (MUH_ENTEGRE): a listed document opens in its own window; documents post into balanced vouchers and are taken back.</summary>
Public Class Muh_Entegre_Testleri
    ''' <summary>
    ''' A kind-29 cash voucher for a new customer, listed on the tab shown in XGrid3, opens in a
    ''' KASA_ISLEM window in existing-record mode through TSM_Kaynak.
    ''' </summary>
    <Fact>
    Public Sub Listelenen_kasa_fisi_kaynak_belgede_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("M")
                            Oturum.Cari_Ac(KOD)
                            Dim K As New GALBEREX.KASA_ISLEM
                            K.Show()
                            K.ComboBox4.SelectedValue = 29L
                            K.TextBox6.Text = KOD
                            K.Button10.PerformClick()
                            K.TextBox1.Text = "33"
                            K.Button9.PerformClick()
                            K.Close()
                            ' Joining on the customer code made in this test and on kind 29 picks
                            ' out the voucher just saved.
                            Dim ID As Long = NULN(Oturum.Tablo("SELECT N.a_id FROM " & KUL.tper & "nakitgc N INNER JOIN " & KUL.tfrm & "cari C ON N.a_cari_id = C.a_id WHERE C.a_kod = @KOD AND N.a_tur = 29", "@KOD", KOD), 0, "a_id")

                            Dim F As New GALBEREX.MUH_ENTEGRE
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            ' Index 2 selects the tab whose grid is XGrid3; Listele uses the same
                            ' mapping, where index n gives XGrid(n+1).
                            F.ComboBox6.SelectedIndex = 2
                            ' The wide date range takes in the voucher whatever its date.
                            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
                            F.ComboBox3.SelectedValue = 0
                            F.SimpleButton1.PerformClick()
                            Dim T As DataTable = F.XGrid3.DataSource
                            ' If the voucher is not listed, Select returns an empty array and
                            ' indexing it throws, which fails the test.
                            Dim S As Integer = T.Rows.IndexOf(T.Select("a_tur = 29 AND a_id = " & ID)(0))
                            F.XGrid3.GridView1.FocusedRowHandle = S
                            ' The grid's focused row and X_Secili_Satir are both set to S so that
                            ' the source command acts on the voucher's row.
                            F.XGrid3.X_Secili_Satir = S
                            F.TSM_Kaynak.PerformClick()
                            ' K was shown without an MDI parent and is already closed, so the
                            ' newest KASA_ISLEM child is the window TSM_Kaynak opened.
                            Dim A As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
                            Assert.Equal(X_ESKI_KAYIT, A.KKON.Text)
                            Assert.Equal(KOD, A.TextBox6.Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A template made in MUH_ENT (Kopyala under a new name) keeps the accounts typed on its pages: the purchase and sales
    ''' maturity difference accounts and the expense voucher's customer account read back when it is chosen again.
    ''' </summary>
    <Fact>
    Public Sub Sablon_sayfalarinin_hesaplari_saklanir_ve_geri_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Ac clicks the menu item each time and returns the newest MUH_ENT
                            ' child, so a second call gets a fresh form.
                            Dim Ac = Function() As GALBEREX.MUH_ENT
                                         Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                                         A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem152").PerformClick()
                                         Return A.MdiChildren.OfType(Of GALBEREX.MUH_ENT)().Last()
                                     End Function
                            Dim F As GALBEREX.MUH_ENT = Ac()
                            ' The test relies on Oturum.Kod returning a new code on each call, so
                            ' the template name does not clash with earlier ones.
                            Dim Adi As String = "Şablon " & Oturum.Kod("")
                            F.SimpleButton1.PerformClick()
                            F.TextBox85.Text = Adi
                            F.SimpleButton2.PerformClick()
                            ' FindStringExact returns -1 when the name is missing; that clears the
                            ' selection, and the values read back later would not match.
                            F.ComboBox1.SelectedIndex = F.ComboBox1.FindStringExact(Adi)
                            Dim Kutular = {F.TextBox4, F.TextBox8, F.TextBox102}
                            ' One new account is opened per box, and Kodlar keeps the same order
                            ' as Kutular, so the final array comparison lines up.
                            Dim Kodlar = Kutular.Select(Function(T) Hesap_Ac()).ToArray
                            For I As Integer = 0 To Kutular.Length - 1
                                Kutular(I).Text = Kodlar(I)
                            Next
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' A second form is opened so that the accounts are read back from
                            ' storage, not from controls still holding the typed text.
                            Dim G As GALBEREX.MUH_ENT = Ac()
                            G.ComboBox1.SelectedIndex = G.ComboBox1.FindStringExact(Adi)
                            Assert.Equal(Kodlar, {G.TextBox4.Text, G.TextBox8.Text, G.TextBox102.Text})
                            G.Close()
                        End Sub)
    End Sub

    ''' <summary>A sub-account of the chart (muhpln) that vouchers take.</summary>
    Private Function Hesap_Ac() As String
        Dim Kod As String = "E." & Oturum.Kod("")
        ' The id is MAX(a_id) + 1 computed inside the same INSERT; on an empty chart COALESCE
        ' makes it 1. The code is stored as the name as well.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhpln (a_id, a_kod, a_adi, a_tur, a_calis) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, N'T', N'E' FROM " & KUL.tfrm & "muhpln", "@KOD", Kod)
        Return Kod
    End Function

    Private Function Hesap_Id(ByVal Kod As String) As Long
        ' Vouchers and customers refer to muhpln rows by id, while stock cards are given account
        ' codes, so tests use this lookup only where an id is stored.
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_id"))
    End Function

    ''' <summary>The template the form takes first gets only a VAT row: rate Oran on account Kod, for sales and purchases alike.</summary>
    Private Sub Kdv_Sablonu(ByVal Oran As Double, ByVal Kod As String)
        ' A template called Genel is added only when none exists, so the next query always finds
        ' one.
        If Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "muhentsabl").Rows.Count = 0 Then Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhentsabl (a_adi) VALUES (N'Genel')")
        ' This takes the template first by name, which the summary says is the one the form takes
        ' first.
        Dim S As Long = CLng(NULN(Oturum.Tablo("SELECT TOP 1 a_id FROM " & KUL.tfrm & "muhentsabl ORDER BY a_adi"), 0, "a_id"))
        For Each T As String In {"fatura", "stokfis", "cari", "smm"}
            ' The template's rows are cleared from all four tables, so accounts left by earlier
            ' runs cannot take part in the posting.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_me_" & T & " WHERE a_sabid = @S", "@S", S)
        Next
        ' Form id 1 gets the same rate and account in both column pairs, so sales and purchases
        ' post VAT alike.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_me_fatura (a_fid, a_sabid, a_hkdv1, a_hkdv1h, a_ikdv1, a_ikdv1h) VALUES (1, @S, @O, @K, @O, @K)", "@S", S, "@O", Oran, "@K", Kod)
    End Sub

    ''' <summary>The voucher's lines as account code and debit minus credit.</summary>
    Private Function Fis_Satirlari(ByVal Tur As Long, ByVal Id As Long) As Dictionary(Of String, Double)
        ' Lines are netted per account as debit minus credit, and muhpln ids are turned back into
        ' codes. A 324 debit gives 324 and a 300 credit gives -300; several lines on one account
        ' are summed.
        Dim D = Oturum.Tablo("SELECT p.a_kod, SUM(d.a_borc - d.a_alacak) AS t FROM " & KUL.tper & "muhdet d JOIN " & KUL.tfrm & "muhpln p ON p.a_id = d.a_kod WHERE d.a_tur = @T AND d.a_id = @I GROUP BY p.a_kod", "@T", Tur, "@I", Id)
        ' Rounding to 2 places keeps assertions free of floating-point noise. GROUP BY keeps keys
        ' unique for ToDictionary, and a deleted voucher gives an empty dictionary, which the
        ' cancel checks rely on.
        Return D.Rows.Cast(Of DataRow).ToDictionary(Function(R) CStr(R("a_kod")), Function(R) Math.Round(CDbl(R("t")), 2))
    End Function

    ''' <summary>Lists kind Sira on a new form (or F again), ticks the document (when Id is given) and gives the form.</summary>
    Private Function Listele(ByVal Sira As Integer, ByVal Tur As Long, ByVal Id As Long, Optional ByVal F As GALBEREX.MUH_ENTEGRE = Nothing) As GALBEREX.MUH_ENTEGRE
        ' Only a new form gets its tab, dates and ComboBox3 set; a form passed back in is listed
        ' again with the settings it already has.
        If F Is Nothing Then
            F = New GALBEREX.MUH_ENTEGRE
            F.MdiParent = GALBEREX.genel.F_ANA
            F.Show()
            F.ComboBox6.SelectedIndex = Sira
            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
            F.ComboBox3.SelectedValue = 0
        End If
        F.SimpleButton1.PerformClick()
        ' Sira indexes fourteen grids, 0 giving XGrid1 and 13 giving XGrid14; any other value
        ' throws.
        Dim G As eyaz.XGrid = {F.XGrid1, F.XGrid2, F.XGrid3, F.XGrid4, F.XGrid5, F.XGrid6, F.XGrid7, F.XGrid8, F.XGrid9, F.XGrid10, F.XGrid11, F.XGrid12, F.XGrid13, F.XGrid14}(Sira)
        Dim T As DataTable = G.DataSource
        ' With an Id of 0, nothing is ticked. Otherwise the tick goes through the grid view rather
        ' than the DataTable, and Select(...)(0) throws if the document is not listed.
        If Id <> 0 Then G.GridView1.SetRowCellValue(T.Rows.IndexOf(T.Select("a_tur = " & Tur & " AND a_id = " & Id)(0)), "a_sec", True)
        Return F
    End Function

    Private Function Fatura_Fisi(ByVal Tur As Long, ByVal Id As Long) As DataTable
        ' mf_tur and mf_id are the kind and id of the voucher the invoice is linked to; both read
        ' 0 once the posting is cancelled.
        Return Oturum.Tablo("SELECT mf_tur, mf_id FROM " & KUL.tper & "stkhmas WHERE a_tur = @T AND a_id = @I", "@T", Tur, "@I", Id)
    End Function

    ''' <summary>The invoice's own "Faturayı Muhasebeleştir" posts it: customer 324 debit, sales 300 and VAT 54 credit, discount 30 debit; cancelled from the list it is unmarked and its voucher gone.</summary>
    <Fact>
    Public Sub Satis_faturasi_kendi_menusunden_muhasebelesir_ve_iptal_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The four accounts are for the customer, sales, the discount and VAT.
                            Dim HC As String = Hesap_Ac(), HS As String = Hesap_Ac(), HI As String = Hesap_Ac(), HK As String = Hesap_Ac()
                            Kdv_Sablonu(20, HK)
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(20, 100)
                            ' The customer refers to the account by id in a_hpid, while the stock
                            ' card's sales and discount fields below take account codes.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_hpid = @H WHERE a_kod = @K", "@H", Hesap_Id(HC), "@K", Cari)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_msatis = @S, a_msatis_indirim = @I WHERE a_kod = @K", "@S", HS, "@I", HI, "@K", Stok)
                            Dim F As New GALBEREX.FATURA_SAT
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            ' The LostFocus handler is called directly because no real focus
                            ' change happens in the test.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            ' Three units at 100 give 300 gross; the 10 discount makes 30, leaving
                            ' 270, and 20% VAT on 270 is 54, for a 324 total.
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' MenuItem51 is the invoice's own posting command from the summary. It
                            ' runs before the form is closed, while K_ID still holds the saved id.
                            F.MenuItem51.PerformClick()
                            F.Close()

                            Dim M = Fatura_Fisi(11, ID)
                            Assert.Equal(45, NULN(M, 0, "mf_tur"))
                            Dim L = Fis_Satirlari(45, NULN(M, 0, "mf_id"))
                            Assert.Equal(4, L.Count)
                            ' The voucher balances: debits 324 + 30 = 354 equal credits 300 + 54 =
                            ' 354.
                            Assert.Equal(324.0, L(HC), 2)
                            Assert.Equal(-300.0, L(HS), 2)
                            Assert.Equal(30.0, L(HI), 2)
                            Assert.Equal(-54.0, L(HK), 2)
                            ' the invoice's customer movement (24, linked to the invoice) is not listed again as a debit note
                            Dim N = Listele(5, 0, 0)
                            ' No listed row may carry this customer's id.
                            Assert.Empty(CType(N.XGrid6.DataSource, DataTable).Select("c_id = " & NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @K", "@K", Cari), 0, "a_id")))
                            N.Close()

                            ' Tab 1 (XGrid2) is listed with the invoice of kind 11 ticked.
                            Dim E = Listele(1, 11, ID)
                            ' X_Secili_Satir is pointed at the ticked row so that TSM_Kaynak opens
                            ' this invoice.
                            E.XGrid2.X_Secili_Satir = CType(E.XGrid2.DataSource, DataTable).Rows.IndexOf(CType(E.XGrid2.DataSource, DataTable).Select("a_sec = True")(0))
                            E.TSM_Kaynak.PerformClick()
                            Assert.Equal(ID, CLng(Val(GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FATURA_SAT)().Last().K_ID.Text)))
                            ' After cancelling from the list, the checks below expect the
                            ' invoice's link to be 0 and the voucher's lines to be gone.
                            E.EntegrasyonuİptelEtToolStripMenuItem.PerformClick()
                            E.Close()
                            Assert.Equal(0, NULN(Fatura_Fisi(11, ID), 0, "mf_tur"))
                            ' The voucher id comes from M, read before cancelling, because the
                            ' invoice's own link is now 0.
                            Assert.Equal(0, Fis_Satirlari(45, NULN(M, 0, "mf_id")).Count)
                        End Sub)
    End Sub

    ''' <summary>A purchase invoice listed and posted: with no purchase account on the stock card or template the check lists the stock and posts nothing; with one, stock 200 and VAT 20 debit, seller 220 credit; then cancelled.</summary>
    <Fact>
    Public Sub Alis_faturasi_hesapsiz_stokta_durur_hesapla_muhasebelesir_ve_iptal_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The three accounts are for the seller, the stock and VAT.
                            Dim HC As String = Hesap_Ac(), HS As String = Hesap_Ac(), HK As String = Hesap_Ac()
                            Kdv_Sablonu(10, HK)
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(10, 50)
                            ' The purchase side reads the customer's a_hpidsat, where the sales
                            ' test used a_hpid.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_hpidsat = @H WHERE a_kod = @K", "@H", Hesap_Id(HC), "@K", Cari)
                            Dim A As New GALBEREX.FATURA_AL
                            A.Show()
                            A.ComboBox2.SelectedValue = 17
                            A.Button3.PerformClick()
                            A.TextBox8.Text = Oturum.Kod("B")
                            A.TextBox19.Text = Cari
                            A.TextBox19_LostFocus(A.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(A.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(A.XGrid1, 0, "sbrmmik", 4)
                            ' No price is typed, so the expected 200 stock amount is 4 units × 50;
                            ' 10% VAT adds 20, for 220.
                            A.Button7.PerformClick()
                            A.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(A.K_ID.Text)
                            A.Close()

                            Dim F = Listele(0, 17, ID)
                            F.B_KAYIT.PerformClick()
                            Assert.True(F.Panel5.Visible)
                            ' Exactly one error row names this stock card as lacking an account,
                            ' and the invoice stays unlinked.
                            Assert.Equal(1, CType(F.DGV_Hata.DataSource, DataTable).Select("a_tur = 'Stok' AND a_kod = '" & Stok & "'").Length)
                            Assert.Equal(0, NULN(Fatura_Fisi(17, ID), 0, "mf_tur"))

                            ' Once the stock card has a purchase account code, the same form posts
                            ' again without re-listing.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_malim = @S WHERE a_kod = @K", "@S", HS, "@K", Stok)
                            F.B_KAYIT.PerformClick()
                            Dim M = Fatura_Fisi(17, ID)
                            Assert.Equal(45, NULN(M, 0, "mf_tur"))
                            Dim L = Fis_Satirlari(45, NULN(M, 0, "mf_id"))
                            ' Three lines balance: 200 + 20 debit against 220 credit.
                            Assert.Equal(3, L.Count)
                            Assert.Equal(-220.0, L(HC), 2)
                            Assert.Equal(200.0, L(HS), 2)
                            Assert.Equal(20.0, L(HK), 2)

                            ' The invoice is listed on F again and ticked before the cancel
                            ' command.
                            Listele(0, 17, ID, F)
                            F.EntegrasyonuİptelEtToolStripMenuItem.PerformClick()
                            F.Close()
                            Assert.Equal(0, NULN(Fatura_Fisi(17, ID), 0, "mf_tur"))
                            Assert.Equal(0, Fis_Satirlari(45, NULN(M, 0, "mf_id")).Count)
                        End Sub)
    End Sub

    ''' <summary>A self-employment receipt made on its form posts: fee 1000 and VAT 180 debit, withheld tax 200 and the issuer 980 credit, and its row is marked.</summary>
    <Fact>
    Public Sub Serbest_meslek_makbuzu_muhasebelesir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The four accounts are for the issuer, the fee, withheld tax and VAT.
                            Dim HC As String = Hesap_Ac(), HG As String = Hesap_Ac(), HV As String = Hesap_Ac(), HK As String = Hesap_Ac()
                            Kdv_Sablonu(18, HK)
                            ' One smm row with the fee and withholding accounts is added for every
                            ' template that has a tbl_me_fatura row.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_me_smm (a_fid, a_sabid, a_gyg, a_ovf) SELECT 1, a_sabid, @G, @V FROM tbl_me_fatura", "@G", HG, "@V", HV)
                            Dim Cari As String = Cari_Ac(), BNO As String = Oturum.Kod("M")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_hpidsat = @H WHERE a_kod = @K", "@H", Hesap_Id(HC), "@K", Cari)
                            Dim S As New GALBEREX.SMMB
                            S.Show()
                            S.T_CARI.Text = Cari
                            S.TextBox1.Text = BNO
                            S.TextBox2.Text = "1000"
                            S.TextBox3.Text = "18"
                            ' A 1000 fee at 18% VAT gives 180 and 20% withholding gives 200, so
                            ' the issuer gets 1000 + 180 - 200 = 980; debits of 1180 equal credits
                            ' of 200 + 980.
                            S.TextBox4.Text = "20"
                            S.B_KAYIT.PerformClick()
                            S.Close()
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "smm WHERE a_belgeno = @B", "@B", BNO), 0, "a_id"))

                            ' Tab 6 (XGrid7) is listed with the receipt of kind 61 ticked.
                            Dim F = Listele(6, 61, ID)
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim M = Oturum.Tablo("SELECT mf_tur, mf_id FROM " & KUL.tper & "smm WHERE a_id = @I", "@I", ID)
                            Assert.Equal(45, NULN(M, 0, "mf_tur"))
                            Dim L = Fis_Satirlari(45, NULN(M, 0, "mf_id"))
                            Assert.Equal(1000.0, L(HG), 2)
                            Assert.Equal(180.0, L(HK), 2)
                            Assert.Equal(-200.0, L(HV), 2)
                            Assert.Equal(-980.0, L(HC), 2)
                        End Sub)
    End Sub

    ''' <summary>A debit note made on the customer voucher form against an account posts: the customer 100 debit, the account 100 credit.</summary>
    <Fact>
    Public Sub Cari_borc_dekontu_islem_hesabina_karsi_muhasebelesir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HC As String = Hesap_Ac(), HI As String = Hesap_Ac(), Cari As String = Cari_Ac(), NO As String = Oturum.Kod("D")
                            ' The template is set up with a throwaway VAT account; the note itself
                            ' posts no VAT.
                            Kdv_Sablonu(18, Hesap_Ac())
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_hpidsat = @H WHERE a_kod = @K", "@H", Hesap_Id(HC), "@K", Cari)
                            Dim D As New GALBEREX.CARI_ISLEM
                            D.MdiParent = GALBEREX.genel.F_ANA
                            D.Show()
                            D.ComboBox4.SelectedValue = 24L
                            D.TextBox7.Text = NO
                            D.TextBox6.Text = Cari
                            ' TextBox2 takes the counter account's code, which gets the 100
                            ' credit.
                            D.TextBox2.Text = HI
                            D.TextBox1.Text = "100"
                            D.Button9.PerformClick()
                            D.Close()
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_tur = 24 AND a_islemno = @N", "@N", NO), 0, "a_id"))

                            Dim F = Listele(5, 24, ID)
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim M = Oturum.Tablo("SELECT mf_tur, mf_id FROM " & KUL.tper & "nakitgc WHERE a_tur = 24 AND a_id = @I", "@I", ID)
                            ' The voucher kind is read from the note's link instead of being taken
                            ' as 45.
                            Dim L = Fis_Satirlari(CLng(NULN(M, 0, "mf_tur")), CLng(NULN(M, 0, "mf_id")))
                            Assert.Equal(100.0, L(HC), 2)
                            Assert.Equal(-100.0, L(HI), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A USD account revalued with Toplu Entegrasyon: 100 USD booked at 30 on MUHFIS is worth 3500 at the last date's
    ''' rate 35, so the account is debited 500 against the template's exchange profit account; listed again it has no
    ''' difference left and shows its voucher, which is cancelled. A USD line made by hand with no foreign amount is not taken for a posting.
    ''' </summary>
    <Fact>
    Public Sub Doviz_hesabi_toplu_entegrasyonla_degerlenir_ve_iptal_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The accounts are HD for the USD account, HT for the counter account
                            ' (also used for VAT), and HK and HZ for exchange profit and loss.
                            Dim HD As String = Hesap_Ac(), HT As String = Hesap_Ac(), HK As String = Hesap_Ac(), HZ As String = Hesap_Ac()
                            Kdv_Sablonu(20, HT)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_me_kambiyo")
                            ' tbl_me_kambiyo is emptied first, so only these profit and loss
                            ' accounts apply.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_me_kambiyo (a_fid, a_sabid, a_kar, a_zarar) SELECT 1, a_sabid, @K, @Z FROM tbl_me_fatura", "@K", HK, "@Z", HZ)
                            Dim USD As Integer = CInt(NULN(Oturum.Tablo("SELECT a_id FROM tbl_doviz WHERE a_kod = N'USD'"), 0, "a_id"))
                            ' A rate of 35 dated at the end of the list range becomes the latest
                            ' rate; it is deleted at the end of the test.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_dovkur (a_did, a_spsatis, a_spalis, a_tarih) VALUES (@D, 35, 35, @T)", "@D", USD, "@T", New Date(2099, 12, 31))
                            Dim M As New GALBEREX.MUHFIS
                            M.Show()
                            M.ComboBox2.SelectedValue = 45
                            M.Button3.PerformClick()
                            M.Button10.PerformClick()
                            ' A row is added only when the grid does not already offer one.
                            If M.XGrid1.Rows.Count = 0 Then M.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(M.XGrid1, 0, "skod", HD)
                            Hucre_Yaz(M.XGrid1, 0, "sborc", 3000)
                            Hucre_Yaz(M.XGrid1, 0, "sdov", USD)
                            ' 3000 debit at rate 30 books 100 USD.
                            Hucre_Yaz(M.XGrid1, 0, "sdovkur", 30)
                            If M.XGrid1.Rows.Count < 2 Then M.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(M.XGrid1, 1, "skod", HT)
                            Hucre_Yaz(M.XGrid1, 1, "salacak", 3000)
                            M.Button7.PerformClick()
                            M.BFis_Kaydet.PerformClick()
                            ' a line made by hand in USD with no foreign amount is no revaluation
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "muhdet SET a_did = @D, a_dtut = 0, a_dtuta = 0 WHERE a_tur = 45 AND a_id = @I AND a_kod = @H", "@D", USD, "@I", CLng(Val(M.K_ID.Text)), "@H", Hesap_Id(HT))
                            M.Close()

                            Dim F As New GALBEREX.MUH_ENTEGRE
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            ' Index 10 selects the tab whose grid is XGrid11.
                            F.ComboBox6.SelectedIndex = 10
                            F.TbTarih1.TextBox1.Text = "01.01.2000" : F.TbTarih2.TextBox1.Text = "31.12.2099"
                            F.ComboBox3.SelectedValue = USD
                            F.ComboBox8.SelectedIndex = 1
                            F.SimpleButton1.PerformClick()
                            Dim Satir = Function() CType(F.XGrid11.DataSource, DataTable).Select("a_hkod = '" & HD & "'")(0)
                            ' 100 USD × 35 = 3500, less the 3000 booked, leaves a difference of
                            ' 500, shown as profit.
                            Assert.Equal(500.0, CDbl(Satir()("a_fark")), 2)
                            Assert.Equal("Kar", CStr(Satir()("a_farktur")))
                            Assert.Equal(0, CInt(CType(F.XGrid11.DataSource, DataTable).Select("a_hkod = '" & HT & "'")(0)("mf_tur")))
                            ' The row is ticked on the DataRow itself; Satir reads the table again
                            ' on each call, so it also sees the table after posting.
                            Satir()("a_sec") = True
                            F.B_KAYIT.PerformClick()

                            Assert.Equal(0.0, CDbl(Satir()("a_fark")), 2)
                            Dim MF As Long = CLng(Satir()("mf_id"))
                            Dim L = Fis_Satirlari(45, MF)
                            Assert.Equal(2, L.Count)
                            Assert.Equal(500.0, L(HD), 2)
                            ' The profit account takes the 500 credit against the USD account's
                            ' 500 debit.
                            Assert.Equal(-500.0, L(HK), 2)
                            Assert.Equal(2, NULN(Oturum.Tablo("SELECT a_statu FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id = @I", "@I", MF), 0, "a_statu"))
                            ' The row is ticked again before the cancel command.
                            Satir()("a_sec") = True
                            F.EntegrasyonuİptelEtToolStripMenuItem.PerformClick()
                            F.Close()
                            Assert.Equal(0, Fis_Satirlari(45, MF).Count)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_dovkur WHERE a_tarih = @T", "@T", New Date(2099, 12, 31))
                        End Sub)
    End Sub

    ''' <summary>A salary paid from a cash box on PERSONEL_ISLEM is listed once and posts: the template's net wages 250 debit, the cash box 250 credit; then cancelled.</summary>
    <Fact>
    Public Sub Kasadan_personel_odemesi_bir_kez_listelenir_muhasebelesir_ve_iptal_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' HN is the net wages account and HK the cash box account; PK and KK
                            ' are codes for a new employee and a new cash box.
                            Dim HN As String = Hesap_Ac(), HK As String = Hesap_Ac(), PK As String = Oturum.Kod("P"), KK As String = Oturum.Kod("K")
                            Kdv_Sablonu(20, Hesap_Ac())
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_me_bordro")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_me_bordro (a_fid, a_sabid, a_net) SELECT 1, a_sabid, @N FROM tbl_me_fatura", "@N", HN)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, N'Aktif' FROM " & KUL.tfrm & "personel", "@KOD", PK)
                            ' The cash box refers to HK by id.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "kasa (a_id, a_kod, a_adi, a_hpid) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @H FROM " & KUL.tfrm & "kasa", "@KOD", KK, "@H", Hesap_Id(HK))
                            Dim P As New GALBEREX.PERSONEL_ISLEM
                            P.MdiParent = GALBEREX.genel.F_ANA
                            P.Show()
                            P.Button3.PerformClick()
                            Dim DT As DataTable = P.DGV1.DataSource
                            ' Every row for other employees is removed, so row 0 is the new
                            ' employee's.
                            For Each R As DataRow In DT.Select("a_per_kod <> '" & PK & "'")
                                DT.Rows.Remove(R)
                            Next
                            Hucre_Yaz(P.DGV1, 0, "a_tur", 31)
                            Hucre_Yaz(P.DGV1, 0, "a_ode_tur", 1)
                            Hucre_Yaz(P.DGV1, 0, "a_kb_kod", KK)
                            Hucre_Yaz(P.DGV1, 0, "a_tutar", 250)
                            P.B_EKLE.PerformClick()
                            P.Close()
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT N.a_id FROM " & KUL.tper & "nakitgc N INNER JOIN " & KUL.tfrm & "personel P ON P.a_id = N.a_personel_id WHERE N.a_tur = 31 AND P.a_kod = @K", "@K", PK), 0, "a_id"))

                            ' Tab 11 (XGrid12) is listed with the payment of kind 31 ticked.
                            Dim F = Listele(11, 31, ID)
                            ' Assert.Single checks that the payment appears in the list only once.
                            Assert.Single(CType(F.XGrid12.DataSource, DataTable).Select("a_tur = 31 AND a_id = " & ID))
                            F.B_KAYIT.PerformClick()
                            ' Fis reads the payment's link again on each call, so it can be
                            ' checked again after cancelling.
                            Dim Fis = Function() Oturum.Tablo("SELECT mf_tur, mf_id FROM " & KUL.tper & "nakitgc WHERE a_tur = 31 AND a_id = @I", "@I", ID)
                            Dim M = Fis()
                            Dim L = Fis_Satirlari(45, NULN(M, 0, "mf_id"))
                            Assert.Equal(2, L.Count)
                            Assert.Equal(250.0, L(HN), 2)
                            Assert.Equal(-250.0, L(HK), 2)
                            ' The payment is listed on F again and ticked before the cancel
                            ' command.
                            Listele(11, 31, ID, F)
                            F.EntegrasyonuİptelEtToolStripMenuItem.PerformClick()
                            F.Close()
                            Assert.Equal(0, NULN(Fis(), 0, "mf_tur"))
                            ' The voucher id comes from M, read before cancelling, since the link
                            ' now reads 0.
                            Assert.Equal(0, Fis_Satirlari(45, NULN(M, 0, "mf_id")).Count)
                        End Sub)
    End Sub
End Class
