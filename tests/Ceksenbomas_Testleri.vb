' Tests the CEKSENBOMAS slip by driving it like a user and then reading the saved rows straight
' from the database. Each test opens a session, picks a slip type in CMB_ETUR and adds a slip. It
' then names a customer or bank, raises that box's Leave through Kutudan_Cik, chooses an
' operation, and handles CEKSENKART in a handler registered before Button2 is clicked. Cards are
' either new, with number and amount typed, or found by portfolio number, some of them inserted
' straight into cskart by SQL. Slips, lines, cards, operations and account entries sit in KUL.tper
' tables, while customers, banks and cash accounts sit in KUL.tfrm tables.
Imports eyaz.eyazdll4

''' <summary>
''' The cheque / note slip (CEKSENBOMAS): a received-cheque slip (type 100) for a customer with one new cheque line
''' saves the slip, the cheque card and the customer's account entry.
''' </summary>
Public Class Ceksenbomas_Testleri
    ''' <summary>The box is left as a user leaves it (the slip reads the customer when its code box loses focus).</summary>
    Friend Shared Sub Kutudan_Cik(ByVal C As Control)
        ' Control.OnLeave is protected, so it is found by reflection with the NonPublic and
        ' Instance flags and invoked with EventArgs.Empty. This raises the control's Leave event
        ' for its handlers, just as focus leaving the box would.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Cek_giris_bordrosu_bordroyu_karti_ve_cari_hareketini_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Belge_Yardim.Cari_Ac gives the customer's code. That code, not an
                            ' id, is what TB_CID takes and what the later joins compare.
                            Dim Cari As String = Belge_Yardim.Cari_Ac()
                            Dim PNO As String = Oturum.Kod("PF")
                            Dim F As New GALBEREX.CEKSENBOMAS
                            F.Show()
                            F.CMB_ETUR.SelectedValue = 100
                            ' The slip type is set before B_EKLE, so the new slip is of type 100.
                            F.B_EKLE.PerformClick()
                            Dim BNO As String = Oturum.Kod("B")
                            ' The test sets the slip code itself, so the saved master row can be
                            ' found by a_kod afterwards.
                            F.TM_KOD.Metin.Text = BNO
                            F.TB_CID.Metin.Text = Cari
                            Kutudan_Cik(F.TB_CID.Metin)
                            F.Cmb_Islem.SelectedValue = 1
                            ' When Button2 opens the card, a new card is saved and closed with the
                            ' portfolio number, a serial built from it and amount 1500.
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART)(Sub(Kart)
                                                                       Kart.TM_PNOSU.Metin.Text = PNO
                                                                       Kart.TM_SERINO.Metin.Text = "SR" & PNO
                                                                       Kart.TN_TUTAR.TextBox1.Text = "1500"
                                                                       Kart.B_KAYDET.PerformClick()
                                                                       Kart.B_KAPAT.PerformClick()
                                                                   End Sub)
                            F.Button2.PerformClick()
                            ' The card must come back as exactly one line in XGrid2. After
                            ' DoEvents the slip form must be enabled again before saving.
                            Assert.Equal(1, F.XGrid2.RowCount)
                            Application.DoEvents()
                            Assert.True(F.Enabled)
                            F.B_KAYDET.PerformClick()
                            F.Close()

                            ' The master row is joined to the customer table on a_cid, so the
                            ' customer code can be compared directly.
                            Dim M As DataTable = Oturum.Tablo("SELECT m.a_id, m.a_tur, m.a_tutar, c.a_kod FROM " & KUL.tper & "csbmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cid WHERE m.a_kod = @KOD", "@KOD", BNO)
                            Assert.Equal(1, M.Rows.Count)
                            ' The saved type must be the 100 chosen in CMB_ETUR, and the master
                            ' total must equal the single card's 1500.
                            Assert.Equal(100L, CLng(NULN(M, 0, "a_tur")))
                            Assert.Equal(1500.0, NULD(M, 0, "a_tutar"), 2)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            ' Each slip line links a card and an operation. With one line there
                            ' must be one row, and its operation must point to an account entry of
                            ' type 23.
                            Dim K As DataTable = Oturum.Tablo("SELECT k.a_tutar, k.a_cid, i.a_ngc_tur, i.a_ngc_id FROM " & KUL.tper & "csbdet d JOIN " & KUL.tper & "cskart k ON k.a_id = d.a_kartid" &
                                " JOIN " & KUL.tper & "csislem i ON i.a_id = d.a_islemid WHERE d.a_masid = @ID", "@ID", NULN(M, 0, "a_id"))
                            Assert.Equal(1, K.Rows.Count)
                            Assert.Equal(23L, CLng(NULN(K, 0, "a_ngc_tur")))
                            ' The entry found through a_ngc_id must be of type 23, carry the full
                            ' 1500 and belong to the same customer, so slip, card, operation and
                            ' entry all agree.
                            Dim H As DataTable = Oturum.Tablo("SELECT n.a_mebla, c.a_kod FROM " & KUL.tper & "nakitgc n JOIN " & KUL.tfrm & "cari c ON c.a_id = n.a_cari_id WHERE n.a_tur = 23 AND n.a_id = @ID",
                                "@ID", NULN(K, 0, "a_ngc_id"))
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(1500.0, NULD(H, 0, "a_mebla"), 2)
                            Assert.Equal(Cari, NULA(H, 0, "a_kod"))
                        End Sub)
    End Sub
    <Fact>
    Public Sub Sirali_evrak_kopyasi_aylik_vadelerle_bordroya_girer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Belge_Yardim.Cari_Ac()
                            Dim PNO As String = Oturum.Kod("PS")
                            Dim F As New GALBEREX.CEKSENBOMAS
                            F.Show()
                            F.CMB_ETUR.SelectedValue = 100
                            F.B_EKLE.PerformClick()
                            Dim BNO As String = Oturum.Kod("B")
                            F.TM_KOD.Metin.Text = BNO
                            F.TB_CID.Metin.Text = Cari
                            Kutudan_Cik(F.TB_CID.Metin)
                            F.Cmb_Islem.SelectedValue = 1
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART)(Sub(Kart)
                                                                       Kart.TM_PNOSU.Metin.Text = PNO
                                                                       Kart.TN_TUTAR.TextBox1.Text = "400"
                                                                       Kart.B_KAYDET.PerformClick()
                                                                       Kart.B_KAPAT.PerformClick()
                                                                   End Sub)
                            ' Button2 adds the first 400 card, and DoEvents runs before the copy
                            ' settings are typed.
                            F.Button2.PerformClick()
                            Application.DoEvents()
                            ' Two copies one period apart are requested. With RadioButton2
                            ' checked, Button16 adds them, giving three lines: the original plus
                            ' two.
                            F.TN_ADET.TextBox1.Text = "2"
                            F.TN_PERYOT.TextBox1.Text = "1"
                            F.RadioButton2.Checked = True
                            F.Button16.PerformClick()
                            Assert.Equal(3, F.XGrid2.RowCount)
                            ' Saving writes one master row with all three lines and cards.
                            F.B_KAYDET.PerformClick()
                            F.Close()
                            ' Cards are ordered by due date, so row 0 is the earliest and row 2
                            ' the latest.
                            Dim K As DataTable = Oturum.Tablo("SELECT k.a_portno, k.a_vadetar, k.a_tutar FROM " & KUL.tper & "csbmas m JOIN " & KUL.tper & "csbdet d ON d.a_masid = m.a_id" &
                                " JOIN " & KUL.tper & "cskart k ON k.a_id = d.a_kartid WHERE m.a_kod = @KOD ORDER BY k.a_vadetar", "@KOD", BNO)
                            Assert.Equal(3, K.Rows.Count)
                            ' Each copy keeps the amount, so 3 × 400 = 1200.
                            Assert.Equal(1200.0, K.Rows.Cast(Of DataRow)().Sum(Function(R) CDbl(R("a_tutar"))), 2)
                            ' With a period of 1, the due dates run at months 0, 1 and 2, so the
                            ' last one is the first plus two months.
                            Assert.Equal(CDate(K.Rows(0)("a_vadetar")).AddMonths(2), CDate(K.Rows(2)("a_vadetar")))
                            ' Each copy must get its own portfolio number: three rows, three
                            ' distinct values.
                            Assert.Equal(3, K.Rows.Cast(Of DataRow)().Select(Function(R) R("a_portno").ToString).Distinct().Count())
                        End Sub)
    End Sub
    <Fact>
    Public Sub Portfoydeki_cek_ciro_bordrosuyla_cariye_verilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Here the Long that Oturum.Cari_Ac returns is used as the customer id
                            ' for the card's a_cid.
                            Dim Veren As Long = Oturum.Cari_Ac(Oturum.Kod("C"))
                            Dim Alan As String = Belge_Yardim.Cari_Ac()
                            Dim PNO As String = Oturum.Kod("PC")
                            ' The card is inserted straight into cskart with a_durum 1 and today
                            ' as due date, so the endorsement picks up an existing card rather
                            ' than one made on a slip.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_tur, a_grpid, a_cid, a_portno, a_tutar, a_durum, a_vadetar) VALUES (N'C', 1, @ID, @PNO, 700, 1, GETDATE())", "@ID", Veren, "@PNO", PNO)
                            Dim F As New GALBEREX.CEKSENBOMAS
                            F.Show()
                            ' Slip type 102 with operation 5 is used for the endorsement. The
                            ' assert on Cmb_Islem.Text stops the test if value 5 names another
                            ' operation.
                            F.CMB_ETUR.SelectedValue = 102
                            F.B_EKLE.PerformClick()
                            Dim BNO As String = Oturum.Kod("B")
                            F.TM_KOD.Metin.Text = BNO
                            F.TB_CID.Metin.Text = Alan
                            Kutudan_Cik(F.TB_CID.Metin)
                            F.Cmb_Islem.SelectedValue = 5
                            Assert.Equal("Çek Ciro", F.Cmb_Islem.Text)
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART)(Sub(Kart)
                                                                       ' The card form serves as a finder: the search field
                                                                       ' is cskart's portfolio number column, B_BUL
                                                                       ' searches and B_SEC takes the found card.
                                                                       Kart.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_portno"
                                                                       Kart.Tm_Arama.Metin.Text = PNO
                                                                       Kart.B_BUL.PerformClick()
                                                                       Kart.B_SEC.PerformClick()
                                                                   End Sub)
                            F.Button2.PerformClick()
                            Assert.Equal(1, F.XGrid2.RowCount)
                            F.B_KAYDET.PerformClick()
                            F.Close()
                            ' The card's status id is resolved to its name through csdurum.
                            Dim K As DataTable = Oturum.Tablo("SELECT D.a_adi FROM " & KUL.tper & "cskart K JOIN " & KUL.tper & "csdurum D ON D.a_id = K.a_durum WHERE K.a_portno = @PNO", "@PNO", PNO)
                            Assert.Equal("Ciro Edildi", NULA(K, 0, "a_adi"))
                            ' Endorsing writes an account entry of type 24 for the receiving
                            ' customer, carrying the card's 700. Only the first matching row is
                            ' read.
                            Dim H As DataTable = Oturum.Tablo("SELECT n.a_mebla FROM " & KUL.tper & "nakitgc n JOIN " & KUL.tfrm & "cari c ON c.a_id = n.a_cari_id WHERE n.a_tur = 24 AND c.a_kod = @KOD", "@KOD", Alan)
                            Assert.Equal(700.0, NULD(H, 0, "a_mebla"), 2)
                        End Sub)
    End Sub
    <Fact>
    Public Sub Tahsile_verilen_cek_banka_kartinda_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Veren As Long = Oturum.Cari_Ac(Oturum.Kod("C"))
                            Dim PNO As String = Oturum.Kod("PT")
                            ' A 300 cheque card and a new bank holding only id, code and name are
                            ' inserted directly. The bank id is one above the highest, or 1 in an
                            ' empty table.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_tur, a_grpid, a_cid, a_portno, a_tutar, a_durum, a_vadetar) VALUES (N'C', 1, @ID, @PNO, 300, 1, GETDATE())", "@ID", Veren, "@PNO", PNO)
                            Dim Banka As String = Oturum.Kod("BN")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "banka", "@KOD", Banka)
                            Dim F As New GALBEREX.CEKSENBOMAS
                            F.Show()
                            F.CMB_ETUR.SelectedValue = 102
                            F.B_EKLE.PerformClick()
                            F.TM_KOD.Metin.Text = Oturum.Kod("B")
                            ' This slip names a bank in TB_BID instead of a customer, and
                            ' operation 7 hands the cheque to it.
                            F.TB_BID.Metin.Text = Banka
                            Kutudan_Cik(F.TB_BID.Metin)
                            F.Cmb_Islem.SelectedValue = 7
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART)(Sub(Kart)
                                                                       Kart.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_portno"
                                                                       Kart.Tm_Arama.Metin.Text = PNO
                                                                       Kart.B_BUL.PerformClick()
                                                                       Kart.B_SEC.PerformClick()
                                                                   End Sub)
                            F.Button2.PerformClick()
                            F.B_KAYDET.PerformClick()
                            F.Close()
                            ' The bank card is opened on the new bank. TabPage9 is selected, and
                            ' SimpleButton14 fills XGrid4, whose DataSource is read as a
                            ' DataTable.
                            Dim K As New GALBEREX.BANKA
                            K.Show()
                            K.TextBox1.Text = Banka
                            K.B_BUL.PerformClick()
                            K.TabControl1.SelectedTab = K.TabPage9
                            K.SimpleButton14.PerformClick()
                            Dim L As DataTable = K.XGrid4.DataSource
                            ' The bank is new, so its list must hold exactly this one cheque,
                            ' shown as Tahsile Verildi.
                            Assert.Equal(1, L.Rows.Count)
                            Assert.Equal(PNO, NULA(L, 0, "a_portno"))
                            Assert.Equal("Tahsile Verildi", NULA(L, 0, "a_durum"))
                            K.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Karsiliksiz_cek_kasaya_tahsil_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Belge_Yardim.Cari_Ac()
                            Dim PNO As String = Oturum.Kod("PK")
                            Dim Kasa As String = Oturum.Kod("K")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "kasa (a_id, a_kod, a_adi, a_bakiye, a_bbakiye, a_abakiye) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, 0, 0, 0 FROM " & KUL.tfrm & "kasa", "@KOD", Kasa)
                            Dim F As New GALBEREX.CEKSENBOMAS
                            F.Show()
                            ' Each pair is a slip type and an operation. First 100 with 1 enters
                            ' the cheque, then 102 with 14 takes the same card. The slip form
                            ' stays open, and B_KAPAT is clicked after each save before the next
                            ' B_EKLE.
                            For Each Adim In {New Object() {100, 1}, New Object() {102, 14}}
                                F.CMB_ETUR.SelectedValue = Adim(0)
                                F.B_EKLE.PerformClick()
                                F.TM_KOD.Metin.Text = Oturum.Kod("B")
                                F.TB_CID.Metin.Text = Cari
                                Kutudan_Cik(F.TB_CID.Metin)
                                F.Cmb_Islem.SelectedValue = Adim(1)
                                Arayuz.Acilinca(Of GALBEREX.CEKSENKART)(Sub(Kart)
                                                                           ' One handler serves both passes. On a card opened
                                                                           ' in EKLE mode a new 900 card is typed; otherwise
                                                                           ' the existing card is found by portfolio number.
                                                                           If Kart.XISLEM = "EKLE" Then
                                                                               Kart.TM_PNOSU.Metin.Text = PNO
                                                                               Kart.TN_TUTAR.TextBox1.Text = "900"
                                                                               Kart.B_KAYDET.PerformClick()
                                                                               Kart.B_KAPAT.PerformClick()
                                                                           Else
                                                                               Kart.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_portno"
                                                                               Kart.Tm_Arama.Metin.Text = PNO
                                                                               Kart.B_BUL.PerformClick()
                                                                               Kart.B_SEC.PerformClick()
                                                                           End If
                                                                       End Sub)
                                F.Button2.PerformClick()
                                Application.DoEvents()
                                F.B_KAYDET.PerformClick()
                                F.B_KAPAT.PerformClick()
                            Next
                            F.B_BUL.PerformClick()
                            ' After B_BUL lists the slips, the last row of XGrid1 is selected and
                            ' B_INCELE is clicked.
                            F.XGrid1.X_Secili_Satir = F.XGrid1.RowCount - 1
                            F.B_INCELE.PerformClick()
                            ' The collection form gets the cash account's id and 400. After
                            ' B_KAYIT, TextBox1 must show 500.00, which is 900 less the 400
                            ' collected.
                            Arayuz.Acilinca(Of GALBEREX.CEKSENTAH)(Sub(T)
                                                                      T.ComboBox1.SelectedValue = CInt(VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", Kasa))
                                                                      T.TextBox1.Text = "400"
                                                                      T.B_KAYIT.PerformClick()
                                                                      Assert.Equal("500.00", T.TextBox1.Text)
                                                                      T.B_CIK.PerformClick()
                                                                  End Sub)
                            ' The handler above is already registered when
                            ' ParçalıTahsilatToolStripMenuItem is clicked.
                            F.ParçalıTahsilatToolStripMenuItem.PerformClick()
                            F.Close()
                            ' Only the 400 collected reaches the cash account's debit side.
                            Assert.Equal(400.0, NULD(Oturum.Tablo("SELECT a_bbakiye FROM " & KUL.tfrm & "kasa WHERE a_kod = @KOD", "@KOD", Kasa), 0, "a_bbakiye"), 2)
                            Dim C As DataTable = Oturum.Tablo("SELECT a_abakiye, a_bbakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari)
                            ' After both slips and the collection, the customer's credit side must
                            ' be 900 + 400 = 1300 and the debit side 900.
                            Assert.Equal(900.0 + 400.0, NULD(C, 0, "a_abakiye"), 2)
                            Assert.Equal(900.0, NULD(C, 0, "a_bbakiye"), 2)
                        End Sub)
    End Sub
End Class
