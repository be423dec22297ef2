' Drives the TEKLIFLER offer form the way a user would, by setting controls and clicking buttons,
' then checks the rows it leaves in Teklifmas and Teklifdet and, once linked, in sipdet. Every
' test runs inside Arayuz.Calistir, calls Oturum.Ac first, and makes its own codes through
' Oturum.Kod, Cari_Ac and Stok_Ac. A state is made with Durum_Ac before any offer is saved, and
' the first test checks that the saved offer carries a nonzero state. Bilesenli_Teklif saves a
' two-line offer and then inserts a component row straight into Teklifdet. The last two tests
' carry that offer into an order in two different ways.
Imports eyaz.eyazdll4

''' <summary>The offer (TEKLIFLER): a given offer (39) with a stock line and its salesperson, saved into Teklifmas / Teklifdet and opened again from the list.</summary>
Public Class Teklif_Testleri

    ''' <summary>An offer state made on its definition screen (TEK_DURUM) as a user does: a new code, Bul, a name, Kaydet.</summary>
    Friend Shared Function Durum_Ac() As String
        ' The code from Oturum.Kod is typed into TextBox1 and returned, so the caller can look the
        ' state up in Tekdur by it.
        Dim Kod As String = Oturum.Kod("D")
        Dim D As New GALBEREX.TEK_DURUM
        D.Show()
        D.TextBox1.Text = Kod
        D.B_BUL.PerformClick()
        D.TextBox2.Text = "Durum " & Kod
        D.B_KAYIT.PerformClick()
        D.Close()
        Return Kod
    End Function

    <Fact>
    Public Sub Verilen_teklif_kalemi_ile_kaydedilir_ve_yeniden_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Durum As String = Durum_Ac()
                            ' Exactly one Tekdur row must carry the new code.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "Tekdur WHERE a_kod = @KOD", "@KOD", Durum).Rows.Count)
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 40)
                            ' the offer's "Satış Personeli", an active member of staff, goes onto its line
                            Dim PKOD As String = Oturum.Kod("P")
                            ' The new id is one more than the table's highest a_id. On an empty
                            ' table COALESCE turns the NULL from MAX into 0, so the row gets 1;
                            ' with ids up to 41 it gets 42. The code is stored as the name as
                            ' well.
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", PKOD, "@S", XL_Aktif)
                            ' The id is read back by code rather than computed. It is the value
                            ' ComboBox14 is set to, and the value the line's a_perid must equal.
                            Dim PID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD", "@KOD", PKOD), 0, "a_id"))
                            Dim F As New GALBEREX.TEKLIFLER
                            F.Show()
                            ' The offer type is chosen before Button3 is clicked. The queries
                            ' below look the offer up only under a_tur 39.
                            F.ComboBox2.SelectedValue = 39
                            F.Button3.PerformClick()
                            F.TextBox19.Text = Cari
                            ' Setting Text in code moves no focus, so the LostFocus handler is
                            ' called directly, with the box as sender, to run what leaving the box
                            ' would run.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            F.ComboBox14.SelectedValue = PID
                            ' Row 0 is written without adding a row first: stock code, then
                            ' quantity 5, then unit price 40.
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 5)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 40)
                            F.Button7.PerformClick()
                            ' Val turns the id text into a number and gives 0 for empty or
                            ' non-numeric text, in which case the lookups below find no row.
                            Dim ID As Long = Val(F.K_ID.Text)

                            ' 5 x 40 = 200, VAT 20% = 40, total 240; the offer has a state.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_durum, c.a_kod FROM " & KUL.tfrm & "Teklifmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 39 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            ' The customer is checked through a join from a_cari_id to cari, so
                            ' the comparison is by code, not by id.
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(240.0, NULD(M, 0, "a_tuttop"), 2)
                            ' Only a nonzero state is required, not the particular one Durum_Ac
                            ' just made.
                            Assert.NotEqual(0, NULN(M, 0, "a_durum"))
                            ' The join on a_stok_id checks the stored line's stock by code.
                            ' a_tutar is selected but not asserted.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_tutar, d.a_perid, s.a_kod FROM " & KUL.tfrm & "Teklifdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 39 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(5.0, NULD(D, 0, "a_mik"), 2)
                            ' a_perid on the detail line must hold the same id that was written to
                            ' ComboBox14.
                            Assert.Equal(PID, CLng(NULN(D, 0, "a_perid")))

                            ' Back to the list, the offer found by its id and opened again.
                            F.Button8.PerformClick()
                            ' The list is filtered by the numeric id of the offer just saved.
                            F.TextBox38.Text = ID.ToString
                            F.Button2.PerformClick()
                            F.Button4.PerformClick()
                            ' After reopening, KKON must read X_ESKI_KAYIT, and the customer box
                            ' and the grid's first line must show what was saved.
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            Assert.Equal(Cari, F.TextBox19.Text)
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            Assert.Equal(5.0, F.XGrid1.X_NULD(0, "sbrmmik"), 2)
                            ' Button8 is pressed again before Close, so the form goes back to its
                            ' list first.
                            F.Button8.PerformClick()
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>Teklif Bağla of a received order (SIPARIS, quick action 18): the customer's given offer line is added to the order and closed on the offer.</summary>
    <Fact>
    Public Sub Teklif_alinan_siparise_baglanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Durum_Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim T As New GALBEREX.TEKLIFLER
                            T.Show()
                            T.ComboBox2.SelectedValue = 39
                            T.Button3.PerformClick()
                            T.TextBox19.Text = Cari
                            T.TextBox19_LostFocus(T.TextBox19, EventArgs.Empty)
                            ' The offer's single line uses a fresh stock. Its code is not kept,
                            ' since only quantities are checked later.
                            Hucre_Yaz(T.XGrid1, 0, "skod", Stok_Ac(20, 40))
                            Hucre_Yaz(T.XGrid1, 0, "sbrmmik", 5)
                            Hucre_Yaz(T.XGrid1, 0, "sbrmfiy", 40)
                            T.Button7.PerformClick()
                            ' TID is read from the form's K_ID before the form is closed.
                            Dim TID As Long = Val(T.K_ID.Text)
                            T.Close()

                            ' The order uses the same customer as the offer, and the TeklifBagla
                            ' list below is expected to hold that offer's one line.
                            Dim F As GALBEREX.SIPARIS = Siparis_Olay_Testleri.Yeni_Siparis(Cari)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 1)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' The handler is registered before the quick action runs, because
                            ' TeklifBagla opens during the H_Islem click below. Inside it,
                            ' SimpleButton1, Button3 and Button6 are clicked in that order.
                            Acilinca(Of GALBEREX.TeklifBagla)(Sub(B)
                                                                  Assert.Equal(1, B.XGrid1.RowCount)
                                                                  B.SimpleButton1.PerformClick()
                                                                  B.Button3.PerformClick()
                                                                  B.Button6.PerformClick()
                                                              End Sub)
                            ' FindString returns the first entry that starts with the given text.
                            ' The trailing space keeps an entry starting with, say, 180 from
                            ' matching.
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("18 ")
                            F.H_Islem.PerformClick()
                            ' Two rows are expected: the order's own line and the linked offer
                            ' line.
                            Assert.Equal(2, F.XGrid1.GridView1.RowCount)
                            F.Close()

                            Dim D = Oturum.Tablo("SELECT a_mik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID AND a_sira = 2", "@ID", ID)
                            Assert.Equal(5.0, NULD(D, 0, "a_mik"), 2)
                            ' On the offer side, a_kapamik must reach the full 5 that was ordered
                            ' from it.
                            Assert.Equal(5.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tfrm & "Teklifdet WHERE a_tur = 39 AND a_id = @ID", "@ID", TID), 0, "a_kapamik"), 2)
                        End Sub)
    End Sub

    ''' <summary>A saved given offer (39) of Cari, left open: 5 of A, then 2 of B; A is a stock of type A whose line has one component line, 3 of C (a_sira 3).</summary>
    Private Shared Function Bilesenli_Teklif(ByVal Cari As String, ByVal A As String, ByVal B As String, ByVal C As String) As GALBEREX.TEKLIFLER
        ' A state is made first, as in the other offer tests.
        Durum_Ac()
        ' This offer form is made an MDI child of GALBEREX.genel.F_ANA, unlike the offer forms
        ' opened in the tests above.
        Dim T As New GALBEREX.TEKLIFLER With {.MdiParent = GALBEREX.genel.F_ANA}
        T.Show()
        T.ComboBox2.SelectedValue = 39
        T.Button3.PerformClick()
        T.TextBox19.Text = Cari
        T.TextBox19_LostFocus(T.TextBox19, EventArgs.Empty)
        Hucre_Yaz(T.XGrid1, 0, "skod", A)
        Hucre_Yaz(T.XGrid1, 0, "sbrmmik", 5)
        Hucre_Yaz(T.XGrid1, 0, "sbrmfiy", 40)
        ' Row 0 already exists, so a second row is added before row 1 is written.
        T.XGrid1.GridView1.AddNewRow()
        Hucre_Yaz(T.XGrid1, 1, "skod", B)
        Hucre_Yaz(T.XGrid1, 1, "sbrmmik", 2)
        Hucre_Yaz(T.XGrid1, 1, "sbrmfiy", 10)
        ' Both lines are saved through the form before the database is written directly, so the
        ' component row can take a_sira 3 after them.
        T.Button7.PerformClick()
        ' Stock A is given a_reftip 'A' only after the offer is saved, directly in the table.
        Oturum.Tablo("UPDATE " & KUL.tfrm & "stok SET a_reftip = N'A' WHERE a_kod = @K", "@K", A)
        ' The cross join filtered by stock picks the offer line whose stock is A as d and stock C
        ' as s, and inserts one row per matching pair. That row gets a_sira and a_sirano 3,
        ' a_kapamik 0, and an a_refsira equal to A's a_sira, which is what ties it to A. Its
        ' amounts agree with each other: 3 × 5 = 15, 20 percent of 15 is 3, and 15 + 3 = 18.
        Oturum.Tablo("INSERT INTO " & KUL.tfrm & "Teklifdet (a_tur, a_id, a_sira, a_sirano, a_cari_id, a_stok_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_refsira)" &
                     " SELECT 39, d.a_id, 3, 3, d.a_cari_id, s.a_id, 3, 0, 5, 20, 3, 0, 0, 18, d.a_sira FROM " & KUL.tfrm & "Teklifdet d, " & KUL.tfrm & "stok s" &
                     " WHERE d.a_tur = 39 AND d.a_id = @ID AND d.a_stok_id = (SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @A) AND s.a_kod = @C", "@ID", Val(T.K_ID.Text), "@A", A, "@C", C)
        ' The form is returned still open. One caller closes it at once; the other approves it
        ' first.
        Return T
    End Function

    ''' <summary>The lines of the received order (33) ID: a_sira, a_refsira and stock code, in a_sira order.</summary>
    Private Shared Function Siparis_Satirlari(ByVal ID As Long) As DataTable
        ' Ordering by a_sira and then by stock code gives a fixed row order even if two lines
        ' share an a_sira. The index-based asserts in the callers depend on that order.
        Return Oturum.Tablo("SELECT d.a_sira, d.a_refsira, s.a_kod FROM " & KUL.tper & "sipdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 33 AND d.a_id = @ID ORDER BY d.a_sira, s.a_kod", "@ID", ID)
    End Function

    ''' <summary>Teklif Bağla with both lines of that offer selected: the component comes after its parent and the second line after the component, each with its own a_sira.</summary>
    <Fact>
    Public Sub Bilesenli_teklif_kalemleri_siparise_ayri_siralarla_baglanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim A As String = Stok_Ac(20, 40), B As String = Stok_Ac(20, 10), C As String = Stok_Ac(20, 5)
                            ' The offer form is closed at once, so the order below works only from
                            ' what was saved.
                            Bilesenli_Teklif(Cari, A, B, C).Close()
                            Dim F As GALBEREX.SIPARIS = Siparis_Olay_Testleri.Yeni_Siparis(Cari)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 1)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Acilinca(Of GALBEREX.TeklifBagla)(Sub(G)
                                                                  ' Only two rows are listed, although the offer holds
                                                                  ' three detail rows: the component has no row of its
                                                                  ' own here.
                                                                  Assert.Equal(2, G.XGrid1.RowCount)
                                                                  G.SimpleButton1.PerformClick()
                                                                  G.Button3.PerformClick()
                                                                  G.Button6.PerformClick()
                                                              End Sub)
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("18 ")
                            F.H_Islem.PerformClick()
                            F.Close()

                            ' The order's own line 1, then A as 2, its component C as 3 (a_refsira 2) and B as 4.
                            Dim D = Siparis_Satirlari(ID)
                            ' The a_sira values must run 1 to 4 with no gaps or repeats.
                            Assert.Equal({1L, 2L, 3L, 4L}, D.Rows.Cast(Of DataRow).Select(Function(R) CLng(R("a_sira"))).ToArray())
                            ' Rows 1 to 3 are read, skipping the order's own line at row 0.
                            Assert.Equal({A, C, B}, {NULA(D, 1, "a_kod"), NULA(D, 2, "a_kod"), NULA(D, 3, "a_kod")})
                            ' Row 2 is C. Its a_refsira of 2 points at A's a_sira in the order,
                            ' not at A's a_sira 1 in the offer.
                            Assert.Equal(2L, CLng(NULN(D, 2, "a_refsira")))
                        End Sub)
    End Sub

    ''' <summary>Fiş Oluştur (Alınan Sip.) from that offer, approved: each line keeps its offer a_sira, the component C its own 3 under A.</summary>
    <Fact>
    Public Sub Bilesenli_tekliften_olusan_sipariste_siralar_ayridir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim A As String = Stok_Ac(20, 40), B As String = Stok_Ac(20, 10), C As String = Stok_Ac(20, 5)
                            Dim T = Bilesenli_Teklif(Cari, A, B, C)
                            ' BFis_Kaydet is clicked before the order is made, so the order is
                            ' built from an approved offer.
                            T.BFis_Kaydet.PerformClick()
                            ' The target document type is picked by its visible text, and Button27
                            ' then creates it.
                            T.ComboBox11.Text = "Alınan Sip."
                            T.Button27.PerformClick()
                            T.Close()
                            ' The order is found by the customer's code and a_tur 33, taking the
                            ' first row returned.
                            Dim D = Siparis_Satirlari(NULN(Oturum.Tablo("SELECT m.a_id FROM " & KUL.tper & "sipmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 33 AND c.a_kod = @KOD", "@KOD", Cari), 0, "a_id"))
                            Assert.Equal({1L, 2L, 3L}, D.Rows.Cast(Of DataRow).Select(Function(R) CLng(R("a_sira"))).ToArray())
                            ' In a_sira order the rows come back as A, B, C, so each line keeps
                            ' its offer a_sira of 1, 2 and 3.
                            Assert.Equal({A, B, C}, {NULA(D, 0, "a_kod"), NULA(D, 1, "a_kod"), NULA(D, 2, "a_kod")})
                            ' C's a_refsira stays 1, which is A's a_sira on both the offer and the
                            ' order.
                            Assert.Equal(1L, CLng(NULN(D, 2, "a_refsira")))
                        End Sub)
    End Sub
End Class
