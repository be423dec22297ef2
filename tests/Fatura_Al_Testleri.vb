' Exercises the purchase invoice form FATURA_AL and the quick forms FATURA_ALISB and FATURA_PARI
' by setting controls and clicking buttons inside Arayuz.Calistir after Oturum.Ac. Each test then
' reads the saved rows from the period tables (prefix KUL.tper) and the firm tables (prefix
' KUL.tfrm). A new invoice follows one path: type in ComboBox2, Button3, a number from Oturum.Kod,
' the supplier code resolved by calling TextBox19_LostFocus, lines through Hucre_Yaz, Button7 to
' save and BFis_Kaydet to approve. Fatura_Ac and Hizli_Satir_Menusu share this setup, and
' Yedek_Donemde points the KUL backup settings at a fresh firm only while its action runs.
Imports eyaz.eyazdll4

''' <summary>The purchase invoice (FATURA_AL): a new invoice with a stock line, saved into stkgmas/stkgdet, and its approval.</summary>
Public Class Fatura_Al_Testleri

    <Fact>
    Public Sub Alis_faturasi_kalemi_ile_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            ' Type 17 is the purchase invoice, and every query below filters on
                            ' a_tur = 17 to find it.
                            F.ComboBox2.SelectedValue = 17
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            ' LostFocus is called by hand because no real focus change happens
                            ' here. The join on a_cari_id below shows it is what makes the typed
                            ' code the invoice's supplier.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 4)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            ' The 5 written to sisko is what yields the a_isktop of 10 checked
                            ' below.
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 5)
                            F.Button7.PerformClick()
                            ' Val reads the id that the save put into K_ID. Val returns a Double,
                            ' which is narrowed to Long here.
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' 4 x 50 = 200, 5% off = 10, VAT 10% of 190 = 19, total 209.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_kdvtop, m.a_isktop, c.a_kod FROM " & KUL.tper & "stkgmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 17 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            ' The third argument is xUnit's decimal precision, so amounts are
                            ' compared rounded to two places.
                            Assert.Equal(209.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(19.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(10.0, NULD(M, 0, "a_isktop"), 2)
                            ' With a single line, the detail row carries the same VAT of 19 and
                            ' total of 209 as the header.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_kdvtut, d.a_tutar, s.a_kod FROM " & KUL.tper & "stkgdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 17 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(4.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(19.0, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(209.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    ''' <summary>Approving (BFis_Kaydet) finalizes the purchase invoice and posts its lines as stock coming in.</summary>
    <Fact>
    Public Sub Onaylanan_alis_faturasi_stoga_girer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            F.ComboBox2.SelectedValue = 17
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Dim Stok As String = Stok_Ac(10, 50)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 4)
                            ' No price is entered, and only the quantity is checked afterwards.
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' Once approved, Button7 is disabled, so the form cannot save the
                            ' invoice again.
                            Assert.False(F.Button7.Enabled)
                            F.Close()
                            ' a_kesin 1 on the stkgmas header marks the approval. The 4 units then
                            ' appear as movement rows in stkhdet under the same type and id.
                            Assert.Equal(1, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stkgmas WHERE a_tur = 17 AND a_id = @ID", "@ID", ID), 0, "a_kesin"))
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT SUM(a_mik) AS mik FROM " & KUL.tper & "stkhdet WHERE a_tur = 17 AND a_id = @ID", "@ID", ID), 0, "mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>The quick purchase invoice (FATURA_ALISB) opens, takes a stock line by its code, saves and approves it into stock.</summary>
    <Fact>
    Public Sub Hizli_alis_faturasi_acilir_kaydedilir_ve_onaylanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Dim F As New GALBEREX.FATURA_ALISB
                            ' The quick form's DEPO is set before Show. These tests always use
                            ' warehouse 1.
                            F.DEPO = 1
                            F.Show()
                            F.ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
                            F.TextBox1.Text = Stok
                            ' The quantity goes into TextBox2 before Enter is pressed in TextBox1.
                            ' The line comes in on that Enter, and the check below expects exactly
                            ' this 3.
                            F.TextBox2.Text = "3"
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Assert.False(F.Button7.Enabled)
                            F.Close()
                            Assert.Equal(1, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stkgmas WHERE a_tur = 17 AND a_id = @ID", "@ID", ID), 0, "a_kesin"))
                            ' The quick form writes to the same stkgmas, stkgdet and stkhdet
                            ' tables under type 17 as FATURA_AL, so the same queries apply.
                            Assert.Equal(3.0, NULD(Oturum.Tablo("SELECT SUM(a_mik) AS mik FROM " & KUL.tper & "stkgdet WHERE a_tur = 17 AND a_id = @ID", "@ID", ID), 0, "mik"), 2)
                            Assert.Equal(3.0, NULD(Oturum.Tablo("SELECT SUM(a_mik) AS mik FROM " & KUL.tper & "stkhdet WHERE a_tur = 17 AND a_id = @ID", "@ID", ID), 0, "mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>An approved purchase invoice prints (Button23: its lines into the print table, the print counted) and Kapat (Button8) goes back to the list that shows it.</summary>
    <Fact>
    Public Sub Onaylanan_alis_faturasi_yazdirilir_ve_listeye_donulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            F.ComboBox2.SelectedValue = 17
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Dim Stok As String = Stok_Ac(10, 50)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sack", "Satır notu")
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' The printer choice is set to the text Sozlukde_Bul returns for
                            ' "Yazıcı" in L_LISAN.
                            F.ComboBox13.Text = Sozlukde_Bul("Yazıcı", L_LISAN)
                            F.Button23.PerformClick()
                            ' tbl_fatklm rows are also keyed by a_user, the current user's code,
                            ' so only this user's print lines are read.
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_mik FROM tbl_fatklm WHERE a_tur = 17 AND a_id = @ID AND a_user = @U", "@ID", ID, "@U", CLng(KUL.KOD)), 0, "a_mik"), 2)
                            Assert.Equal("Satır notu", NULA(Oturum.Tablo("SELECT a_ack FROM tbl_fatklm WHERE a_tur = 17 AND a_id = @ID AND a_user = @U", "@ID", ID, "@U", CLng(KUL.KOD)), 0, "a_ack"))
                            ' a_yazsay is kept on the stkhmas header, not on stkgmas. A value of 1
                            ' means one print so far.
                            Assert.Equal(1, NULN(Oturum.Tablo("SELECT a_yazsay FROM " & KUL.tper & "stkhmas WHERE a_tur = 17 AND a_id = @ID", "@ID", ID), 0, "a_yazsay"))

                            ' Button8 leaves the editor: the list panel GroupBox2 shows and the
                            ' editor panel GroupBox1 hides.
                            F.Button8.PerformClick()
                            Assert.True(F.GroupBox2.Visible)
                            Assert.False(F.GroupBox1.Visible)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A new purchase invoice of type 17 with one line per stock code, each of quantity 2 at price 40; gives its id.</summary>
    Private Shared Function Fatura_Ac(ByVal F As GALBEREX.FATURA_AL, ByVal ParamArray Stoklar() As String) As Long
        F.ComboBox2.SelectedValue = 17
        F.Button3.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari_Ac()
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        ' A new invoice already has row 0, so rows are added only from the second stock on. With
        ' no stock codes the loop is skipped and an invoice with no lines is saved.
        For i As Integer = 0 To Stoklar.Length - 1
            If i > 0 Then F.XGrid1.GridView1.AddNewRow()
            Hucre_Yaz(F.XGrid1, i, "skod", Stoklar(i))
            Hucre_Yaz(F.XGrid1, i, "sbrmmik", 2)
            Hucre_Yaz(F.XGrid1, i, "sbrmfiy", 40)
        Next
        F.Button7.PerformClick()
        Return CLng(Val(F.K_ID.Text))
    End Function

    ''' <summary>"Seçilenleri Sil" takes the selected line off the invoice; "Stok Kart Fiyatlarını Güncelle" makes a line's price its card's purchase price.</summary>
    <Fact>
    Public Sub Secilen_satir_silinir_ve_kart_fiyati_guncellenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim S1 As String = Stok_Ac(10, 50), S2 As String = Stok_Ac(10, 50)
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            ' The lines are priced 40 by Fatura_Ac, while the cards come from
                            ' Stok_Ac(10, 50).
                            Dim ID As Long = Fatura_Ac(F, S1, S2)
                            F.MenuItem10.PerformClick()
                            ' Row 0 is S1's line. It is the only selection for both the price
                            ' update and the delete.
                            F.XGrid1.Rows(0).Selected = True
                            F.MenuItem2.PerformClick()
                            ' Example: S1's line at 40 wrote 40 into S1's a_afiyat, while S2's
                            ' line was not selected and its card keeps 50.
                            Assert.Equal(40.0, NULD(Oturum.Tablo("SELECT a_afiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", S1), 0, "a_afiyat"), 2)
                            Assert.Equal(50.0, NULD(Oturum.Tablo("SELECT a_afiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", S2), 0, "a_afiyat"), 2)
                            ' The delete runs after the price update, while row 0 is still S1's
                            ' line. Afterwards only S2's line is left in stkgdet.
                            F.MenuItem1.PerformClick()
                            Dim D = Oturum.Tablo("SELECT s.a_kod FROM " & KUL.tper & "stkgdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 17 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(S2, NULA(D, 0, "a_kod"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Sil" on the list deletes the chosen unapproved purchase invoice with its lines.</summary>
    <Fact>
    Public Sub Listeden_secilen_fatura_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            Dim ID As Long = Fatura_Ac(F, Stok_Ac(10, 50))
                            ' Button8 returns to the list DGV1, where the new invoice is looked up
                            ' by type and id.
                            F.Button8.PerformClick()
                            For i As Integer = 0 To F.DGV1.Rows.Count - 1
                                ' If several rows matched, the last one would stay selected. The
                                ' assert below checks the selection landed on ID.
                                If F.DGV1.X_NULN(i, "a_tur") = 17 AndAlso F.DGV1.X_NULN(i, "a_id") = ID Then F.DGV1.X_Secili_Satir = i
                            Next
                            Assert.Equal(ID, CLng(F.DGV1.X_NULN(F.DGV1.X_Secili_Satir, "a_id")))
                            ' Button5 deletes the selected invoice, and both the header and line
                            ' tables must lose it.
                            F.Button5.PerformClick()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkgmas WHERE a_tur = 17 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkgdet WHERE a_tur = 17 AND a_id = @ID", "@ID", ID).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>The quick sales return (FATURA_PARI) opens, takes a stock line by its code, saves and approves it: the stock comes back in.</summary>
    <Fact>
    Public Sub Hizli_satis_iade_faturasi_kaydedilir_ve_onaylanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Dim F As New GALBEREX.FATURA_PARI
                            F.DEPO = 1
                            F.Show()
                            F.ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
                            F.TextBox1.Text = Stok
                            F.TextBox2.Text = "2"
                            Enter_Bas(F.TextBox1)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Assert.False(F.Button7.Enabled)
                            F.Close()
                            ' The quick sales return is stored as type 12 in stkcmas, not in the
                            ' purchase tables. Its approval still writes the 2 units to stkhdet.
                            Assert.Equal(1, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stkcmas WHERE a_tur = 12 AND a_id = @ID", "@ID", ID), 0, "a_kesin"))
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT SUM(a_mik) AS mik FROM " & KUL.tper & "stkhdet WHERE a_tur = 12 AND a_id = @ID", "@ID", ID), 0, "mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Verilen Sipariş Oluştur" writes a given order of the invoice's supplier with the invoice's lines.</summary>
    <Fact>
    Public Sub Faturadan_verilen_siparis_olusturulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Fatura_Ac(F, Stok)
                            ' After LostFocus the supplier's id is held in TextBox19.Tag. It is
                            ' the key used to find the order written for that supplier.
                            Dim CARI As Long = CLng(Val(F.TextBox19.Tag))
                            F.MenuItem40.PerformClick()
                            ' Type 34 is the given order. Header and lines are joined on both
                            ' a_tur and a_id, and the row must show the invoice's quantity 2 at
                            ' price 40.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_brmfiy, s.a_kod FROM " & KUL.tper & "sipmas m JOIN " & KUL.tper & "sipdet d ON d.a_tur = m.a_tur AND d.a_id = m.a_id" &
                                                 " JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE m.a_tur = 34 AND m.a_cari_id = @C", "@C", CARI)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(40.0, NULD(D, 0, "a_brmfiy"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Dosyadan Oku" adds a line for each "barcode, quantity" line of the file chosen; the unknown barcode is listed.</summary>
    <Fact>
    Public Sub Dosyadan_okunan_satirlar_faturaya_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            Dim S1 As String = Stok_Ac(10, 50)
                            Dim ID As Long = Fatura_Ac(F, S1)
                            Dim S2 As String = Stok_Ac(10, 50)
                            Dim DOSYA As String = IO.Path.GetTempFileName()
                            ' The first line uses S2's code with quantity 5. The second puts YOK
                            ' in front of it so that no card matches.
                            IO.File.WriteAllLines(DOSYA, {S2 & ",5", "YOK" & S2 & ",1"})
                            F.RadioButton4.Checked = True
                            ' The path is passed straight to Dosyadan_Oku instead of being picked
                            ' in a dialog, with RadioButton4 checked first.
                            F.Dosyadan_Oku(DOSYA)
                            IO.File.Delete(DOSYA)
                            ' The read line is already in stkgdet without a further save click.
                            Dim D = Oturum.Tablo("SELECT d.a_mik FROM " & KUL.tper & "stkgdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 17 AND d.a_id = @ID AND s.a_kod = @K", "@ID", ID, "@K", S2)
                            Assert.Equal(5.0, NULD(D, 0, "a_mik"), 2)
                            ' The unknown code only has to appear inside some collected message,
                            ' not as a whole message.
                            Assert.Contains(Oturum.Mesajlar, Function(m) m.Contains("YOK" & S2))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Does is_ with a new firm and its period (F_MDONEM) set as the backup (KUL.Y_SQL, yfrm, yper), then sets the backup back.</summary>
    Friend Shared Sub Yedek_Donemde(ByVal is_ As Action)
        ' Same MAX + 1 scheme as for new firms: firm 8 gets code 008 and the name Yedek Firma 8.
        Dim YID As Integer = CInt(NULN(Oturum.Tablo("SELECT MAX(a_id) AS m FROM tbl_firma"), 0, "m")) + 1
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_firma (a_id, a_kod, a_adi, a_peryot, a_bloke, a_efatura) VALUES (@ID, @KOD, @AD, 0, 0, 0)",
                                             "@ID", YID, "@KOD", YID.ToString("000"), "@AD", "Yedek Firma " & YID)
        ' Opening the first period through F_MDONEM creates the firm's tables, which the backup
        ' copy later writes into.
        Dim P As New GALBEREX.F_MDONEM
        P.Show()
        P.ComboBox1.SelectedValue = YID
        P.Button1.PerformClick()
        P.TextBox5.Text = "Yedek Dönem"
        P.Button6.PerformClick()
        P.Close()
        ' The current settings are kept in the order Y_SQL, yfrm, yper and are put back from the
        ' same indexes.
        Dim ESKI() As String = {KUL.Y_SQL, KUL.yfrm, KUL.yper}
        ' The backup goes to the same database (B_SQL) but to the new firm's tables. For firm 8,
        ' yfrm is tbl_008_ and yper is tbl_008_01_, the first period's prefix.
        KUL.Y_SQL = B_SQL : KUL.yfrm = "tbl_" & YID.ToString("000") & "_" : KUL.yper = KUL.yfrm & "01_"
        Try
            is_()
        Finally
            KUL.Y_SQL = ESKI(0) : KUL.yfrm = ESKI(1) : KUL.yper = ESKI(2)
        End Try
    End Sub

    ''' <summary>"Belgeyi Yedekle" copies the approved purchase invoice, with its supplier and stock, into the backup firm's period.</summary>
    <Fact>
    Public Sub Onaylanan_alis_faturasi_yedek_doneme_kopyalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Yedek_Donemde(Sub()
                                          Dim F As New GALBEREX.FATURA_AL
                                          F.Show()
                                          Dim Stok As String = Stok_Ac(10, 50)
                                          Fatura_Ac(F, Stok)
                                          F.BFis_Kaydet.PerformClick()
                                          ' MenuItem18 runs right after approval, and the success
                                          ' message is checked once the form is closed.
                                          F.MenuItem18.PerformClick()
                                          F.Close()
                                          Assert.Contains(Sozlukde_Bul("Yedekleme Başarılı", L_LISAN), Oturum.Mesajlar)
                                          ' The inner joins on the backup stok and cari tables
                                          ' mean one row proves the header, its line, the stock
                                          ' card and the supplier were all copied.
                                          Dim D = Oturum.Tablo("SELECT d.a_mik FROM " & KUL.yper & "stkgmas m JOIN " & KUL.yper & "stkgdet d ON d.a_tur = m.a_tur AND d.a_id = m.a_id" &
                                                               " JOIN " & KUL.yfrm & "stok s ON s.a_id = d.a_stok_id JOIN " & KUL.yfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 17 AND s.a_kod = @K", "@K", Stok)
                                          Assert.Equal(1, D.Rows.Count)
                                          Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                                          End Sub)
                        End Sub)
    End Sub

    ''' <summary>"SFatura.ttx Olarak Dışarıya Yaz" writes the invoice's lines to SFatura.ttx; "SFatura.ttx Text Olarak Dışarıdan Oku" adds them to another invoice.</summary>
    <Fact>
    Public Sub SFatura_dosyasina_yazilan_satirlar_baska_faturaya_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Fatura_Ac(F, Stok)
                            ' MenuItem29 writes the lines to SFatura.ttx. Button8 then leaves this
                            ' invoice for the list before a second invoice is made.
                            F.MenuItem29.PerformClick()
                            F.Button8.PerformClick()
                            ' Fatura_Ac with no stock codes saves an invoice without lines, so the
                            ' only line found afterwards is the one read back.
                            Dim ID As Long = Fatura_Ac(F)
                            ' MenuItem30 reads the file into the open invoice. The line arrives
                            ' with the quantity 2 that was written out.
                            F.MenuItem30.PerformClick()
                            Dim D = Oturum.Tablo("SELECT d.a_mik FROM " & KUL.tper & "stkgdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 17 AND d.a_id = @ID AND s.a_kod = @K", "@ID", ID, "@K", Stok)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Quick purchase invoice's line menu: "Stok Kart Fiyatlarını Güncelle" gives the selected line's price back to its card, "Seçilenleri Sil" removes the line.</summary>
    <Fact>
    Public Sub Hizli_alis_faturasinda_secilen_satirin_karti_guncellenir_ve_satir_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_ALISB With {.DEPO = 1}
                            F.Show()
                            ' The helper receives this form's own controls, its line table and the
                            ' card's purchase price column, and it closes the form itself.
                            Hizli_Satir_Menusu(F, F.ComboBox1, F.TextBox1, F.Button7, F.K_ID, F.FTUR, F.DG2, F.MenuItem2, F.MenuItem1, "stkgdet", "a_afiyat")
                        End Sub)
    End Sub

    ''' <summary>The same menu on the quick sales return, whose lines are sales lines: the card's sales price.</summary>
    <Fact>
    Public Sub Hizli_satis_iadesinde_secilen_satirin_karti_guncellenir_ve_satir_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_PARI With {.DEPO = 1}
                            F.Show()
                            ' The sales return keeps its lines in stkcdet and uses the card's
                            ' sales price a_sfiyat.
                            Hizli_Satir_Menusu(F, F.ComboBox1, F.TextBox1, F.Button7, F.K_ID, F.FTUR, F.DG2, F.MenuItem2, F.MenuItem1, "stkcdet", "a_sfiyat")
                        End Sub)
    End Sub

    Private Shared Sub Hizli_Satir_Menusu(ByVal F As Form, ByVal ARAMA As ComboBox, ByVal BARKOD As TextBox, ByVal KAYDET As Button, ByVal K_ID As Label, ByVal FTUR As Label,
                                          ByVal DG2 As DataGrid, ByVal FIYAT As MenuItem, ByVal SIL As MenuItem, ByVal DET As String, ByVal FIY As String)
        ' Each code is typed and Enter pressed with no quantity entered, giving two lines.
        Dim S1 As String = Stok_Ac(10, 50), S2 As String = Stok_Ac(10, 50)
        ARAMA.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
        For Each S As String In {S1, S2}
            BARKOD.Text = S
            Enter_Bas(BARKOD)
        Next
        KAYDET.PerformClick()
        ' The line type is read from FTUR.Tag, so the same detail query works for both type 17 and
        ' type 12.
        Dim ID As Long = Val(K_ID.Text), TUR As Long = Val(FTUR.Tag)
        ' Both cards are set to 99 after saving, so a price written back from a line shows as a
        ' change. The column name is joined into the SQL because it cannot be passed as a
        ' parameter.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET " & FIY & " = 99 WHERE a_kod IN (@S1, @S2)", "@S1", S1, "@S2", S2)
        DG2.Select(0)
        FIYAT.PerformClick()
        ' Example: the first line (S1) carries price 50, so its card goes from 99 back to 50,
        ' while S2's line was not selected and its card stays 99.
        Assert.Equal(50.0, NULD(Oturum.Tablo("SELECT " & FIY & " AS f FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", S1), 0, "f"), 2)
        Assert.Equal(99.0, NULD(Oturum.Tablo("SELECT " & FIY & " AS f FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", S2), 0, "f"), 2)
        ' SIL removes the still-selected first line, so only S2's line remains in the detail
        ' table.
        SIL.PerformClick()
        Dim D = Oturum.Tablo("SELECT s.a_kod FROM " & KUL.tper & DET & " d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = @TUR AND d.a_id = @ID", "@TUR", TUR, "@ID", ID)
        Assert.Equal(1, D.Rows.Count)
        Assert.Equal(S2, NULA(D, 0, "a_kod"))
        F.Close()
    End Sub

    ''' <summary>A given order (34) approved on SIPARIS is listed in the purchase invoice's order panel under "Verilen" and taken in by Aktar: the line comes with its quantity and price and the order line is closed.</summary>
    <Fact>
    Public Sub Verilen_siparis_siparis_panelinden_faturaya_aktarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(10, 30)
                            Dim SID As Long = Siparis_Ac(34, Cari, Stok, 4, 30)

                            Dim A As New GALBEREX.FATURA_AL
                            ' Unlike the other tests, this form is given GALBEREX.genel.F_ANA as
                            ' its MDI parent before it is shown.
                            A.MdiParent = GALBEREX.genel.F_ANA
                            A.Show()
                            A.ComboBox2.SelectedValue = 17
                            A.Button3.PerformClick()
                            A.TextBox8.Text = Oturum.Kod("B")
                            A.TextBox19.Text = Cari
                            A.TextBox19_LostFocus(A.TextBox19, EventArgs.Empty)
                            A.MenuItem5.PerformClick()
                            ' MenuItem5 opens the order panel, and for a purchase invoice its
                            ' direction combo shows Verilen.
                            Assert.Equal("Verilen", A.ComboBox15.Text)
                            A.ComboBox5.SelectedIndex = 1
                            For i As Integer = 0 To A.XGrid2.Rows.Count - 1
                                ' The order made above is found by a_id in XGrid2 and selected.
                                ' Button21 then brings its line onto the invoice.
                                If A.XGrid2.X_NULN(i, "a_id") = SID Then A.XGrid2.GridView1.SelectRow(i)
                            Next
                            A.Button21.PerformClick()
                            A.Button7.PerformClick()
                            A.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(A.K_ID.Text)
                            A.Close()
                            Dim D = Oturum.Tablo("SELECT a_mik, a_brmfiy FROM " & KUL.tper & "stkhdet WHERE a_tur = 17 AND a_id = @I", "@I", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(4.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(30.0, NULD(D, 0, "a_brmfiy"), 2)
                            ' The line keeps the order's 4 at 30, and a_kapamik 4 on the order
                            ' line shows all 4 ordered units closed by the invoice.
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 34 AND a_id = @I", "@I", SID), 0, "a_kapamik"), 2)
                        End Sub)
    End Sub

    ''' <summary>A supplier copied to the backup firm a second time with parameter 101 on (the copy's update) keeps its empty account link 0, not the value of the column before it.</summary>
    <Fact>
    Public Sub Yedege_yeniden_kopyalanan_cari_bos_hesap_baglantisini_korur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Yedek_Donemde(Sub()
                                              Dim KOD As String = Oturum.Kod("C")
                                              Dim ID As Long = Oturum.Cari_Ac(KOD)
                                              ' a_hgrp NULL with a_hpid 0 is the empty account
                                              ' link that the copy must keep.
                                              Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_hgrp = NULL, a_hpid = 0 WHERE a_id = @ID", "@ID", ID)
                                              ' Parameter 101 is set for a_userid -1 with value 1,
                                              ' and the Finally deletes it so it does not reach
                                              ' other tests.
                                              Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_parametre (a_userid, a_prmid, a_deger) VALUES (-1, N'101', N'1')")
                                              Try
                                                  ' The first pass inserts the supplier into the
                                                  ' backup firm. The second finds it there and updates
                                                  ' it.
                                                  For i As Integer = 1 To 2
                                                      Dim KC As New transfer.Cari_Kopyala With {.KB_SQL = B_SQL, .HB_SQL = KUL.Y_SQL}
                                                      KC.Kopyala_Cari(ID)
                                                  Next
                                              Finally
                                                  Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'101'")
                                              End Try
                                              ' Exactly one row with the code and a_hpid 0 shows
                                              ' the update kept 0 and the second pass added no
                                              ' duplicate.
                                              Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.yfrm & "cari WHERE a_kod = @K AND a_hpid = 0", "@K", KOD).Rows.Count)
                                          End Sub)
                        End Sub)
    End Sub
End Class
