' Clicks through the GALBEREX product tree, price list, price update and production plan forms
' inside Arayuz.Calistir. It then checks the rows written under KUL.tfrm and KUL.tper, or the data
' and report file handed to the newest FR_Goster. Agac saves a one-line tree and returns
' STOK_PAKET open, Fiyat_Listele lists a code range on FIYAT_DUZELT and ticks the chosen cards,
' and Plan_Ekle saves a plan and returns its id. Dialogs that a button opens (EK_NOTLAR, STOK_Y)
' are answered by a handler given to Arayuz.Acilinca before that button is clicked.
Imports eyaz.eyazdll4

''' <summary>
''' Buttons of the stock forms that did nothing before: the product tree's print, notes, price update and copy, the price list's
''' barcode labels, the price update screen's cash-register price change.
''' </summary>
Public Class Stok_Olay_Testleri
    ''' <summary>A product tree with one material line, saved through STOK_PAKET and left open.</summary>
    Private Shared Function Agac(ByVal AGAC_KOD As String, ByVal HAM As String) As GALBEREX.STOK_PAKET
        Dim P As New GALBEREX.STOK_PAKET
        P.Show()
        ' Button3 starts a new tree, and TextBox7 takes its code.
        P.Button3.PerformClick()
        P.TextBox7.Text = AGAC_KOD
        ' The tree's own card is a fresh one from Stok_Ac(18, 0). Leaving its box loads the card
        ' before any lines are added.
        P.TextBox19.Text = Belge_Yardim.Stok_Ac(18, 0)
        Olay_Yardim.Birak(P.TextBox19)
        ' A grid row is added first, so Hucre_Yaz has a row 0 to receive the material code HAM and
        ' its quantity 2.
        P.DGV3.GridView1.AddNewRow()
        Belge_Yardim.Hucre_Yaz(P.DGV3, 0, "a_skod", HAM)
        Belge_Yardim.Hucre_Yaz(P.DGV3, 0, "a_mik", 2.0)
        ' Button7 saves the tree. Callers read its id from K_ID or print it, and they must close
        ' the form.
        P.Button7.PerformClick()
        Return P
    End Function

    <Fact>
    Public Sub Urun_agaci_yazdirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim P As GALBEREX.STOK_PAKET = Agac(Oturum.Kod("A"), HAM)
                            ' Button23 prints the tree. The newest FR_Goster must use
                            ' r_uretger01.frx and get one row: the single material line, with the
                            ' tree's code beside it.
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
                            ' The handler is registered before Button20 because the notes form
                            ' opens from that click. The handler types the note, saves with XKAYIT
                            ' and closes.
                            Arayuz.Acilinca(Of GALBEREX.EK_NOTLAR)(Sub(N)
                                                                      N.TextBox1.Text = NOT_
                                                                      N.XKAYIT.PerformClick()
                                                                      N.Close()
                                                                  End Sub)
                            P.Button20.PerformClick()
                            Dim ID As Long = Val(P.K_ID.Text)
                            P.Close()
                            ' The note is stored in nots under a_tur 63, with the tree's K_ID as
                            ' a_id.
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
                            ' a_beden is set so the label data can be checked for a card field
                            ' beyond the code.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_beden = N'XL' WHERE a_kod = @K", "@K", KOD)
                            Dim F As New GALBEREX.FListe
                            F.Show()
                            ' Button2 starts a new price list with one line for the card. Button11
                            ' prints barcode labels for its lines through stok_bar_1.frx.
                            F.Button2.PerformClick()
                            F.XGrid1.GridView1.AddNewRow()
                            Belge_Yardim.Hucre_Yaz(F.XGrid1, 0, "SKOD", KOD)
                            F.Button11.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("stok_bar_1.frx", R.R_DOSYA)
                            ' There must be one label row for the one list line, carrying the
                            ' card's code and the XL written above.
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(KOD, NULA(R.R_VERI, 0, "a_kod"))
                            Assert.Equal("XL", NULA(R.R_VERI, 0, "a_beden"))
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
                            ' CheckBox1 turns on the code range. With KOD as both ends, Button1
                            ' must list the one card.
                            F.CheckBox1.Checked = True
                            F.TextBox1.Text = KOD
                            F.TextBox2.Text = KOD
                            F.Button1.PerformClick()
                            Assert.Equal(1, F.XGrid1.RowCount)
                            ' The card is ticked through a_sec before the change is applied on
                            ' TabPage4.
                            F.XGrid1.GridView1.SetRowCellValue(0, "a_sec", True)
                            F.TabControl1.SelectedTab = F.TabPage4
                            F.ComboBox17.SelectedIndex = 1
                            ' The choice at ComboBox17 index 1 is what SimpleButton26 writes, and
                            ' the test expects it as H in a_ykfiydeg.
                            F.SimpleButton26.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_ykfiydeg FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD)
                            Assert.Equal("H", NULA(T, 0, "a_ykfiydeg"))
                        End Sub)
    End Sub

    ''' <summary>Alış and Satış Kdv Oranı (Grup Bilgi Güncelleme) are written to the ticked cards only.</summary>
    <Fact>
    Public Sub Kdv_oranlari_secili_kartlara_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As String = Belge_Yardim.Stok_Ac(18, 10), B As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            ' A and B are listed with only A ticked. On TabPage3, Tsayi1 takes the
                            ' purchase rate 8, which Button12 writes.
                            Fiyat_Listele(F, {A, B}, {A})
                            F.TabControl1.SelectedTab = F.TabPage3
                            F.Tsayi1.TextBox1.Text = "8"
                            F.Button12.PerformClick()
                            ' The list is built and A ticked again before the sales rate is set,
                            ' so the second update does not depend on the grid as the first update
                            ' left it.
                            Fiyat_Listele(F, {A, B}, {A})
                            F.Tsayi2.TextBox1.Text = "1"
                            F.Button13.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_kod, a_alkdvor, a_sakdvor FROM " & KUL.tfrm & "stok WHERE a_kod IN (@A, @B) ORDER BY a_kod", "@A", A, "@B", B)
                            ' ORDER BY a_kod may put A second, so SA is A's row index and 1 − SA
                            ' is B's.
                            Dim SA As Integer = If(NULA(T, 0, "a_kod") = A, 0, 1)
                            ' A must get 8 as its purchase rate and 1 as its sales rate. B, never
                            ' ticked, must keep 18 for both.
                            Assert.Equal({8.0, 1.0, 18.0, 18.0}, {NULD(T, SA, "a_alkdvor"), NULD(T, SA, "a_sakdvor"), NULD(T, 1 - SA, "a_alkdvor"), NULD(T, 1 - SA, "a_sakdvor")})
                        End Sub)
    End Sub

    ''' <summary>Stok Depo Seviyelerini Güncelle writes the levels of the chosen warehouse to a ticked card that has no row there yet.</summary>
    <Fact>
    Public Sub Depo_seviyesi_yeni_karta_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            Fiyat_Listele(F, {A}, {A})
                            F.TabControl1.SelectedTab = F.TabPage2
                            F.ComboBox22.SelectedIndex = 1
                            ' The second depot in ComboBox22 is chosen. Its id is read from the
                            ' item text, ten characters starting at position 200.
                            Dim DEPO As Long = CLng(Val(Trim(Mid(F.ComboBox22.Text, 200, 10))))
                            F.Tsayi5.TextBox1.Text = "3"
                            F.Tsayi6.TextBox1.Text = "9"
                            ' SimpleButton5 writes min 3 and max 9. A has no stokdeg row for that
                            ' depot yet, so exactly one row must be created.
                            F.SimpleButton5.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT d.a_minstok, d.a_maxstok FROM " & KUL.tfrm & "stokdeg d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_id WHERE s.a_kod = @A AND d.a_ambid = @D", "@A", A, "@D", DEPO)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal({3.0, 9.0}, {NULD(T, 0, "a_minstok"), NULD(T, 0, "a_maxstok")})
                        End Sub)
    End Sub

    ''' <summary>İskonto Güncelle with the wholesale online discount writes the rate and the price it leaves (200 less 15%).</summary>
    <Fact>
    Public Sub Internet_toptan_iskontosu_fiyati_yeniden_hesaplar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' The base online wholesale price is set to 200 straight in the table,
                            ' so the result can be traced.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_intpfiyat = 200 WHERE a_kod = @A", "@A", A)
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            Fiyat_Listele(F, {A}, {A})
                            F.TabControl1.SelectedTab = F.TabPage4
                            ' ComboBox18 index 8 picks the discount kind and TNsayi3 takes its
                            ' rate 15. SimpleButton1 must write 15 to a_intpfisk and 200 × (1 −
                            ' 0.15) = 170 to a_int_sfiyat.
                            F.ComboBox18.SelectedIndex = 8
                            F.TNsayi3.TextBox1.Text = "15"
                            F.SimpleButton1.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_intpfisk, a_int_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @A", "@A", A)
                            Assert.Equal({15.0, 170.0}, {NULD(T, 0, "a_intpfisk"), NULD(T, 0, "a_int_sfiyat")})
                        End Sub)
    End Sub

    ''' <summary>A plan of 10 on tree AGAC, started with Ekle on the list page and saved; its id.</summary>
    Friend Shared Function Plan_Ekle(ByVal U As GALBEREX.URETIM_PLANLAMA, ByVal AGAC As String) As Long
        ' B_EKLE starts a plan from the list page. TM_KOD gets a fresh code and TB_UAID the tree's
        ' code.
        U.B_EKLE.PerformClick()
        U.TM_KOD.Metin.Text = Oturum.Kod("P")
        U.TB_UAID.Metin.Text = AGAC
        ' the box is left: the entry box tells its form through its text box's Leave
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(U.TB_UAID.Metin, New Object() {EventArgs.Empty})
        U.TN_MIKTAR.TextBox1.Text = "10"
        U.B_KAYDET.PerformClick()
        ' The saved id is read from KKON's Tag. Appending an empty string turns a missing Tag into
        ' text, which Val reads as 0, the value the test rejects.
        Return CLng(Val(U.KKON.Tag & ""))
    End Function

    <Fact>
    Public Sub Uretim_plani_tamamlandi_isaretlenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AGAC As String = Oturum.Kod("A")
                            ' The tree is inserted directly into uagacmas with a_tur 63 and the
                            ' next id (the highest plus one, or 1 on an empty table). Its code
                            ' also serves as its description.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_kod, a_ack) SELECT 63, COALESCE(MAX(a_id), 0) + 1, @K, @K FROM " & KUL.tper & "uagacmas", "@K", AGAC)
                            Dim U As New GALBEREX.URETIM_PLANLAMA
                            U.Show()
                            Dim ID As Long = Plan_Ekle(U, AGAC)
                            Assert.NotEqual(0L, ID)
                            ' B_TAMAM marks the plan complete.
                            U.B_TAMAM.PerformClick()
                            ' back on the list, Ekle after the completed plan starts a new record
                            U.B_KAPAT.PerformClick()
                            ' The second plan must get its own nonzero id. This proves that Ekle
                            ' after completion started a new record instead of editing the first.
                            Dim ID2 As Long = Plan_Ekle(U, AGAC)
                            U.Close()
                            Assert.NotEqual(0L, ID2)
                            Assert.NotEqual(ID, ID2)
                            ' The first plan must be final (a_kesin 1) and keep its remaining
                            ' quantity at the planned 10.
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
                            ' Button11 opens the tree list, Listeden_Sec picks the row with KOD,
                            ' and Button10 loads that tree back with its one material line.
                            P.Button11.PerformClick()
                            Belge_Yardim.Listeden_Sec(KOD)
                            P.Button10.PerformClick()
                            Assert.Equal(KOD, P.TextBox7.Text)
                            Assert.Equal(1, P.DGV3.RowCount)
                            P.Close()
                        End Sub)
    End Sub

    ''' <summary>Kopyala opens the chosen price list as a new one with its lines, which Kaydet writes under a new code; "+" selects every line and "-" none.</summary>
    <Fact>
    Public Sub Fiyat_listesi_satirlariyla_kopyalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FListe
                            F.Show()
                            ' Button2 starts a new list with a fresh code and two lines, for cards
                            ' opened with 10 and 11 as their second Stok_Ac argument. Button9
                            ' saves it.
                            F.Button2.PerformClick()
                            Dim KOD As String = Oturum.Kod("L")
                            F.TextBox4.Text = KOD
                            F.TextBox1.Text = "Liste " & KOD
                            For S As Integer = 0 To 1
                                F.XGrid1.GridView1.AddNewRow()
                                Belge_Yardim.Hucre_Yaz(F.XGrid1, S, "SKOD", Belge_Yardim.Stok_Ac(18, 10 + S))
                            Next
                            F.Button9.PerformClick()
                            ' Button8 goes to the list. The saved list is found by its code in the
                            ' grid's data table and made the chosen row, since its position in the
                            ' grid is not known.
                            F.Button8.PerformClick()
                            Dim T As DataTable = F.DGV1.GridView1.DataSource.Table
                            F.DGV1.X_Secili_Satir = T.Rows.IndexOf(T.Select("a_kod = '" & KOD & "'")(0))
                            ' SimpleButton3 (Kopyala) must open the list as a new record, with
                            ' L_KKON reading X_YENI_KAYIT and both lines present.
                            F.SimpleButton3.PerformClick()
                            Assert.Equal(X_YENI_KAYIT, F.L_KKON.Text)
                            Assert.Equal(2, F.XGrid1.RowCount)
                            ' SimpleButton4 (+) must select both lines, and SimpleButton5 (−) must
                            ' select none.
                            F.SimpleButton4.PerformClick()
                            Assert.Equal(2, F.XGrid1.GridView1.SelectedRowsCount)
                            F.SimpleButton5.PerformClick()
                            Assert.Equal(0, F.XGrid1.GridView1.SelectedRowsCount)
                            ' The copy is saved under the code with K appended, so both lists
                            ' exist side by side.
                            F.TextBox4.Text = KOD & "K"
                            F.Button9.PerformClick()
                            F.Close()
                            ' Each list must have 2 lines whose prices add up to 21, which is 10 +
                            ' 11, the second arguments the two cards were opened with.
                            Dim L = Oturum.Tablo("SELECT m.a_kod, COUNT(d.a_stok_id) AS n, SUM(d.a_fiyat) AS f FROM " & KUL.tfrm & "flistem m JOIN " & KUL.tfrm & "flisted d ON d.a_mid = m.a_id WHERE m.a_kod IN (@K1, @K2) GROUP BY m.a_kod ORDER BY m.a_kod", "@K1", KOD, "@K2", KOD & "K")
                            Assert.Equal(2, L.Rows.Count)
                            For S As Integer = 0 To 1
                                Assert.Equal(2, NULN(L, S, "n"))
                                Assert.Equal(21.0, NULD(L, S, "f"), 2)
                            Next
                        End Sub)
    End Sub

    ''' <summary>The price form's list of the stock cards Kodlar (their code range), the ones in Secilen ticked.</summary>
    Private Shared Sub Fiyat_Listele(ByVal F As GALBEREX.FIYAT_DUZELT, ByVal Kodlar() As String, ByVal Secilen() As String)
        ' CheckBox1 turns on the code range, and the Min and Max of the codes give its two ends.
        F.CheckBox1.Checked = True
        F.TextBox1.Text = Kodlar.Min() : F.TextBox2.Text = Kodlar.Max()
        F.Button1.PerformClick()
        ' After Button1 lists the range, Tikla ticks a_sec on each row whose code is in Secilen.
        ' Rows of other cards in the range stay unticked.
        For i As Integer = 0 To F.XGrid1.RowCount - 1
            If Secilen.Contains(NULA(F.XGrid1, i, "a_kod")) Then Tikla(F.XGrid1, i, "a_sec")
        Next
    End Sub

    Private Shared Function Satis_Fiyati(ByVal KOD As String) As Double
        ' Reads the card's sales price a_sfiyat straight from the stok table.
        Return NULD(Oturum.Tablo("SELECT a_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD), 0, "a_sfiyat")
    End Function

    <Fact>
    Public Sub Fiyatlar_secili_kartlarda_kaynak_fiyattan_guncellenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As String = Belge_Yardim.Stok_Ac(18, 10), B As String = Belge_Yardim.Stok_Ac(18, 0), C As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            ' A, B and C are listed, with A and B ticked. C stays unticked to show
                            ' that untouched cards keep their price.
                            Fiyat_Listele(F, {A, B, C}, {A, B})
                            F.TabControl1.SelectedTab = F.TabPage2
                            ' the value box and the button lie on their page, not behind the form's own buttons
                            Assert.True(F.TabPage2.ClientRectangle.Contains(F.TextBox7.Bounds) AndAlso F.TabPage2.ClientRectangle.Contains(F.Button6.Bounds))
                            F.ComboBox1.SelectedIndex = 1 ' Satış Fiyatı = Alış Fiyatı + 2, not where the purchase price is 0
                            F.ComboBox3.SelectedIndex = 0
                            F.ComboBox2.SelectedIndex = 2
                            ' With value 2 and CheckBox5 set, Button6 must give A 10 + 2 = 12. B,
                            ' whose purchase price is 0, keeps 0, and C, unticked, keeps 10.
                            F.TextBox7.Text = "2"
                            F.CheckBox5.Checked = True
                            F.Button6.PerformClick()
                            Assert.Equal(12.0, Satis_Fiyati(A), 4)
                            Assert.Equal(0.0, Satis_Fiyati(B), 4)
                            Assert.Equal(10.0, Satis_Fiyati(C), 4)
                            ' the value alone, a greater price kept
                            Fiyat_Listele(F, {A, B, C}, {A, B})
                            ' The last source choice is used with value 5 and CheckBox8 set. A
                            ' keeps 12 because it is greater than 5, and B's 0 is raised to 5.
                            F.ComboBox3.SelectedIndex = F.ComboBox3.Items.Count - 1
                            F.TextBox7.Text = "5"
                            F.CheckBox8.Checked = True
                            F.Button6.PerformClick()
                            F.Close()
                            Assert.Equal(12.0, Satis_Fiyati(A), 4)
                            Assert.Equal(5.0, Satis_Fiyati(B), 4)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Listede_yazilan_fiyatlar_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As String = Belge_Yardim.Stok_Ac(18, 10), B As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            F.CheckBox1.Checked = True
                            ' the code range from the stock list beside each box
                            For Each D In {New With {.Dugme = F.Button4, .Kod = {A, B}.Min()}, New With {.Dugme = F.Button9, .Kod = {A, B}.Max()}}
                                ' Each pass copies its code into its own KOD, so the handler
                                ' registered in that pass searches for that code.
                                Dim KOD As String = D.Kod
                                Arayuz.Acilinca(Of GALBEREX.STOK_Y)(Sub(S)
                                                                        ' STOK_Y is searched by the name Test Stok followed
                                                                        ' by the code. XSEC then takes the found card into
                                                                        ' the box beside the clicked button.
                                                                        S.TextBox1.Text = "Test Stok " & KOD
                                                                        S.XBUL.PerformClick()
                                                                        S.XSEC.PerformClick()
                                                                    End Sub)
                                D.Dugme.PerformClick()
                            Next
                            F.Button1.PerformClick()
                            ' Button1 lists the range from the smaller to the larger code, which
                            ' must hold exactly the two cards.
                            Assert.Equal(2, F.XGrid1.RowCount)
                            For i As Integer = 0 To 1
                                ' Both rows get 33 in a_sfiyat, but only A's row is given a key
                                ' press in its editor.
                                Belge_Yardim.Hucre_Yaz(F.XGrid1, i, "a_sfiyat", 33.0)
                                ' a key typed in A's cell marks its row
                                If NULA(F.XGrid1, i, "a_kod") = A Then F.XGrid1.GridView1.ShowEditor() : Olay_Yardim.Tus(F.XGrid1.GridControl1.Izgara.EditingControl, Keys.D3)
                            Next
                            ' Button3 saves and Button2 closes the form. A must be written as 33
                            ' while B keeps 10, so only the marked row is saved.
                            F.Button3.PerformClick()
                            F.Button2.PerformClick()
                            Assert.True(F.IsDisposed)
                            Assert.Equal(33.0, Satis_Fiyati(A), 4)
                            Assert.Equal(10.0, Satis_Fiyati(B), 4)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Urun_agacinin_fiyatlari_guncellenir_ve_recete_kopyasi_olusturulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Two trees, IKINCI and KOD, use the same material HAM, and YENI is
                            ' the code for the copy.
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10), IKINCI As String = Oturum.Kod("A"), KOD As String = Oturum.Kod("A"), YENI As String = Oturum.Kod("A")
                            Agac(IKINCI, HAM).Close()
                            Dim P As GALBEREX.STOK_PAKET = Agac(KOD, HAM)
                            ' The material's purchase price becomes 15 after both trees were
                            ' saved, so the update must bring their lines up to it.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_afiyat = 15 WHERE a_kod = @K", "@K", HAM)
                            ' the list filtered by the material (Enter) shows the two trees; Ctrl+A selects both, KOD focused
                            P.TextBox23.Text = HAM : Olay_Yardim.Tus(P.TextBox23, Keys.Enter)
                            ' Agaci_Odakla focuses KOD's row and sends Ctrl+A to the grid, so both
                            ' listed trees are selected with KOD current.
                            Dim Agaci_Odakla = Sub()
                                                   For i As Integer = 0 To P.DGV1.RowCount - 1
                                                       If NULA(P.DGV1, i, "a_kod") = KOD Then P.DGV1.GridView1.FocusedRowHandle = i
                                                   Next
                                                   Olay_Yardim.Tus(P.DGV1.GridControl1.Izgara, Keys.Control Or Keys.A)
                                               End Sub
                            ' on the list page
                            P.TabControl1.SelectedTab = P.TabPage1
                            Agaci_Odakla()
                            ' Button19 updates the selected trees' prices. After the selection is
                            ' made again, Button18 copies KOD's recipe as a new tree, which is
                            ' saved under YENI.
                            P.Button19.PerformClick()
                            Agaci_Odakla()
                            P.Button18.PerformClick()
                            P.TextBox7.Text = YENI
                            P.Button7.PerformClick()
                            P.Close()
                            For Each K As String In {IKINCI, KOD, YENI}
                                ' Each of the three trees must have one line of HAM with quantity
                                ' 2, unit price 15 and amount 2 × 15 = 30. IKINCI's result shows
                                ' the update reached every selected tree.
                                Dim T As DataTable = Oturum.Tablo("SELECT S.a_kod, D.a_mik, D.a_brmfiy, D.a_tutar FROM " & KUL.tper & "uagacmas M INNER JOIN " & KUL.tper & "uagacdet D ON D.a_tur = M.a_tur AND D.a_id = M.a_id INNER JOIN " & KUL.tfrm & "stok S ON S.a_id = D.a_stok_id WHERE M.a_tur = 63 AND M.a_kod = @K", "@K", K)
                                Assert.Equal(1, T.Rows.Count)
                                Assert.Equal(HAM, NULA(T, 0, "a_kod"))
                                Assert.Equal(2.0, NULD(T, 0, "a_mik"), 4)
                                Assert.Equal(15.0, NULD(T, 0, "a_brmfiy"), 4)
                                Assert.Equal(30.0, NULD(T, 0, "a_tutar"), 4)
                            Next
                        End Sub)
    End Sub

    ''' <summary>The price form's payment type filler (odetur_doldur) fills a box with the firm's payment types.</summary>
    <Fact>
    Public Sub Fiyat_formu_odeme_turlerini_doldurur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.Show()
                            Dim CB As New ComboBox
                            ' The combo is added to the form before it is filled, and
                            ' odetur_doldur must put NAKİT first.
                            F.Controls.Add(CB)
                            F.odetur_doldur(CB)
                            Assert.Equal("NAKİT", CB.GetItemText(CB.Items(0)))
                            F.Close()
                        End Sub)
    End Sub
End Class
