' Tests that drive the offer form TEKLIFLER and the forms it opens by clicking their buttons and
' menu items, then check the rows written to the offer, order, invoice and property tables. Every
' Fact runs inside Arayuz.Calistir and calls Oturum.Ac first, and Teklif_Testleri.Durum_Ac is
' called before any TEKLIFLER form is opened. Kayitli_Teklif gives an offer of type 39 saved with
' one line, its form left open as an MDI child of the main window so child forms opened from its
' menus can be found through F_ANA.MdiChildren. Offer tables take the KUL.tfrm prefix, while the
' order and stock document tables take KUL.tper.
Imports eyaz.eyazdll4

''' <summary>Offer (TEKLIFLER) menu items joined since: copying an offer from the list.</summary>
Public Class Teklif_Olay_Testleri

    ''' <summary>"Alınan Teklif Olarak Kopyala" writes a received offer (38) with the chosen offer's customer and lines.</summary>
    <Fact>
    Public Sub Teklif_alinan_teklif_olarak_kopyalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Teklif_Testleri.Durum_Ac()
                            Dim F As New GALBEREX.TEKLIFLER
                            F.Show()
                            ' Type 39 is chosen before Button3 starts a new document, so the new
                            ' offer gets that type.
                            F.ComboBox2.SelectedValue = 39
                            F.Button3.PerformClick()
                            F.TextBox19.Text = Cari
                            ' The LostFocus handler is called directly because setting Text raises
                            ' no focus event, and the customer lookup would not run.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 40))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 5)
                            ' Button7 saves the offer and leaves its id in K_ID; Val turns a blank
                            ' or non-numeric K_ID into 0.
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' Button8 switches to the list, and type 39 with the saved id in
                            ' TextBox38 narrows it to this offer, so the copy item SU_MenuItem7
                            ' has only that offer to copy.
                            F.Button8.PerformClick()
                            F.ComboBox1.SelectedValue = 39
                            F.TextBox38.Text = ID.ToString
                            F.Button2.PerformClick()
                            F.SU_MenuItem7.PerformClick()
                            F.Close()

                            ' The query joins header, customer and lines, so exactly one row means
                            ' one received offer (38) for this customer carrying one line.
                            Dim C = Oturum.Tablo("SELECT m.a_id, d.a_mik FROM " & KUL.tfrm & "Teklifmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id JOIN " & KUL.tfrm & "Teklifdet d ON d.a_tur = m.a_tur AND d.a_id = m.a_id WHERE m.a_tur = 38 AND c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, C.Rows.Count)
                            Assert.Equal(5.0, NULD(C, 0, "a_mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Onayla" confirms the saved offer; "Onay İptal" with a reason keeps it as revision 1 (header and lines) and opens it again.</summary>
    <Fact>
    Public Sub Teklif_onaylanir_ve_onay_iptali_revizyon_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Teklif_Testleri.Durum_Ac()
                            Dim F As New GALBEREX.TEKLIFLER
                            F.Show()
                            F.ComboBox2.SelectedValue = 39
                            F.Button3.PerformClick()
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 40))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' The first BFis_Kaydet approves the saved offer; Button7 turning
                            ' disabled shows the form is locked against edits.
                            F.BFis_Kaydet.PerformClick()
                            Assert.False(F.Button7.Enabled)
                            ' Kesin queries again on every call, so it reads a_kesin as it stands
                            ' after each later click.
                            Dim Kesin = Function() NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = 39 AND a_id = @ID", "@ID", ID), 0, "a_kesin")
                            Assert.Equal(1.0, Kesin())
                            ' Pressing BFis_Kaydet again on the approved offer leads to the cancel
                            ' step; the test expects Label76 to read 1 at this point, before any
                            ' reason is given.
                            F.BFis_Kaydet.PerformClick()
                            Assert.Equal("1", F.Label76.Text)
                            ' TextBox38 takes the cancel reason here, the same box the list view
                            ' uses as an id filter in the other tests.
                            F.TextBox38.Text = "Fiyat değişti"
                            ' SimpleButton8 completes the cancel; Button7 enabled again shows the
                            ' offer can be edited.
                            F.SimpleButton8.PerformClick()
                            Assert.True(F.Button7.Enabled)
                            F.Close()
                            Assert.Equal(0.0, Kesin())
                            ' The revision header is found by type and offer id, and its a_ref_id
                            ' is what links it to its lines in TeklifRdet through a_ref_mas.
                            Dim R = Oturum.Tablo("SELECT a_ref_id, a_rev_no, a_rev_ack FROM " & KUL.tfrm & "TeklifRmas WHERE a_tur = 39 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(1, R.Rows.Count)
                            Assert.Equal("Fiyat değişti", NULA(R, 0, "a_rev_ack"))
                            ' Filtering by a_ref_mas keeps lines of other revisions of the same
                            ' offer out of the count.
                            Dim D = Oturum.Tablo("SELECT a_mik FROM " & KUL.tfrm & "TeklifRdet WHERE a_tur = 39 AND a_id = @ID AND a_ref_mas = @REF", "@ID", ID, "@REF", NULN(R, 0, "a_ref_id"))
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>A saved offer (39) with one line.</summary>
    Private Function Kayitli_Teklif() As GALBEREX.TEKLIFLER
        Teklif_Testleri.Durum_Ac()
        Dim F As New GALBEREX.TEKLIFLER
        ' MdiParent is set so forms opened from this offer's menus show up in F_ANA.MdiChildren,
        ' where several tests look for them.
        F.MdiParent = GALBEREX.genel.F_ANA
        F.Show()
        F.ComboBox2.SelectedValue = 39
        F.Button3.PerformClick()
        F.TextBox19.Text = Cari_Ac()
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        ' No quantity is written; callers that need one set sbrmmik and press Button7 again.
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 40))
        ' The offer is saved but not approved; callers press BFis_Kaydet when a test needs an
        ' approved offer. The caller owns the returned form and closes it.
        F.Button7.PerformClick()
        Return F
    End Function

    ''' <summary>"Teklif Detayı" opens the focused line's properties; what is added there is saved for the line.</summary>
    <Fact>
    Public Sub Teklif_satirinin_ozellikleri_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' The focused row decides which line the details panel is opened for.
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.TeklifDetay.PerformClick()
                            Assert.True(F.TEKDET.Visible)
                            ' The row goes straight into DG5's DataTable as property then
                            ' explanation, in the table's column order.
                            CType(F.DG5.DataSource, DataTable).Rows.Add("Renk", "Mavi")
                            ' Button25 saves the panel's rows for the focused line.
                            F.Button25.PerformClick()
                            F.Close()
                            Dim D = Oturum.Tablo("SELECT a_ozellik, a_izahat FROM " & KUL.tfrm & "Teklifdetoz WHERE a_tur = 39 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal("Mavi", NULA(D, 0, "a_izahat"))
                        End Sub)
    End Sub

    ''' <summary>A feature set defined on "Teklif Özellik Tanımları" (TEK_OZEL) is saved with its lines and, picked with "..." on a line's details, fills them.</summary>
    <Fact>
    Public Sub Teklif_ozellik_tanimi_satirin_ozelliklerine_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Oturum.Kod gives a new code with the letter prefix O, used both as
                            ' the set's code and in its name.
                            Dim Kod As String = Oturum.Kod("O")
                            Dim O As GALBEREX.TEK_OZEL = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.TEK_OZEL)("MenuItem210")
                            O.TextBox1.Text = Kod
                            ' B_BUL is pressed with the new code before filling, so the form is on
                            ' that code when the rows are added.
                            O.B_BUL.PerformClick()
                            O.TextBox2.Text = "Özellik " & Kod
                            CType(O.DG1.DataSource, DataTable).Rows.Add("Renk", "Mavi")
                            CType(O.DG1.DataSource, DataTable).Rows.Add("Boy", "2 m")
                            O.B_KAYIT.PerformClick()
                            ' The set is looked up again after saving; two rows in the grid show
                            ' both lines were stored, not just kept in memory.
                            O.TextBox1.Text = Kod
                            O.B_BUL.PerformClick()
                            Assert.Equal(2, CType(O.DG1.DataSource, DataTable).Rows.Count)
                            O.Dispose()
                            Dim F = Kayitli_Teklif()
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.TeklifDetay.PerformClick()
                            ' Listeden_Sec is armed with the code before Button26 opens the pick
                            ' list, so the set is chosen when the list appears.
                            Listeden_Sec(Kod)
                            F.Button26.PerformClick()
                            ' DoEvents lets the pick apply before DG5 is read.
                            Application.DoEvents()
                            Dim D As DataTable = CType(F.DG5.DataSource, DataTable)
                            Assert.Equal(2, D.Rows.Count)
                            ' Row 1 is the second line added to the set, Boy with 2 m, so the
                            ' lines are expected in the order they were defined.
                            Assert.Equal("2 m", NULA(D, 1, "a_izahat"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Döküman Bağla" opens the document list of the saved offer; a document added there with a group made and chosen in the group list is listed under it, and Sil deletes it.</summary>
    <Fact>
    Public Sub Teklifin_dokumanlari_acilir_gruplu_dokuman_eklenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            ' MenuItem6 opens the document list; the newest Dokuman_Takip child is
                            ' taken as the one it just opened.
                            F.MenuItem6.PerformClick()
                            Dim D As GALBEREX.Dokuman_Takip = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.Dokuman_Takip)().Last()
                            ' The list is expected to carry the offer's type and id, so documents
                            ' added there belong to this offer.
                            Assert.Equal("39", D.DOK_TUR.Text)
                            Assert.Equal(F.K_ID.Text, D.K_ID.Text)
                            ' Ekle, a new group made and chosen in the group list (DOKUMANG), saved
                            Dim GRUP As String = Oturum.Kod("DG")
                            ' Button33 starts a new document entry.
                            D.Button33.PerformClick()
                            D.D_ADI.Text = "Sözleşme " & GRUP
                            ' Acilinca sets what to do with the group list before Button38 opens
                            ' it: make the group, then choose its row with Button4.
                            Acilinca(Of GALBEREX.DOKUMANG)(Sub(G)
                                                               G.TextBox1.Text = GRUP
                                                               G.Button1.PerformClick()
                                                               ' Single fails the test if no row or more than one
                                                               ' row has the new group's name.
                                                               G.DGV1.X_SetCurrentCell(Enumerable.Range(0, G.DGV1.Rows.Count).Single(Function(i) G.DGV1.X_NULA(i, "a_adi") = GRUP), "a_adi")
                                                               G.Button4.PerformClick()
                                                           End Sub)
                            D.Button38.PerformClick()
                            ' DoEvents lets the chosen group reach the document form before
                            ' Button40 saves.
                            Application.DoEvents()
                            D.Button40.PerformClick()
                            Assert.Equal(1, D.XGrid1.Rows.Count)
                            Assert.Equal(GRUP, D.XGrid1.X_NULA(0, "a_gadi"))
                            Assert.Equal("Sözleşme " & GRUP, D.XGrid1.X_NULA(0, "a_adi"))
                            ' The row is selected first because Button34 deletes the selected
                            ' document.
                            D.XGrid1.X_Secili_Satir = 0
                            D.Button34.PerformClick()
                            Assert.Equal(0, D.XGrid1.Rows.Count)
                            D.Close()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Teklifleri Göster" lists the confirmed offers of the focused line's stock.</summary>
    <Fact>
    Public Sub Satirin_stogunun_teklifleri_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            ' The offer is approved here, since the list under the stock holds
                            ' confirmed offers only.
                            F.BFis_Kaydet.PerformClick()
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.MenuItem4.PerformClick()
                            Dim T As DataTable = F.XGrid2.DataSource
                            Assert.Equal(1, T.Rows.Count)
                            ' The one listed offer is expected to belong to the offer's customer,
                            ' column ckod.
                            Assert.Equal(F.TextBox19.Text, T.Rows(0)("ckod").ToString)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Fiş Oluştur" with "Alınan Sip." picked turns the approved offer into a received order (33) with its line.</summary>
    <Fact>
    Public Sub Onayli_tekliften_alinan_siparis_olusur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            ' The quantity is written after the first save, so Button7 saves again
                            ' before approval.
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            ' The document kind is chosen by its shown text; Button27 then creates
                            ' that document from the approved offer.
                            F.ComboBox11.Text = "Alınan Sip."
                            F.Button27.PerformClick()
                            ' The customer code is read before the form closes, for the queries
                            ' below.
                            Dim Cari As String = F.TextBox19.Text
                            F.Close()
                            ' 2 x 40 = 80, VAT 20% = 16, total 96.
                            Dim M = Oturum.Tablo("SELECT m.a_id, m.a_tuttop FROM " & KUL.tper & "sipmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 33 AND c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(96.0, NULD(M, 0, "a_tuttop"), 2)
                            ' The order lines are found through the id of the single order header
                            ' found above.
                            Dim D = Oturum.Tablo("SELECT a_mik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", NULN(M, 0, "a_id"))
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                        End Sub)
    End Sub

    ''' <summary>Yazdır with the print kind "Özel" opens that layout (r_teklifler1.frx) with the offer's line.</summary>
    <Fact>
    Public Sub Teklif_secilen_baski_turuyle_yazdirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            ' The print kind is chosen by its shown text before Button23 prints.
                            F.ComboBox8.Text = "Özel"
                            F.Button23.PerformClick()
                            ' The newest FR_Goster child is taken as the preview just opened;
                            ' R_DOSYA and R_VERI hold the layout file and the data it was given.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_teklifler1.frx", R.R_DOSYA)
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(F.TextBox19.Text, NULA(R.R_VERI, 0, "ckod"))
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Sil on the list deletes the chosen unconfirmed offer with its lines.</summary>
    <Fact>
    Public Sub Listeden_secilen_teklif_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' The list is narrowed to this offer by type and id, as in the copy
                            ' test.
                            F.Button8.PerformClick()
                            F.ComboBox1.SelectedValue = 39
                            F.TextBox38.Text = ID.ToString
                            F.Button2.PerformClick()
                            F.DGV1.X_Secili_Satir = 0
                            ' The selected row is checked to be this offer before Sil, so the
                            ' delete cannot hit another offer.
                            Assert.Equal(ID, CLng(F.DGV1.X_NULN(0, "a_id")))
                            F.Button5.PerformClick()
                            F.Close()
                            ' Both header and lines are checked, since Sil is expected to remove
                            ' the lines as well.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "Teklifmas WHERE a_tur = 39 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "Teklifdet WHERE a_tur = 39 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>"Sipariş Göster" of the lines' menu lists the approved received orders (the panel's first choice) of the focused line's stock, with what is left of them; "Faturaları Göster" its sales invoices to the offer's customer.</summary>
    <Fact>
    Public Sub Satirin_stogunun_siparisleri_ve_faturalari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 40)
                            ' A received order of 3 of the stock at 40 for the same customer, for
                            ' the order panel to find.
                            Siparis_Ac(33, Cari, Stok, 3, 40)
                            ' An invoice of 2 is made directly on the one-line invoice form, not
                            ' from the order.
                            Dim T As New GALBEREX.FATURA_TEK
                            T.Show()
                            T.ComboBox1.SelectedValue = 11
                            T.TextBox2.Text = Cari
                            T.Cari_Bul()
                            T.TextBox3.Text = Stok
                            T.Stok_Bul()
                            T.TextBox4.Text = "2"
                            T.Kaydet()
                            T.Close()
                            Teklif_Testleri.Durum_Ac()
                            Dim F As New GALBEREX.TEKLIFLER
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.ComboBox2.SelectedValue = 39
                            F.Button3.PerformClick()
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            ' The offer is saved but not approved; the order and invoice panels
                            ' only need the focused line's stock.
                            F.Button7.PerformClick()
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.SiparisGoster.PerformClick()
                            ' Index 0 picks received orders; the test expects the order's
                            ' remaining quantity at its full 3 although 2 were invoiced directly.
                            F.ComboBox10.SelectedIndex = 0
                            Dim S As DataTable = CType(F.DG3.DataSource, DataTable)
                            Assert.Equal(1, S.Rows.Count)
                            Assert.Equal(3.0, CDbl(S.Rows(0)("kalan")), 2)
                            F.Button18.PerformClick()
                            F.FaturaGoster.PerformClick()
                            ' Index 1 picks the sales invoices to the customer; the one row found
                            ' is the invoice of 2 made above.
                            F.ComboBox9.SelectedIndex = 1
                            Dim I As DataTable = CType(F.DG4.DataSource, DataTable)
                            Assert.Equal(1, I.Rows.Count)
                            Assert.Equal(2.0, CDbl(I.Rows(0)("Miktar")), 2)
                            F.Button21.PerformClick()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Fiş Oluştur" with "Satış Fat." picked turns the approved offer into a wholesale invoice (11) of its customer with its line and total.</summary>
    <Fact>
    Public Sub Onayli_tekliften_satis_faturasi_olusur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Teklif()
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            F.ComboBox11.Text = "Satış Fat."
                            F.Button27.PerformClick()
                            Dim Cari As String = F.TextBox19.Text
                            ' Other MDI children, such as a form opened by Fiş Oluştur, are
                            ' closed; ToList copies the list first so closing forms does not
                            ' change what is being looped over.
                            For Each A As Form In GALBEREX.genel.F_ANA.MdiChildren.Where(Function(x) x IsNot F).ToList
                                A.Close()
                            Next
                            F.Close()
                            ' 2 x 40 = 80, VAT 20% = 16, total 96.
                            Dim M = Oturum.Tablo("SELECT m.a_id, m.a_tuttop FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 11 AND c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(96.0, NULD(M, 0, "a_tuttop"), 2)
                            Dim D = Oturum.Tablo("SELECT a_mik, a_tutar FROM " & KUL.tper & "stkcdet WHERE a_tur = 11 AND a_id = @ID", "@ID", NULN(M, 0, "a_id"))
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            ' The line amount is expected to equal the header total of 96, so the
                            ' line holds its amount with VAT.
                            Assert.Equal(96.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub
End Class
