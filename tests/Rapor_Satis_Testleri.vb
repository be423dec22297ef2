' Drives the sales, VAT, customer, stock, special-day, movement and income-table report forms end
' to end. Each test starts with Oturum.Ac and builds its own customer, stock and invoice data
' through the same forms a user fills. It then opens the report from the main menu and checks the
' figures. Stok_Kart and Satis_Faturasi are the shared builders. Son_Rapor reads the newest report
' viewer, so it is called right after the button that builds a report. Because other records may
' already be in the database, tests either compare before and after totals or filter the report by
' the codes they just created.
Imports eyaz.eyazdll4

''' <summary>
''' The sales, VAT and customer reports as the main menu opens them, each read after an approved sales invoice of
''' 2 x 100 at 20% VAT (200 net, 40 VAT, 240 in all) entered through FATURA_SAT.
''' </summary>
Public Class Rapor_Satis_Testleri
    ''' <summary>A stock card saved through the STOK form with its sales VAT rate.</summary>
    Friend Shared Function Stok_Kart(ByVal Kdv As Double) As String
        ' Code and name come from one Oturum.Kod value, so each card's name carries its own code.
        ' The card is saved with B_KAYIT and closed before the code is returned for use in
        ' invoices and report filters.
        Dim S As New GALBEREX.STOK
        S.Show()
        Dim Kod As String = Oturum.Kod("S")
        S.TextBox1.Text = Kod
        S.TextBox2.Text = "Rapor Stok " & Kod
        S.ComboBox1.Text = XL_MALZEME
        S.TextBox3.Text = "ADET"
        ' VB's implicit conversion turns the Double into text in the current culture, so 20 is
        ' written as "20".
        S.TextBox11.Text = Kdv
        S.B_KAYIT.PerformClick()
        S.Close()
        Return Kod
    End Function

    ''' <summary>An approved sales invoice (type 11) of one line of 2 at Fiyat; its document number. Kayitli acts on the saved invoice before it closes.</summary>
    Friend Shared Function Satis_Faturasi(ByVal Cari As String, ByVal Stok As String, Optional ByVal Kayitli As Action(Of GALBEREX.FATURA_SAT) = Nothing, Optional ByVal Tarih As String = "", Optional ByVal Fiyat As Double = 100) As String
        ' The invoice type is set to 11 and Button3 is pressed before any header field is filled.
        ' The line is then written cell by cell, Button7 is pressed and the invoice is saved, all
        ' on one form that stays open until Kayitli has run.
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        F.ComboBox2.SelectedValue = 11
        F.Button3.PerformClick()
        ' An empty Tarih leaves both date boxes as the form set them. Otherwise the same date goes
        ' into TextBox5 and TextBox6, as the January invoice of the VAT month test needs.
        If Tarih <> "" Then F.TextBox5.Text = Tarih : F.TextBox6.Text = Tarih
        Dim BNO As String = Oturum.Kod("B")
        F.TextBox8.Text = BNO
        F.TextBox19.Text = Cari
        ' Setting Text in code does not move focus, so the LostFocus handler is called by hand to
        ' let the form act on the customer code as it would after typing.
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", Fiyat)
        F.Button7.PerformClick()
        F.BFis_Kaydet.PerformClick()
        ' Runs after the save and before Close, so a caller can still reach the saved invoice's
        ' form.
        If Kayitli IsNot Nothing Then Kayitli(F)
        F.Close()
        ' The number is the one typed into TextBox8, which the invoice report test later looks up
        ' through a_bno.
        Return BNO
    End Function

    ''' <summary>
    ''' Takes the last FR_Goster among the main window's MDI children and returns its R_VERI table.
    ''' It is called right after the button that produced the report, while that viewer is still the
    ''' newest.
    ''' </summary>
    Private Shared Function Son_Rapor() As DataTable
        Return GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
    End Function

    ''' <summary>Aylık KDV: the sales total of the year grows by the invoice's base and VAT.</summary>
    <Fact>
    Public Sub Kdv_raporu_faturanin_matrah_ve_kdvsini_satis_toplamina_ekler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Reads the year's sales base and VAT totals from the listbox text. It
                            ' is called before and after the invoice so that totals already in the
                            ' database cancel out of the difference.
                            Dim Toplamlar = Function() As Double()
                                                Dim R As GALBEREX.rapor_kdv = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_kdv)("MenuItem86")
                                                R.CbMs1.X_Temizle() : R.CbMs2.X_Temizle() : R.CbMs1.X_Sec(11)
                                                R.Button2.PerformClick()
                                                Dim Satirlar = R.ListBox1.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToList()
                                                ' The last line starting with Matrah Toplamı is
                                                ' taken as the sales base, and the line after it as
                                                ' its VAT.
                                                Dim i As Integer = Satirlar.IndexOf(Satirlar.Last(Function(x) x.StartsWith("Matrah Toplamı")))
                                                R.B_CIK.PerformClick()
                                                ' Each figure is the text after the colon, parsed by
                                                ' CDbl in the current culture.
                                                Return {CDbl(Satirlar(i).Split(":"c)(1)), CDbl(Satirlar(i + 1).Split(":"c)(1))}
                                            End Function
                            Dim Once As Double() = Toplamlar()
                            Satis_Faturasi(Cari_Ac(), Stok_Kart(20))
                            Dim Sonra As Double() = Toplamlar()
                            ' Precision 2 compares the differences rounded to two decimals, so
                            ' base and VAT must grow by exactly 200 and 40 to the cent.
                            Assert.Equal(200.0, Sonra(0) - Once(0), 2)
                            Assert.Equal(40.0, Sonra(1) - Once(1), 2)
                        End Sub)
    End Sub

    ''' <summary>Aylık KDV printed after Hesapla is pressed twice: an invoice of Ocak stands once on Ocak's row and not on Aralık's.</summary>
    <Fact>
    Public Sub Kdv_raporu_ay_satirina_yalniz_o_ayi_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Satirlar = Function() As Double()
                                               Dim R As GALBEREX.rapor_kdv = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_kdv)("MenuItem86")
                                               R.CbMs1.X_Temizle() : R.CbMs2.X_Temizle() : R.CbMs1.X_Sec(11)
                                               R.Button2.PerformClick()
                                               ' Button2 is pressed twice before printing. The
                                               ' Aralık row count checked below shows that the
                                               ' second press adds no duplicate row.
                                               R.Button2.PerformClick()
                                               R.Button1.PerformClick()
                                               Dim V As DataTable = Son_Rapor()
                                               R.B_CIK.PerformClick()
                                               ' Keeps sales rows at 20% VAT for one month. The
                                               ' month is matched by its Turkish name as text, so
                                               ' these literals must match what the report writes
                                               ' in a_ay.
                                               Dim Ay = Function(A As String) V.Select("a_tur = 'SAT' AND a_kdvor = 20 AND a_ay = '" & A & "'")
                                               ' Returns, as one array of Doubles: Ocak's base sum,
                                               ' Aralık's base sum and the number of Aralık rows.
                                               Return {Ay("Ocak").Sum(Function(x) CDbl(x("a_matrah"))), Ay("Aralık").Sum(Function(x) CDbl(x("a_matrah"))), Ay("Aralık").Length}
                                           End Function
                            Dim Once As Double() = Satirlar()
                            ' January 15 of the current year, in the dd.MM.yyyy form used for
                            ' every typed date in these tests.
                            Dim Ocak As String = New Date(Today.Year, 1, 15).ToString("dd.MM.yyyy")
                            Satis_Faturasi(Cari_Ac(), Stok_Kart(20), Tarih:=Ocak)
                            Dim Sonra As Double() = Satirlar()
                            Assert.Equal(200.0, Sonra(0) - Once(0), 2)
                            ' Aralık's base does not move, so the January invoice is not carried
                            ' into December's row.
                            Assert.Equal(0.0, Sonra(1) - Once(1), 2)
                            Assert.Equal(1.0, Sonra(2))
                        End Sub)
    End Sub

    ''' <summary>Mutabakat: the customer's balance on the report date, the invoice less a cash collection, on the debit side and in words.</summary>
    <Fact>
    Public Sub Mutabakat_tahsilattan_kalan_borcu_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The customer is made through the CARI form, not Cari_Ac, because the
                            ' same form stays open to record the collection after the invoice.
                            Dim KOD As String = Oturum.Kod("C")
                            Dim Stok As String = Stok_Kart(20)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Mutabakat " & KOD
                            F.B_KAYIT.PerformClick()
                            Satis_Faturasi(KOD, Stok)
                            ' After XL_COMBO4_ITEM12 is picked and Button12 pressed, the newest
                            ' KASA_ISLEM among the main window's MDI children is taken.
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM12
                            F.Button12.PerformClick()
                            Dim K As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
                            ' A collection of 100 against the 240 invoice should leave 140.
                            K.TextBox1.Text = "100"
                            K.Button9.PerformClick()
                            K.Close()
                            F.Close()
                            Dim M As GALBEREX.rapo_mutabakat = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapo_mutabakat)("MenuItem200")
                            ' Both ends of the customer range are the same code, so the report
                            ' holds exactly one row.
                            M.HL_LISTE1.T_Kod.Text = KOD : M.HL_LISTE2.T_Kod.Text = KOD
                            M.Button1.PerformClick()
                            M.B_CIK.PerformClick()
                            Dim V As DataTable = Son_Rapor()
                            Assert.Equal(1, V.Rows.Count)
                            ' 240 - 100 = 140, on the debit side: h_bakiyetur marks it B and
                            ' Ust_Bakiye_BA spells it Borç.
                            Assert.Equal(140.0, NULD(V, 0, "h_bakiye"), 2)
                            Assert.Equal("B", NULA(V, 0, "h_bakiyetur"))
                            Assert.Equal("Borç", NULA(V, 0, "Ust_Bakiye_BA"))
                        End Sub)
    End Sub

    ''' <summary>Cari Vade: a customer with an invoice and no collection yet gets its debit total and balance, and Rapor prints its card with that balance; a customer searched next with no movement has none.</summary>
    <Fact>
    Public Sub Vade_raporu_tahsilati_olmayan_cariyi_hesaplar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Satis_Faturasi(Cari, Stok_Kart(20))
                            Dim F As GALBEREX.rapor_cari_vade = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_cari_vade)("MenuItem357")
                            F.HL_LISTE1.T_Kod.Text = Cari
                            ' Olay_Yardim.Birak is called on the code box after its text is set,
                            ' as in the other tests that type a code.
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            F.B_BUL.PerformClick()
                            ' With no collection, the whole 240 invoice total is both the debit
                            ' total in Label6 and the balance in Label15.
                            Assert.Equal(240.0, CDbl(F.Label6.Text), 2)
                            Assert.Equal(240.0, CDbl(F.Label15.Text), 2)
                            Assert.Equal("(B)", F.Label19.Text)
                            ' Messages are cleared just before printing, so the empty check below
                            ' covers only what printing raised.
                            Oturum.Mesajlar.Clear()
                            F.B_YAZDIR.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(Cari, NULA(R.R_VERI, 0, "a_kod"))
                            Assert.Equal(240.0, CDbl(R.R_VERI3.Rows(0)("Bakiye_Toplami")), 2)
                            Assert.Empty(Oturum.Mesajlar)
                            R.Close()
                            ' A second customer is searched on the same form to check that the
                            ' previous balance and side are not left behind.
                            F.HL_LISTE1.T_Kod.Text = Cari_Ac()
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            F.B_BUL.PerformClick()
                            Assert.Equal(0.0, CDbl(F.Label15.Text), 2)
                            Assert.Equal("", F.Label19.Text)
                            F.B_CIKIS.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>En Çok Satılanlar: the stock's quantity and amount in the date range, and nothing for a range before it.</summary>
    <Fact>
    Public Sub Satis_raporu_satilani_tarih_araliginda_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Satis_Faturasi(Cari_Ac(), Stok)
                            Dim R As GALBEREX.rapor_satis = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_satis)("MenuItem127")
                            R.ComboBox4.Text = Sozlukde_Bul("En Çok Satılanlar", L_LISAN)
                            R.Button1.PerformClick()
                            ' Filtering by the new stock code ignores other sales in the default
                            ' range. One row is expected, with 2 units and 240, the VAT-inclusive
                            ' amount.
                            Dim S As DataRow() = Son_Rapor().Select("a_kod = '" & Stok & "'")
                            Assert.Equal(1, S.Length)
                            Assert.Equal(2.0, CDbl(S(0)("a_mik")), 2)
                            Assert.Equal(240.0, CDbl(S(0)("a_tutar")), 2)
                            ' A range from two days ago to yesterday ends before today's invoice,
                            ' so the stock must drop out.
                            R.TbTarih1.TextBox1.Text = Today.AddDays(-2).ToString("dd.MM.yyyy")
                            R.TbTarih2.TextBox1.Text = Today.AddDays(-1).ToString("dd.MM.yyyy")
                            R.Button1.PerformClick()
                            Assert.Empty(Son_Rapor().Select("a_kod = '" & Stok & "'"))
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Günlük Gruplu Satışlar: a stock group whose only sale in the range is at price 0 gives its row, with 0 percent of a zero amount and all of the quantity.</summary>
    <Fact>
    Public Sub Gruplu_satis_raporu_sifir_tutarli_grubu_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Dim Grup As String = Oturum.Kod("G")
                            ' The stock is put into a new group directly through SQL, so the group
                            ' filter below holds only this stock. KUL.tfrm prefixes the table
                            ' name, and the values go in as parameters.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_grup5 = @G WHERE a_kod = @KOD", "@G", Grup, "@KOD", Stok)
                            ' Price 0 gives the row an amount of 0 while its quantity stays 2.
                            Satis_Faturasi(Cari_Ac(), Stok, Fiyat:=0)
                            Dim R As GALBEREX.rapor_satis = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_satis)("MenuItem127")
                            R.ComboBox4.Text = Sozlukde_Bul("Günlük Gruplu Satışlar", L_LISAN)
                            R.TextBox8.Text = Grup
                            R.Button1.PerformClick()
                            Dim V As DataTable = Son_Rapor()
                            Assert.Equal(1, V.Rows.Count)
                            Assert.Equal(2.0, NULD(V, 0, "mik"), 2)
                            ' Expected shares are 0 for the amount and 100 for the quantity, since
                            ' these 2 units are the group's whole quantity.
                            Assert.Equal(0.0, NULD(V, 0, "Yuzde_Tut"), 2)
                            Assert.Equal(100.0, NULD(V, 0, "Yuzde_Mik"), 2)
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Sorting by barcode: Günlük Detaylı Satışlar and the customer's Müşteri Brüt Karlılık Durumu still list the sold stock.</summary>
    <Fact>
    Public Sub Barkod_siralamasi_satis_raporlarini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Satis_Faturasi(Cari, Stok)
                            Dim R As GALBEREX.rapor_satis = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_satis)("MenuItem127")
                            ' The barcode order is set first and stays in force for both report
                            ' types run below.
                            R.ComboBox2.Text = Sozlukde_Bul("Stok Barkoduna Göre", L_LISAN)
                            R.ComboBox4.Text = Sozlukde_Bul("Günlük Detaylı Satışlar", L_LISAN)
                            R.Button1.PerformClick()
                            ' Single fails if the stock is missing or listed twice, so each
                            ' ordering must list it exactly once.
                            Assert.Single(Son_Rapor().Select("a_kod = '" & Stok & "'"))
                            R.ComboBox4.Text = Sozlukde_Bul("Müşteri Brüt Karlılık Durumu", L_LISAN)
                            R.CARI.T_Kod.Text = Cari
                            Olay_Yardim.Birak(R.CARI.T_Kod)
                            R.Button1.PerformClick()
                            Assert.Single(Son_Rapor().Select("a_kod = '" & Stok & "'"))
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>A firm whose name has an apostrophe: Satılmayanlar lists a stock card of a group with no sale in the range under that name.</summary>
    <Fact>
    Public Sub Satilmayan_raporu_kesmeli_firma_adiyla_calisir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Dim Grup As String = Oturum.Kod("G")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_grup5 = @G WHERE a_kod = @KOD", "@G", Grup, "@KOD", Stok)
                            Oturum.Ana_Yeni()
                            Dim G As New GALBEREX.FIRMA_DEG
                            ' The firm name with an apostrophe goes through FIRMA_DEG.PRG_GIRIS,
                            ' and the form is disposed. The report must carry that name unchanged
                            ' in its firma column.
                            G.PRG_GIRIS("001", 1, 1, "Ali'nin Ticaret")
                            G.Dispose()
                            Dim R As GALBEREX.rapor_satis = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_satis)("MenuItem127")
                            R.ComboBox4.Text = Sozlukde_Bul("Satılmayanlar", L_LISAN)
                            R.TextBox8.Text = Grup
                            ' A range of tomorrow to tomorrow holds no sale of the stock, so the
                            ' card counts as unsold. The new group keeps the list to this one
                            ' card.
                            R.TbTarih1.TextBox1.Text = Today.AddDays(1).ToString("dd.MM.yyyy")
                            R.TbTarih2.TextBox1.Text = Today.AddDays(1).ToString("dd.MM.yyyy")
                            R.Button1.PerformClick()
                            Dim V As DataTable = Son_Rapor()
                            Assert.Equal(1, V.Rows.Count)
                            Assert.Equal(Stok, NULA(V, 0, "a_kod"))
                            Assert.Equal("Ali'nin Ticaret", NULA(V, 0, "firma"))
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Fatura Raporları, Satış Faturaları: the invoice with its VAT and total.</summary>
    <Fact>
    Public Sub Fatura_raporu_satis_faturasini_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim BNO As String = Satis_Faturasi(Cari, Stok_Kart(20))
                            Dim R As GALBEREX.rapor_fat = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_fat)("MenuItem105")
                            R.ComboBox4.Text = Sozlukde_Bul("Satış Faturaları", L_LISAN)
                            R.Button1.PerformClick()
                            ' The invoice is found by the number Satis_Faturasi typed in, so other
                            ' invoices in the list do not matter.
                            Dim S As DataRow() = Son_Rapor().Select("a_bno = '" & BNO & "'")
                            Assert.Equal(1, S.Length)
                            Assert.Equal(Cari, CStr(S(0)("cari_kodu")))
                            Assert.Equal(40.0, CDbl(S(0)("a_kdvtop")), 2)
                            Assert.Equal(240.0, CDbl(S(0)("a_tuttop")), 2)
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Stok Cari: the sales of the chosen stock, per customer.</summary>
    <Fact>
    Public Sub Stok_cari_raporu_stogun_carisine_satisini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Satis_Faturasi(Cari, Stok)
                            Dim R As GALBEREX.rapor_stokcari = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_stokcari)("MenuItem226")
                            R.HL_Stok1.T_Kod.Text = Stok
                            Olay_Yardim.Birak(R.HL_Stok1.T_Kod)
                            R.Button2.PerformClick()
                            ' This report's result is read from the grid's data source, not from a
                            ' report viewer.
                            Dim T As DataTable = R.XGrid1.DataSource
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(Cari, NULA(T, 0, "Cari_Kod"))
                            Assert.Equal(2.0, NULD(T, 0, "Satis_Miktar"), 2)
                            Assert.Equal(240.0, NULD(T, 0, "S_Net_Tutar"), 2)
                            ' a received order from the selected line takes its net sold quantity
                            R.XGrid1.Rows(0).Selected = True
                            ' Label12.Tag is given the customer's a_id, read from the cari table
                            ' by code, before SimpleButton2 is pressed with the first grid row
                            ' selected.
                            R.Label12.Tag = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_id")
                            R.SimpleButton2.PerformClick()
                            ' The order detail is found through the customer's a_id and type 33.
                            ' Its quantity must equal the 2 units sold.
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT D.a_mik FROM " & KUL.tper & "sipdet AS D INNER JOIN " & KUL.tfrm & "cari AS C ON D.a_cari_id = C.a_id WHERE D.a_tur = 33 AND C.a_kod = @KOD", "@KOD", Cari), 0, "a_mik"), 2)
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Cari Stok: what the chosen customer bought; the order made from its bought list (Button5, BT_Sip1) goes in the user's warehouse.</summary>
    <Fact>
    Public Sub Cari_stok_raporu_carinin_aldigini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Satis_Faturasi(Cari, Stok)
                            Dim R As GALBEREX.rapor_caristok = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_caristok)("MenuItem227")
                            R.HL_Cari1.T_Kod.Text = Cari
                            Olay_Yardim.Birak(R.HL_Cari1.T_Kod)
                            R.Button1.PerformClick()
                            Dim T As DataTable = Son_Rapor()
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(Stok, NULA(T, 0, "Stok_Kod"))
                            Assert.Equal(2.0, NULD(T, 0, "T_Miktar"), 2)
                            Assert.Equal(40.0, NULD(T, 0, "T_Kdv"), 2)
                            ' After Button2, the second tab is used with its own customer box,
                            ' HL_Cari2, set to the same customer.
                            R.Button2.PerformClick()
                            R.TabControl1.SelectedTab = R.TabPage2
                            R.HL_Cari2.T_Kod.Text = Cari
                            Olay_Yardim.Birak(R.HL_Cari2.T_Kod)
                            R.Button5.PerformClick()
                            ' KUL.ID_DEPO is set to 2 just before the order button, so both the
                            ' detail and the master warehouse must come out as 2.
                            KUL.ID_DEPO = 2
                            R.CB_Sip1.SelectedValue = 33
                            R.BT_Sip1.PerformClick()
                            ' Detail and master are joined on type and id. The master is picked by
                            ' the customer id held in HL_Cari2.T_Kod.Tag.
                            Dim S As DataTable = Oturum.Tablo("SELECT DET.a_ambar_id, MAS.a_ambar_id AS mas_ambar FROM " & KUL.tper & "sipdet DET INNER JOIN " & KUL.tper & "sipmas MAS ON DET.a_tur = MAS.a_tur AND DET.a_id = MAS.a_id" &
                                " WHERE MAS.a_cari_id = @C", "@C", Val(R.HL_Cari2.T_Kod.Tag))
                            Assert.Equal(1, S.Rows.Count)
                            Assert.Equal({2.0, 2.0}, {NULD(S, 0, "a_ambar_id"), NULD(S, 0, "mas_ambar")})
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Stok envanteri (norbevo): the sold stock's quantity left and its value at the purchase price.</summary>
    <Fact>
    Public Sub Envanter_raporu_stogun_kalanini_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Stok_Ac is given 20 and 100. The line is later expected to start
                            ' with 20 and to value the stock at 100.
                            Dim Stok As String = Stok_Ac(20, 100)
                            Satis_Faturasi(Cari_Ac(), Stok)
                            Dim R As GALBEREX.rapor_norbevo = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_norbevo)("MenuItem267")
                            R.Button2.PerformClick()
                            ' Single fails if the stock code appears on no line or on more than
                            ' one.
                            Dim Satir As String = R.ListBox1.Items.Cast(Of Object).Select(Function(x) CStr(x)).Single(Function(x) x.Contains(Stok))
                            ' Columns are padded with spaces, so splitting on single spaces and
                            ' dropping empty pieces leaves just the words of the line.
                            Dim P As String() = Satir.Split(" "c).Where(Function(x) x <> "").ToArray()
                            Assert.StartsWith("20 ", Satir)
                            ' The last three words are the quantity left (-2 after selling 2), the
                            ' price 100, and the value -2 x 100 = -200. Both amounts are formatted
                            ' with ###,##0.00 in the current culture.
                            Assert.Equal({"-2", Format(100, "###,##0.00"), Format(-200, "###,##0.00")}, P.Skip(P.Length - 3).ToArray())
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Özel Günler: a customer's special day of today is listed; with Doğum Günleri, so is another customer's birthday of today; so are both
    ''' of 30.03 over a range that crosses a month.</summary>
    <Fact>
    Public Sub Ozel_gun_raporu_bugunku_gunleri_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Kart creates a customer through the CARI form with the given code,
                            ' lets Doldur fill extra fields before the save, and closes the form.
                            Dim Kart = Sub(Kod As String, Doldur As Action(Of GALBEREX.CARI))
                                           Dim F As New GALBEREX.CARI
                                           F.Show()
                                           F.S_Ekle.PerformClick()
                                           F.TextBox1.Text = Kod
                                           F.B_BUL.PerformClick()
                                           F.TextBox2.Text = "Cari " & Kod
                                           Doldur(F)
                                           F.B_KAYIT.PerformClick()
                                           F.Close()
                                       End Sub
                            Dim Kod1 As String = Oturum.Kod("G")
                            ' The first customer gets a special day dated today in tbl_ozelgun.
                            ' The second gets a TbTarih5 date 30 years back, with today's day and
                            ' month.
                            Kart(Kod1, Sub(F) F.tbl_ozelgun.Rows.Add(Date.Today, "Evlilik", "", "Yıl Dönümü"))
                            Dim Kod2 As String = Oturum.Kod("G")
                            Kart(Kod2, Sub(F) F.TbTarih5.Deger_Ata(Today.AddYears(-30)))
                            Dim R As GALBEREX.rapor_cariozelgun = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_cariozelgun)("MenuItem242")
                            ' CheckBox2 is checked before Button2 so the second customer's date is
                            ' listed too. Rows are found by the a_adi name that Kart built, "Cari
                            ' " plus the code.
                            R.CheckBox2.Checked = True
                            R.Button2.PerformClick()
                            Dim T As DataTable = R.DGV1.DataSource
                            Assert.Equal("Yıl Dönümü", CStr(T.Select("a_adi = 'Cari " & Kod1 & "'").Single()("a_tip")))
                            Assert.Equal("DOĞUM GÜNÜ", CStr(T.Select("a_adi = 'Cari " & Kod2 & "'").Single()("a_tip")))
                            ' over a range that crosses a month, 25.03 to 05.04: a special day and a birthday of 30.03
                            Dim Gun As New Date(Today.Year, 3, 30)
                            Dim Kod3 As String = Oturum.Kod("G")
                            Kart(Kod3, Sub(F) F.tbl_ozelgun.Rows.Add(Gun, "Evlilik", "", "Yıl Dönümü"))
                            Dim Kod4 As String = Oturum.Kod("G")
                            Kart(Kod4, Sub(F) F.TbTarih5.Deger_Ata(Gun.AddYears(-30)))
                            ' Dates are typed as day, month and the current year; 30.03 falls
                            ' between 25.03 and 05.04.
                            R.TbTarih1.TextBox1.Text = "25.03." & Today.Year
                            R.TbTarih2.TextBox1.Text = "05.04." & Today.Year
                            R.Button2.PerformClick()
                            T = R.DGV1.DataSource
                            Assert.Equal("Yıl Dönümü", CStr(T.Select("a_adi = 'Cari " & Kod3 & "'").Single()("a_tip")))
                            Assert.Equal("DOĞUM GÜNÜ", CStr(T.Select("a_adi = 'Cari " & Kod4 & "'").Single()("a_tip")))
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>Hareket Durumu: a sales line given a state and a date on the invoice's detail information (FATURA_DETBIL) is listed on that date.</summary>
    <Fact>
    Public Sub Hareket_raporu_durumu_verilen_satiri_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kod As String = Oturum.Kod("H")
                            ' A new movement state named "Durum " plus the code is saved first, so
                            ' the sales line can be given that name.
                            Dim H As New GALBEREX.HAREKETTUR
                            H.Show()
                            H.TextBox1.Text = Kod
                            H.B_BUL.PerformClick()
                            H.TextBox2.Text = "Durum " & Kod
                            H.B_KAYIT.PerformClick()
                            H.Close()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Kart(20)
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            F.Button7.PerformClick()
                            ' The FATURA_DETBIL callback is set up before MenuItem3 is pressed. It
                            ' writes the state name and today's date into the first line's a_durum
                            ' and a_atar, presses Button7 and closes.
                            Acilinca(Of GALBEREX.FATURA_DETBIL)(Sub(D)
                                                                    D.tablo.Rows(0)("a_durum") = "Durum " & Kod
                                                                    D.tablo.Rows(0)("a_atar") = Today
                                                                    D.Button7.PerformClick()
                                                                    D.Close()
                                                                End Sub)
                            F.MenuItem3.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            F.Close()
                            Dim R As GALBEREX.rapor_hareket = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_hareket)("MenuItem158")
                            R.ComboBox1.Text = Sozlukde_Bul("Hareket Durumu", L_LISAN)
                            R.Button1.PerformClick()
                            Dim T As DataTable = Son_Rapor()
                            Dim S As DataRow() = T.Select("stokkod = '" & Stok & "'")
                            Assert.Equal(1, S.Length)
                            Assert.Equal(Cari, CStr(S(0)("carikod")))
                            ' hdrm must carry the state name written in FATURA_DETBIL.
                            Assert.Equal("Durum " & Kod, CStr(S(0)("hdrm")))
                            Assert.Equal(2.0, CDbl(S(0)("a_mik")), 2)
                            ' The same form then runs Sevkiyat Raporu, which must also list the
                            ' stock exactly once.
                            R.ComboBox1.Text = Sozlukde_Bul("Sevkiyat Raporu", L_LISAN)
                            R.Button1.PerformClick()
                            Assert.Single(Son_Rapor().Select("a_kod = '" & Stok & "'"))
                            R.B_CIK.PerformClick()
                        End Sub)
    End Sub
    ''' <summary>Gelir tablosu (rapor_karzar): a line of a new table on an account code, saved under the table's name, takes that account's debit balance on Hesapla, and a confirmed recalculation for another period replaces it.</summary>
    <Fact>
    Public Sub Gelir_tablosu_hesap_satirina_borc_bakiyesini_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The account code is 78 followed by the time as HHmmss and tenths of
                            ' a second. The table line codes below put 9 or 8 in front of it.
                            Dim KOD As String = "78" & Date.Now.ToString("HHmmssf")
                            ' The new account's a_id is one above the largest in muhpln; COALESCE
                            ' makes it 1 for an empty table.
                            Dim HID As Long = CLng(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS n FROM " & KUL.tfrm & "muhpln").Rows(0)(0))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhpln (a_id, a_kod, a_adi, a_tur, a_calis) VALUES (@ID, @KOD, N'Test', N'T', N'E')", "@ID", HID, "@KOD", KOD)
                            ' One mizdet row for the new account id, dated today, with debit 120
                            ' and credit 20, which gives a debit balance of 120 - 20 = 100.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "mizdet (a_tur, a_id, a_sira, a_kod, a_borc, a_alacak, a_tarih) VALUES (45, -1, 1, @HID, 120, 20, @T)", "@HID", HID, "@T", Date.Today)
                            Dim F As New GALBEREX.rapor_karzar
                            F.Show()
                            ' The line code is 9 plus the account code. ComboBox1 and ComboBox2
                            ' pick account and debit balance, and TextBox3 names the account.
                            F.TextBox1.Text = "9" & KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Hesap " & KOD
                            F.ComboBox1.Text = "Hesap"
                            F.ComboBox2.Text = "Borç Bakiyesi"
                            F.TextBox3.Text = KOD
                            F.B_KAYIT.PerformClick()
                            Dim ADI As String = Oturum.Kod("GT")
                            ' ADI is typed into TextBox6 after Button10 and chosen again in
                            ' ComboBox3 after Button11, so the rows checked below belong to that
                            ' table's F.MID.
                            F.Button10.PerformClick()
                            F.TextBox6.Text = ADI
                            F.Button15.PerformClick()
                            F.Button11.PerformClick()
                            F.ComboBox3.Text = ADI
                            F.Button13.PerformClick()
                            F.Button3.PerformClick()
                            F.Button19.PerformClick()
                            ' The result is read directly from malitablo by the table's MID and
                            ' the line code: 120 - 20 = 100.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_caridon FROM " & KUL.tfrm & "malitablo WHERE a_mid = @MID AND a_kod = @KOD", "@MID", F.MID, "@KOD", "9" & KOD)
                            Assert.Equal(100.0, NULD(T, 0, "a_caridon"), 2)
                            ' Recalculated, once confirmed, for a year with no movement: the line goes to 0
                            F.Button3.PerformClick()
                            ' The year 2000 has no row for the new account, so the debit balance
                            ' recalculates to 0.
                            F.TextBox7.Text = "01.01.2000" : F.TextBox8.Text = "31.12.2000"
                            F.Button19.PerformClick()
                            T = Oturum.Tablo("SELECT a_caridon FROM " & KUL.tfrm & "malitablo WHERE a_mid = @MID AND a_kod = @KOD", "@MID", F.MID, "@KOD", "9" & KOD)
                            Assert.Equal(0.0, NULD(T, 0, "a_caridon"), 2)
                            ' Yeni after finding a saved line starts a new one: a fresh code is added beside it
                            F.TextBox1.Text = "9" & KOD
                            F.B_BUL.PerformClick()
                            ' B_YENI after finding the 9 line starts a blank one, and the 8 code
                            ' is then saved as its own row of the same table.
                            F.B_YENI.PerformClick()
                            F.TextBox1.Text = "8" & KOD
                            F.TextBox2.Text = "Yeni " & KOD
                            F.B_KAYIT.PerformClick()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "malitablo WHERE a_mid = @MID AND a_kod = @KOD", "@MID", F.MID, "@KOD", "8" & KOD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
