' Drives the smaller stock windows the way a user would, each test inside Arayuz.Calistir after
' Oturum.Ac. Each test makes its own stock card with Belge_Yardim.Stok_Ac. Rows that would
' otherwise need earlier documents are written straight into the database. The test then fills the
' form's controls, clicks its buttons and checks the tables through Oturum.Tablo or the form's
' grid. Stok_Id and Miktar_Koy are shared by the tests: the first turns a fresh code into its card
' id, the second gives a card a quantity on both stok and stokdeg. Some windows come from
' GALBEREX.genel or Ana_Menu_Testleri.Menuden_Ac instead of New.
Imports eyaz.eyazdll4

''' <summary>
''' The smaller stock windows as a user meets them: merging two cards (STOK_BIRLES), lots in and out (STOK_LOT_GIR /
''' STOK_LOT_CIK), the warehouse quantities (STOK_MIKTAR), the movement list (F_STOKHRK) and the day's exchange rates
''' (DOVIZFIY, read back by doviz_bil).
''' </summary>
Public Class Stok_Arac_Testleri
    ''' <summary>
    ''' Reads row 0 of the lookup, so the code must belong to exactly one card; every caller passes
    ''' a code just made by Belge_Yardim.Stok_Ac.
    ''' </summary>
    Private Shared Function Stok_Id(ByVal KOD As String) As Long
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD), 0, "a_id"))
    End Function

    ''' <summary>Puts Kalan of the stock into warehouse 1, on its card and on its warehouse row.</summary>
    Private Shared Sub Miktar_Koy(ByVal ID As Long, ByVal Kalan As Double)
        ' The card's totals are set as if all of Kalan came in: Kalan 4 gives a_giren 4, a_cikan
        ' 0, a_kalan 4.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_giren = @M, a_cikan = 0, a_kalan = @M WHERE a_id = @ID", "@M", Kalan, "@ID", ID)
        ' This inserts rather than updates the warehouse-1 row, so each test calls it at most once
        ' per card.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_giren, a_cikan, a_kalan) VALUES (@ID, 1, @M, 0, @M)", "@M", Kalan, "@ID", ID)
    End Sub

    ''' <summary>
    ''' Merges a source card holding 4 into a target holding 10 and expects the source card and its
    ''' warehouse row at 0, and the target's both at 14 (4 + 10).
    ''' </summary>
    <Fact>
    Public Sub Stok_karti_digerine_birlestirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Both cards are made with the same arguments, the source first.
                            Dim KAYNAK As String = Belge_Yardim.Stok_Ac(18, 10), HEDEF As String = Belge_Yardim.Stok_Ac(18, 10)
                            Miktar_Koy(Stok_Id(KAYNAK), 4) : Miktar_Koy(Stok_Id(HEDEF), 10)
                            Dim F As New GALBEREX.STOK_BIRLES
                            F.MdiParent = GALBEREX.genel.F_ANA : F.Show()
                            ' Each code goes through Olay_Yardim.Birak right after it is set,
                            ' source before target, and only then is Button3 clicked.
                            F.TextBox1.Text = KAYNAK : Olay_Yardim.Birak(F.TextBox1)
                            F.TextBox3.Text = HEDEF : Olay_Yardim.Birak(F.TextBox3)
                            F.Button3.PerformClick()
                            ' The form is closed before the tables are read.
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT S.a_kod, S.a_kalan, D.a_kalan AS dkalan FROM " & KUL.tfrm & "stok AS S INNER JOIN " & KUL.tfrm & "stokdeg AS D ON D.a_id = S.a_id WHERE S.a_kod IN (@K, @H) ORDER BY S.a_kod", "@K", KAYNAK, "@H", HEDEF)
                            ' Row 0 is taken as the source because the query sorts by a_kod, so
                            ' this relies on KAYNAK's code sorting before HEDEF's.
                            Assert.Equal({0.0, 0.0, 14.0, 14.0}, {NULD(T, 0, "a_kalan"), NULD(T, 0, "dkalan"), NULD(T, 1, "a_kalan"), NULD(T, 1, "dkalan")})
                        End Sub)
    End Sub

    ''' <summary>The source's quantity in a warehouse where the target has no row goes over to the target.</summary>
    <Fact>
    Public Sub Birlestirmede_hedefte_olmayan_depo_aktarilir()
        ' Only the source gets a stokdeg row here, so the target starts with no warehouse row at
        ' all.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KAYNAK As String = Belge_Yardim.Stok_Ac(18, 10), HEDEF As String = Belge_Yardim.Stok_Ac(18, 10)
                            Miktar_Koy(Stok_Id(KAYNAK), 4)
                            Dim F As New GALBEREX.STOK_BIRLES
                            F.MdiParent = GALBEREX.genel.F_ANA : F.Show()
                            F.TextBox1.Text = KAYNAK : Olay_Yardim.Birak(F.TextBox1)
                            F.TextBox3.Text = HEDEF : Olay_Yardim.Birak(F.TextBox3)
                            F.Button3.PerformClick()
                            F.Close()
                            ' After the merge, the target has one row: warehouse 1 with the
                            ' source's 4.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_ambid, a_kalan FROM " & KUL.tfrm & "stokdeg WHERE a_id = @H", "@H", Stok_Id(HEDEF))
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal({1.0, 4.0}, {NULD(T, 0, "a_ambid"), NULD(T, 0, "a_kalan")})
                        End Sub)
    End Sub

    ''' <summary>Five of a lot come in on one line; three go out of it on another, chosen from the lots in the warehouse.</summary>
    <Fact>
    Public Sub Lot_girilir_ve_cikilir()
        ' A kind 16 entry of 5 goes into a lot, then a kind 17 exit of 3 is taken from it.
        ' LOT_Fis_Id reuses the stock id, as there is no real slip.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10), LOT As String = Oturum.Kod("L")
                            Dim ID As Long = Stok_Id(KOD)
                            Dim G As New GALBEREX.STOK_LOT_GIR(Nothing)
                            G.LOT_Stok_Id = ID : G.LOT_Stok_Kodu = KOD : G.LOT_Stok_Miktar = 5
                            G.LOT_Fis_Tur = 16 : G.LOT_Fis_Id = ID : G.LOT_Fis_Sira = 1 : G.LOT_Depo = 1
                            G.Show()
                            ' Row 0 of the entry grid gets the lot number and 5, which matches
                            ' LOT_Stok_Miktar.
                            Belge_Yardim.Hucre_Yaz(G.DGV1, 0, "a_lotno", LOT)
                            Belge_Yardim.Hucre_Yaz(G.DGV1, 0, "a_giren", 5.0)
                            G.B_KAYIT.PerformClick()
                            G.Close()
                            Dim C As New GALBEREX.STOK_LOT_CIK
                            C.LOT_Stok_Id = ID : C.LOT_Stok_Kodu = KOD : C.LOT_Stok_Miktar = 3
                            C.LOT_Fis_Tur = 17 : C.LOT_Fis_Id = ID : C.LOT_Fis_Sira = 1 : C.LOT_Depo_Cik = 1
                            C.Show()
                            ' Control.OnDoubleClick is protected, so it is called by reflection on
                            ' the inner grid after row 0 is marked as selected; this is how the
                            ' lot on that row is chosen for the exit.
                            C.DGV1.X_Secili_Satir = 0
                            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C.DGV1.GridControl1.Izgara, New Object() {EventArgs.Empty})
                            C.B_KAYIT.PerformClick()
                            C.Close()
                            ' Sorting by a_tur puts the kind 16 entry row before the kind 17 exit
                            ' row.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_tur, a_lotno, a_giren, a_cikan, a_depo_id FROM " & KUL.tfrm & "stokparti WHERE a_stok_id = @ID ORDER BY a_tur", "@ID", ID)
                            Assert.Equal(2, T.Rows.Count)
                            ' Values are compared as text: the entry row reads "5" in and "0" out,
                            ' the exit row "0" in and "3" out.
                            Assert.Equal({LOT, "5", "0", LOT, "0", "3"}, {NULA(T, 0, "a_lotno"), NULA(T, 0, "a_giren"), NULA(T, 0, "a_cikan"), NULA(T, 1, "a_lotno"), NULA(T, 1, "a_giren"), NULA(T, 1, "a_cikan")})
                        End Sub)
    End Sub

    ''' <summary>A lot taken out on a warehouse transfer (kind 49, mirrored as kind 50 into the receiving warehouse) and then deleted leaves neither row.</summary>
    <Fact>
    Public Sub Transferde_silinen_lot_giris_kaydini_da_siler()
        ' Takes 3 out of a lot on a kind 49 transfer from warehouse 1 to 2, saves, then deletes
        ' the saved line and expects no kind 49 or 50 row for the stock.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10), LOT As String = Oturum.Kod("L")
                            Dim ID As Long = Stok_Id(KOD)
                            ' The lot's entry is written directly as kind 16 with 5 in warehouse
                            ' 1, so the exit window has a lot to pick.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokparti (a_tur, a_id, a_sira, a_stok_id, a_lotno, a_giren, a_cikan, a_depo_id) VALUES (16, @ID, 1, @ID, @LOT, 5, 0, 1)", "@ID", ID, "@LOT", LOT)
                            Dim C As New GALBEREX.STOK_LOT_CIK
                            C.LOT_Stok_Id = ID : C.LOT_Stok_Kodu = KOD : C.LOT_Stok_Miktar = 3
                            C.LOT_Fis_Tur = 49 : C.LOT_Fis_Id = ID : C.LOT_Fis_Sira = 1 : C.LOT_Depo_Cik = 1 : C.LOT_Depo_Gir = 2
                            C.Show()
                            C.DGV1.X_Secili_Satir = 0
                            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C.DGV1.GridControl1.Izgara, New Object() {EventArgs.Empty})
                            C.B_KAYIT.PerformClick()
                            ' Row 0 of DGV2, the saved exit, is selected before B_SIL so that the
                            ' delete has a target.
                            C.DGV2.GridView1.SelectRow(0)
                            C.B_SIL.PerformClick()
                            C.Close()
                            ' Only kinds 49 and 50 are checked; the kind 16 entry inserted above
                            ' is expected to stay.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_tur FROM " & KUL.tfrm & "stokparti WHERE a_stok_id = @ID AND a_tur IN (49, 50)", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A card with 7 in warehouse 1 shows as one row with a_kalan 7. BUL_KOD is called before Show.
    ''' </summary>
    <Fact>
    Public Sub Depo_miktarlari_gosterilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Miktar_Koy(Stok_Id(KOD), 7)
                            Dim F As New GALBEREX.STOK_MIKTAR
                            F.BUL_KOD(KOD)
                            F.Show()
                            Assert.Equal(1, F.DGV1.GridView1.RowCount)
                            Assert.Equal(7.0, F.DGV1.X_NULD(0, "a_kalan"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Rates are set on the exchange-rate window, saved, and then read back through doviz_bil as a
    ''' converted amount.
    ''' </summary>
    <Fact>
    Public Sub Doviz_kuru_girilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.DOVIZFIY
                            F.MdiParent = GALBEREX.genel.F_ANA : F.Show()
                            Dim K As DataTable = F.DGV1.DataSource
                            Assert.True(K.Rows.Count > 0)
                            ' no blank row to type into: Mono's grid fell over when one was left by Tab
                            Assert.Equal(K.Rows.Count, F.DGV1.Rows.Count)
                            ' The id of the first currency row is kept so that doviz_bil can
                            ' select the same currency later.
                            Dim DID As Long = K.Rows(0)("a_id")
                            ' The rates are written into the bound DataTable's "Alış" and "Satış"
                            ' columns, not into grid cells, before B_KAYIT saves them.
                            K.Rows(0)("Alış") = 34.25 : K.Rows(0)("Satış") = 34.5
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim B As New GALBEREX.doviz_bil
                            B.Show()
                            ' doviz_kodlari is called before ComboBox4.SelectedValue is set to
                            ' DID; the date is today and the amount is 100.
                            B.doviz_kodlari()
                            B.KURTARIHI.Text = TTAR.TARIH
                            B.TextBox15.Text = "100"
                            B.ComboBox4.SelectedValue = DID
                            B.Button1.PerformClick()
                            ' 100 × 34.5 = 3450, so the selling rate is the one used; the buying
                            ' rate 34.25 would give 3425.
                            Assert.Equal(3450.0, Val(V_SIL(B.FIYAT.Text)))
                            B.Close()
                        End Sub)
    End Sub
    ''' <summary>The picker's rows go into tbl_gsmik as STOK_Y's Min/Max button puts them; a minimum typed for warehouse 1 is kept.</summary>
    <Fact>
    Public Sub Depo_min_max_yazilir()
        ' The Min/Max window lists the cards whose ids are in tbl_gsmik for the current user. The
        ' user's old rows are cleared and only this card is added.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ID As Long = Stok_Id(Belge_Yardim.Stok_Ac(18, 10))
                            Miktar_Koy(ID, 7)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_gsmik WHERE a_user = @U", "@U", Val(KUL.KOD))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_gsmik (a_user, a_id) VALUES (@U, @ID)", "@U", Val(KUL.KOD), "@ID", ID)
                            Dim F As New GALBEREX.Stok_MinMax
                            F.Show()
                            ' norbevo_1 shows warehouse 1's a_kalan, 7 from Miktar_Koy.
                            Assert.Equal(7.0, F.XGrid1.X_NULD(0, "norbevo_1"))
                            Belge_Yardim.Hucre_Yaz(F.XGrid1, 0, "min_1", 3.0)
                            Belge_Yardim.Hucre_Yaz(F.XGrid1, 0, "max_1", 20.0)
                            ' Button3 writes the typed 3 and 20 into stokdeg's a_minstok and
                            ' a_maxstok; the check also confirms that a_kalan stays 7.
                            F.Button3.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_minstok, a_maxstok, a_kalan FROM " & KUL.tfrm & "stokdeg WHERE a_id = @ID AND a_ambid = 1", "@ID", ID)
                            Assert.Equal({3.0, 20.0, 7.0}, {NULD(T, 0, "a_minstok"), NULD(T, 0, "a_maxstok"), NULD(T, 0, "a_kalan")})
                        End Sub)
    End Sub

    ''' <summary>
    ''' The card is made with 12.5 as its second argument, and both price rows 0 and 1 of GridFiyat
    ''' show 12.5 in the TL column. C_KODU is "0" and DOLDUR runs before Show.
    ''' </summary>
    <Fact>
    Public Sub Stok_fiyatlari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 12.5)
                            Dim F As New GALBEREX.STOKFIYAT
                            F.S_KODU.Text = KOD : F.C_KODU.Text = "0"
                            F.DOLDUR()
                            F.Show()
                            Assert.Equal(12.5, F.GridFiyat.X_NULD(0, "TL"))
                            Assert.Equal(12.5, F.GridFiyat.X_NULD(1, "TL"))
                            F.Close()
                            ' Stok_Info comes from GALBEREX.genel; its first list item shows the
                            ' price with four decimals, "12.5000".
                            Dim I As GALBEREX.Stok_Info = GALBEREX.genel.F_STOKINFO
                            I.BUL_ID(Stok_Id(KOD))
                            Assert.Equal(KOD, I.LSKOD.Text)
                            Assert.Contains("12.5000", I.ListBox1.Items(0).ToString)
                        End Sub)
    End Sub
    ''' <summary>The movement window the documents point at their line's stock: an out slip's line is listed.</summary>
    <Fact>
    Public Sub Stok_hareketleri_listelenir()
        ' Cikis_Fisi makes an out slip for the card and its window is closed right away. The
        ' movement list then holds that one line, with a_gc "C" and miktar "3".
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Stok_Islem_Testleri.Cikis_Fisi(KOD).Close()
                            Dim H As GALBEREX.STOK_HRKT = GALBEREX.genel.F_STOKHRK
                            ' The filters are set before HareketBulGetir reads them: no customer
                            ' (0), no slip kind (0), today's date.
                            H.Stok_ID = Stok_Id(KOD) : H.Cari_ID = 0 : H.FTUR = 0 : H.Tarih = TTAR.TARIH
                            ' The form is the shared one from GALBEREX.genel, so it is shown and
                            ' hidden through Visible instead of being made with New and closed.
                            H.Visible = True
                            H.HareketBulGetir()
                            Assert.Equal(1, H.XGrid2.GridView1.RowCount)
                            Assert.Equal({"C", "3"}, {H.XGrid2.X_NULA(0, "a_gc"), H.XGrid2.X_NULA(0, "miktar")})
                            H.Visible = False
                        End Sub)
    End Sub

    ''' <summary>The order window of a stock: a received order's line is listed with what is left of it.</summary>
    <Fact>
    Public Sub Stok_siparisleri_listelenir()
        ' Opens a kind 33 order of 5 for a new customer; nothing has been delivered, so kalan is
        ' the full 5.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Belge_Yardim.Siparis_Ac(33, Belge_Yardim.Cari_Ac(), KOD, 5, 10)
                            Dim S As GALBEREX.STOK_SIPHAR = GALBEREX.genel.F_STOKSIPHAR
                            ' Same filter setup as the movement list: no customer, no slip kind,
                            ' today.
                            S.Stok_ID = Stok_Id(KOD) : S.Cari_ID = 0 : S.FTUR = 0 : S.Tarih = TTAR.TARIH
                            S.Visible = True
                            S.SIP_BUL()
                            Assert.Equal(1, S.XGrid2.GridView1.RowCount)
                            Assert.Equal(5.0, S.XGrid2.X_NULD(0, "kalan"))
                            S.Visible = False
                        End Sub)
    End Sub

    ''' <summary>A lot taken in on a stock in slip (its line's "Seri Lot Çıkışı") is found by the lot query (STOK_LOT_SOR) among the entries.</summary>
    <Fact>
    Public Sub Lot_sorgusu_giris_fisindeki_lotu_bulur()
        ' Takes lot entries on an in slip and checks that STOK_LOT_SOR finds the lot with its
        ' quantity 3.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10), LOT As String = Oturum.Kod("L")
                            Dim G As GALBEREX.STOK_ISLEM_G = Stok_Islem_Testleri.Giris_Fisi(KOD)
                            ' Arayuz.Acilinca is set up before SimpleButton2 is clicked, so the
                            ' lot window that the click opens is filled, saved and closed by this
                            ' handler.
                            Arayuz.Acilinca(Of GALBEREX.STOK_LOT_GIR)(Sub(L)
                                                                         Belge_Yardim.Hucre_Yaz(L.DGV1, 0, "a_lotno", LOT)
                                                                         Belge_Yardim.Hucre_Yaz(L.DGV1, 0, "a_giren", 3.0)
                                                                         L.B_KAYIT.PerformClick()
                                                                         L.Close()
                                                                     End Sub)
                            G.ComboBox7.Text = "Seri Lot Çıkışı"
                            G.SimpleButton2.PerformClick()
                            ' Application.DoEvents runs pending window messages before the slip is
                            ' closed.
                            Application.DoEvents()
                            G.Close()
                            Dim F As GALBEREX.STOK_LOT_SOR = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.STOK_LOT_SOR)("MenuItem231")
                            ' Movement kind 1 and the lot number narrow the search to this entry.
                            F.CB_Hareket.SelectedValue = 1
                            F.TM_LotNO.Metin.Text = LOT
                            F.Btn_Bul.PerformClick()
                            Dim T As DataTable = F.DGV1.DataSource
                            F.Close()
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal({KOD, "3"}, {NULA(T, 0, "a_kod"), NULA(T, 0, "a_lotadet")})
                        End Sub)
    End Sub

    ''' <summary>
    ''' The scale's PLU file: PLU Gönder (PLU_AT) writes the cards that carry a PLU number; PLU Al (PLU_AL) reads such a file
    ''' back and writes each line's price onto its card.
    ''' </summary>
    <Fact>
    Public Sub Plu_dosyasi_gonderilir_ve_fiyati_geri_alinir()
        ' The card's PLU number is set to its own code, so its file line starts with KOD and ";".
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_tplu = @P WHERE a_kod = @K", "@P", KOD, "@K", KOD)
                            Dim A As GALBEREX.PLU_AT = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PLU_AT)("MenuItem125")
                            Dim Satir As String = A.PLU_Satirlari(A.Listele()).Single(Function(x) x.StartsWith(KOD & ";"))
                            A.Close()
                            ' A line reads PLU;code;name;price, and the price has two decimals: 10
                            ' becomes "10.00".
                            Assert.Equal(KOD & ";" & KOD & ";Test Stok " & KOD & ";10.00", Satir)
                            Dim L As GALBEREX.PLU_AL = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PLU_AL)("MenuItem131")
                            ' The same line with the price changed to 12.50 is read back; Aktar
                            ' reports one card written, and the card's a_sfiyat becomes 12.5.
                            Assert.Equal(1, L.Aktar(L.PLU_Oku({Satir.Replace(";10.00", ";12.50")})))
                            L.Close()
                            Assert.Equal(12.5, NULD(Oturum.Tablo("SELECT a_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD), 0, "a_sfiyat"))
                        End Sub)
    End Sub

    ''' <summary>A card found by its barcode in Stok Sorgulama (STOK_SORGU), listed in Stok Barkod Tanımları (S_BARKOD) and printed on the price labels (STOK_FETIKET).</summary>
    <Fact>
    Public Sub Barkodlu_kart_sorgulanir_ve_etiketi_basilir()
        ' Gives a new card a barcode made with Oturum.Kod("8"), then finds the card by that
        ' barcode in three windows.
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10), BARKOD As String = Oturum.Kod("8")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_barkod = @B WHERE a_kod = @K", "@B", BARKOD, "@K", KOD)
                            Dim S As GALBEREX.STOK_SORGU = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.STOK_SORGU)("MenuItem195")
                            S.TextBox1.Text = BARKOD
                            Dim T As DataTable = S.Listele()
                            S.Close()
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(KOD, NULA(T, 0, "a_kod"))
                            Dim B As GALBEREX.S_BARKOD = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.S_BARKOD)("MenuItem126")
                            B.TextBox1.Text = KOD
                            Assert.Equal(BARKOD, NULA(B.Listele(), 0, "a_barkod"))
                            B.Close()
                            ' Typing the barcode into the label window, listing and clicking B_YAZ
                            ' opens an FR_Goster child of F_ANA.
                            Dim E As GALBEREX.STOK_FETIKET = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.STOK_FETIKET)("MenuItem44")
                            E.TextBox1.Text = BARKOD
                            E.Listele()
                            E.B_YAZ.PerformClick()
                            ' The last FR_Goster among the MDI children is taken as the one B_YAZ
                            ' just opened; its data carries the card's price of 10.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_fetiket.frx", R.R_DOSYA)
                            Assert.Equal(10.0, NULD(R.R_VERI, 0, "a_sfiyat"))
                            R.Close()
                            E.Close()
                        End Sub)
    End Sub
End Class
