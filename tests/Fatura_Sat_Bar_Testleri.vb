Imports eyaz.eyazdll4

''' <summary>The barcode sales invoice (FATURA_SAT_BAR): a code typed into the barcode box adds the line with the invoice's salesperson, the total follows, the invoice is saved.</summary>
Public Class Fatura_Sat_Bar_Testleri

    <Fact>
    Public Sub Barkod_kutusundaki_stok_kodu_satir_ekler_ve_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 120)
                            ' the invoice's "S.Personel", an active member of staff, goes onto its line
                            Dim PKOD As String = Oturum.Kod("P")
                            ' The new id is MAX(a_id)+1, and COALESCE makes it 1 on an empty
                            ' table. The code doubles as the name, and the status XL_Aktif marks
                            ' the person as active, as the invoice's staff list requires.
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", PKOD, "@S", XL_Aktif)
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            ' FindString matches by prefix and returns -1 when nothing matches,
                            ' which leaves no salesperson selected.
                            F.ComboBox14.SelectedIndex = F.ComboBox14.FindString(PKOD)
                            ' Ctrl+F3 on the customer box searches the typed code; the list's Seç takes it.
                            F.TextBox19.Text = Cari
                            ' The handler is registered before the key press because the CARI_Y
                            ' list opens during Tus; registered afterwards, it would never run.
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y) Y.XSEC.PerformClick())
                            Tus(F.TextBox19, Keys.F3 Or Keys.Control)
                            Assert.Equal(Cari, F.TextBox19.Text)
                            F.ComboBox1.SelectedIndex = 1
                            ' TextBox2 holds the quantity for the next added line, as the 3 in
                            ' sbrmmik below confirms.
                            F.TextBox2.Text = "3"
                            F.TextBox1.Text = Stok
                            Enter_Bas(F.TextBox1)
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            Assert.Equal(3.0, F.XGrid1.X_NULD(0, "sbrmmik"), 2)
                            ' A retail invoice (10): the price includes VAT, 3 x 120 = 360.
                            Assert.Equal(360.0, Val(V_SIL(F.Label5.Text)), 2)
                            F.Button7.PerformClick()
                            ' Button7 has saved the invoice, so K_ID now holds its id.
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' The join to cari checks that the header was stored with this test's
                            ' customer.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, c.a_kod FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 10 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(360.0, NULD(M, 0, "a_tuttop"), 2)
                            ' The LEFT JOIN keeps the row even when no personnel matches; a
                            ' missing salesperson then fails the pkod assert instead of the row
                            ' count.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_tutar, s.a_kod, p.a_kod AS pkod FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id LEFT JOIN " & KUL.tfrm & "personel p ON p.a_id = d.a_perid WHERE d.a_tur = 10 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(3.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(360.0, NULD(D, 0, "a_tutar"), 2)
                            Assert.Equal(PKOD, NULA(D, 0, "pkod"))
                        End Sub)
    End Sub

    ''' <summary>"Taksitli Satış" opens the instalment plan of the approved invoice for its open amount.</summary>
    <Fact>
    Public Sub Onayli_fatura_taksit_planina_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari_Ac()
                            ' OnLostFocus is protected, so it is invoked through reflection to
                            ' raise the box's LostFocus handlers as if focus had left it.
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox19, New Object() {EventArgs.Empty})
                            F.ComboBox1.SelectedIndex = 1
                            F.TextBox1.Text = Stok_Ac(20, 120)
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            ' The invoice is approved; the instalment plan is opened only for an
                            ' approved invoice.
                            F.BFis_Kaydet.PerformClick()
                            Dim Borc As String = ""
                            ' The TAKSIT form opens inside the MenuItem6 click, so the handler
                            ' must be registered first. It copies the debt total into Borc through
                            ' the closure and closes the form.
                            Acilinca(Of GALBEREX.TAKSIT)(Sub(T)
                                                             Borc = T.L_BORC_TOPLAMI.Text
                                                             T.Close()
                                                         End Sub)
                            F.MenuItem6.PerformClick()
                            F.Close()
                            ' No quantity was typed, so the single line is 1 × 120 and the whole
                            ' amount is still open.
                            Assert.Equal(120.0, Val(V_SIL(Borc)), 2)
                        End Sub)
    End Sub

    ''' <summary>"Seçilenleri Sil" takes a saved line out of the invoice and its total.</summary>
    <Fact>
    Public Sub Secilen_satir_faturadan_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari_Ac()
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox19, New Object() {EventArgs.Empty})
                            F.ComboBox1.SelectedIndex = 1
                            F.TextBox1.Text = Stok_Ac(20, 120)
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            ' The id is taken before the delete, so the stkcdet check below can
                            ' still find the invoice.
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' MenuItem1 acts only on the selected grid rows, so row 0 is selected
                            ' first.
                            F.XGrid1.GridView1.SelectRow(0)
                            F.MenuItem1.PerformClick()
                            ' With its only line removed, the invoice total drops to zero.
                            Assert.Equal(0.0, Val(V_SIL(F.Label5.Text)), 2)
                            F.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcdet WHERE a_tur = 10 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>Onayla posts the saved barcode invoice: the customer owes its total, the stock goes out; the same button again takes it back.</summary>
    <Fact>
    Public Sub Onay_cariye_ve_stoga_yansir_iptali_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 120)
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox19, New Object() {EventArgs.Empty})
                            F.ComboBox1.SelectedIndex = 1
                            F.TextBox2.Text = "2"
                            F.TextBox1.Text = Stok
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' An approved invoice cannot be saved again, so Button7 is disabled.
                            Assert.False(F.Button7.Enabled)
                            ' 2 x 120 with VAT = 240 owed, 2 out of the stock.
                            Assert.Equal(240.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_bakiye"), 2)
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_cikan FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_cikan"), 2)
                            ' Approval writes one outgoing ('C') stock movement for the invoice.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_gc = 'C' AND a_tur = 10 AND a_id = @ID", "@ID", ID).Rows.Count)
                            ' A second click on the same button reverses the approval and enables
                            ' Button7 again.
                            F.BFis_Kaydet.PerformClick()
                            Assert.True(F.Button7.Enabled)
                            F.Close()
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_bakiye"), 2)
                            ' Reversal removes every stock movement of the invoice, and the
                            ' balance returns to zero.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_tur = 10 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>"Sipariş Göster Aktar" lists the customer's open received order (its "Arama" by stock name one line of it); "A" takes its lines onto the invoice at the order's amounts (3 x 100 at 20% and 2 x 50 at 10%: 470) and closes the order by them.</summary>
    <Fact>
    Public Sub Siparis_satiri_faturaya_aktarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            ' The customer's numeric id is needed because the order rows reference
                            ' a_cari_id rather than the code.
                            Dim CID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_id"))
                            Dim Stok As String = Stok_Ac(20, 120)
                            Dim SIP As Long = TSAY.MAX_FIS_SIP(33, 1, "")
                            ' The order is inserted with a_kapat 0, and every line is inserted
                            ' with a_kapamik 0, so nothing of it is closed yet.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipmas (a_tur, a_id, a_kod, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_kesin, a_kapat) VALUES (33, @ID, @KOD, @T, @T, @C, 1, 1, 0)",
                                "@ID", SIP, "@KOD", CStr(SIP), "@T", Date.Today, "@C", CID)
                            ' Each array holds row number, stock code, quantity, unit price and
                            ' VAT rate. The second stock is opened at 55, but its order line says
                            ' 50, so the invoice must take the order's price.
                            For Each L In {New Object() {1, Stok, 3, 100, 20}, New Object() {2, Stok_Ac(10, 55), 2, 50, 10}}
                                ' INSERT…SELECT turns the stock code into its id; an unknown code
                                ' would insert no line.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_isk)" &
                                    " SELECT 33, @ID, @SIRA, @SIRA, @T, @C, a_id, 1, @MIK, 0, @FIY, @KDV, 0 FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD",
                                    "@ID", SIP, "@SIRA", L(0), "@T", Date.Today, "@C", CID, "@KOD", L(1), "@MIK", L(2), "@FIY", L(3), "@KDV", L(4))
                            Next
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari
                            Birak(F.TextBox19)
                            F.ComboBox5.SelectedIndex = 1
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("03")
                            F.H_Islem.PerformClick()
                            ' Both lines of the open order are listed.
                            Assert.Equal(2, F.DGV2.Rows.Count)
                            ' "Arama" by name lists the line whose stock name starts with the text typed; unticked, both again
                            F.CheckBox4.Checked = True
                            F.ComboBox22.SelectedIndex = 1
                            F.TextBox31.Text = "Test Stok " & Stok
                            Tus(F.TextBox31, Keys.Enter)
                            Assert.Equal(1, F.DGV2.Rows.Count)
                            F.CheckBox4.Checked = False
                            Tus(F.TextBox31, Keys.Enter)
                            Assert.Equal(2, F.DGV2.Rows.Count)
                            ' Both listed lines are selected so that Button25 carries both onto
                            ' the invoice.
                            F.DGV2.SelectAll()
                            F.Button25.PerformClick()
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            Assert.Equal(3.0, F.XGrid1.X_NULD(0, "sbrmmik"), 2)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            ' The order lines close by what was invoiced: 3 + 2 = 5.
                            Assert.Equal(5.0, NULD(Oturum.Tablo("SELECT SUM(a_kapamik) AS mik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", SIP), 0, "mik"), 2)
                            ' One sipbag link is written for each transferred line, two in all.
                            Assert.Equal(2, Oturum.Tablo("SELECT a_fisid FROM " & KUL.tper & "sipbag WHERE a_siptur = 33 AND a_sipid = @S AND a_fistur = 10 AND a_fisid = @ID", "@S", SIP, "@ID", ID).Rows.Count)
                            ' 3 × 100 × 1.20 = 360, plus 2 × 50 × 1.10 = 110, gives 470.
                            Assert.Equal(470.0, NULD(Oturum.Tablo("SELECT a_tuttop FROM " & KUL.tper & "stkcmas WHERE a_tur = 10 AND a_id = @ID", "@ID", ID), 0, "a_tuttop"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Dosyadan Oku": a file of "code,quantity" lines becomes lines of the invoice.</summary>
    <Fact>
    Public Sub Dosyadaki_stoklar_faturaya_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 120)
                            Dim DOSYA As String = IO.Path.GetTempFileName()
                            ' The file holds one line in the "code,quantity" form with quantity 4.
                            IO.File.WriteAllLines(DOSYA, {Stok & ",4"})
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari_Ac()
                            Birak(F.TextBox19)
                            F.RadioButton4.Checked = True
                            ' Dosyadan_Oku is called with the path directly. Button7 is never
                            ' pressed, yet K_ID already holds the id afterwards.
                            F.Dosyadan_Oku(DOSYA)
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            ' The temporary file is deleted only after the form has read it and
                            ' been closed.
                            IO.File.Delete(DOSYA)
                            ' SUM totals the quantity even if the file's line was split over
                            ' several invoice lines.
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT SUM(a_mik) AS mik FROM " & KUL.tper & "stkcdet WHERE a_tur = 10 AND a_id = @ID", "@ID", ID), 0, "mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Seçilenleri Duyuru Listesine Ekle" puts the selected line's stock on the user's campaign list with its price; the list (stok_duyuru) shows it and deletes it.</summary>
    <Fact>
    Public Sub Secilen_stok_duyuru_listesine_eklenir_ve_listeden_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 120)
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari_Ac()
                            Birak(F.TextBox19)
                            F.ComboBox1.SelectedIndex = 1
                            F.TextBox1.Text = Stok
                            Enter_Bas(F.TextBox1)
                            F.XGrid1.GridView1.SelectRow(0)
                            ' MenuItem11 works on the selected grid rows, so row 0 was selected
                            ' before the click.
                            F.MenuItem11.PerformClick()
                            F.Close()
                            ' The campaign list lives in tbl_fatklm under a_gc 'X', and the join
                            ' to stok finds this test's stock by its code.
                            Dim D = Oturum.Tablo("SELECT k.a_brmfiy FROM tbl_fatklm k JOIN " & KUL.tfrm & "stok s ON s.a_id = k.a_stok_id WHERE k.a_gc = N'X' AND s.a_kod = @KOD", "@KOD", Stok)
                            Assert.Equal(1, D.Rows.Count)
                            ' the campaign list (stok_duyuru) from the main menu shows it, and Sil takes it off
                            Dim L As GALBEREX.stok_duyuru = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.stok_duyuru)("MenuItem146")
                            ' Bul scans the grid anew on each call, so the same function can check
                            ' again after the delete.
                            Dim Bul = Function() Enumerable.Range(0, L.DGV1.Rows.Count).Where(Function(i) L.DGV1.X_NULA(i, "a_kod") = Stok).ToList()
                            ' Single fails if the stock is missing or listed twice.
                            Dim Satir As Integer = Bul().Single()
                            Assert.Equal(NULD(D, 0, "a_brmfiy"), L.DGV1.X_NULD(Satir, "kfiyat"), 2)
                            ' The current cell marks the row that B_SIL deletes.
                            L.DGV1.X_SetCurrentCell(Satir, "a_kod")
                            L.B_SIL.PerformClick()
                            Assert.Empty(Bul())
                            L.Close()
                            ' Deleting from the list also removes the tbl_fatklm row.
                            Assert.Equal(0, Oturum.Tablo("SELECT k.a_sira FROM tbl_fatklm k JOIN " & KUL.tfrm & "stok s ON s.a_id = k.a_stok_id WHERE k.a_gc = N'X' AND s.a_kod = @KOD", "@KOD", Stok).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>Yazdır with the print kind "Grafik" opens the approved invoice's graphic print with its line.</summary>
    <Fact>
    Public Sub Onayli_fatura_grafik_yazdirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari_Ac()
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox19, New Object() {EventArgs.Empty})
                            F.ComboBox1.SelectedIndex = 1
                            F.TextBox1.Text = Stok_Ac(20, 120)
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            ' FindStringExact needs the whole entry text, unlike the prefix match
                            ' of FindString.
                            F.ComboBox13.SelectedIndex = F.ComboBox13.FindStringExact("Grafik")
                            F.Button23.PerformClick()
                            ' The print opens as an MDI child of the main form, and Last() takes
                            ' the newest FR_Goster.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            ' The invoice has one line, so the print data has one row.
                            Assert.Equal(1, R.R_VERI1.Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Yazdır to "Yazıcı" writes the approved invoice's amounts in words in the currency of the print's "Döviz Türü".</summary>
    <Fact>
    Public Sub Yaziciya_secilen_dovizle_yaziyla_basilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' A print design is made for type 10. Its query selects a_mik of the
                            ' invoice's lines through placeholders for the invoice type and id,
                            ' and it prints a_mik in words.
                            Dim KID As Long = Fatura_Sat_Olay_Testleri.Matbu_Tasarla(10, "SELECT d.a_mik FROM tbl_001_01_stkcdet d WHERE d.a_tur = <#01fisturu#> AND d.a_id = <#02fisnosu#>", "Yazıyla", "a_mik")
                            Dim F As New GALBEREX.FATURA_SAT_BAR
                            F.Show()
                            F.TextBox19.Text = Cari_Ac()
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox19, New Object() {EventArgs.Empty})
                            F.ComboBox1.SelectedIndex = 1
                            ' A quantity of 3 is what the design prints in words.
                            F.TextBox2.Text = "3"
                            F.TextBox1.Text = Stok_Ac(20, 10)
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            F.ComboBox13.SelectedIndex = F.ComboBox13.FindStringExact("Yazıcı")
                            ' The currency chosen here appears in the printed words after the
                            ' amount.
                            F.ComboBox25.SelectedIndex = F.ComboBox25.FindStringExact("USD")
                            ' Yaziciya_Bas gets the design id, the marker text and the print
                            ' button's click as a delegate, and returns the printed text. That
                            ' text must contain 3 in words followed by USD.
                            Assert.Contains("YALNIZ UC USD", Fatura_Sat_Olay_Testleri.Yaziciya_Bas(KID, "YALNIZ", AddressOf F.Button23.PerformClick))
                            F.Close()
                        End Sub)
    End Sub
End Class
