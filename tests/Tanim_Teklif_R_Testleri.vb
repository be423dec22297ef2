' Each test runs its body through Arayuz.Calistir after Oturum.Ac opens a session, then drives
' Windows Forms screens by filling controls and clicking buttons with PerformClick, as a user
' would. Codes come from Oturum.Kod with a prefix letter, customers from Cari_Ac and states from
' Teklif_Testleri.Durum_Ac, and the tests later query rows by those same values. Offer revisions
' reach teklifrmas in two ways: inserted directly with SQL, or produced through the TEKLIFLER
' screen. In both cases they are then found on TEKLIFLER_R and checked on its grid, and for the
' invoice type in the database through Oturum.Tablo.
Imports eyaz.eyazdll4

''' <summary>An invoice-type definition (FATURATUR) and the offer revisions list and screen (TEKLIFLER_R).</summary>
Public Class Tanim_Teklif_R_Testleri

    ''' <summary>A new invoice type is saved and the form is cleared for the next one.</summary>
    <Fact>
    Public Sub Fatura_turu_kaydedilir_ve_form_temizlenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The generated code is typed into the form and also used afterwards
                            ' as the @KOD parameter of the faturatur query.
                            Dim KOD As String = Oturum.Kod("F")
                            Dim F As New GALBEREX.FATURATUR
                            F.Show()
                            F.TextBox1.Text = KOD
                            ' The code is looked up before the name is typed, so the save that
                            ' follows acts on whatever record the lookup prepared for this code.
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Tür " & KOD
                            F.B_KAYIT.PerformClick()
                            ' An empty code box after B_KAYIT is how the form side of the save is
                            ' seen; the row count below confirms the database side.
                            Assert.Equal("", F.TextBox1.Text)
                            F.Close()
                            ' KUL.tfrm prefixes the table name. Exactly one row is expected, so a
                            ' second row with the same code would fail the test.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "faturatur WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>The revisions of an offer are listed by its type and number.</summary>
    <Fact>
    Public Sub Teklif_revizyonlari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The insert below takes a_cari_id from the cari row with this code,
                            ' so the customer must exist before the insert runs.
                            Dim Cari As String = Cari_Ac()
                            ' a number no revision of type 39 has yet, in a state made on its definition screen
                            Dim ID As Integer = CInt(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tfrm & "teklifrmas WHERE a_tur = 39"), 0, "N"))
                            ' Durum_Ac returns the code of the state it creates; its a_id is read
                            ' back so the inserted row can point to it through a_durum.
                            Dim DURUM As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "tekdur WHERE a_kod = @KOD", "@KOD", Teklif_Testleri.Durum_Ac()), 0, "a_id"))
                            ' INSERT ... SELECT inserts one row per cari row with code @KOD; if
                            ' none matched, nothing would be inserted and the grid check would
                            ' fail. The fixed a_tuttop of 250 is what the grid check reads back.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "teklifrmas (a_tur, a_id, a_ref_id, a_rev_no, a_kod, a_tarih, a_cari_id, a_tuttop, a_kesin, a_durum) SELECT 39, @ID, 1, N'1', N'R1', @TAR, a_id, 250, 0, @DURUM FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD",
                                "@ID", ID, "@TAR", Date.Today, "@KOD", Cari, "@DURUM", DURUM)
                            Dim F As New GALBEREX.TEKLIFLER_R
                            F.Show()
                            ' The list is narrowed by type through the combo's value and by the
                            ' number typed in TextBox38; Button2 runs the listing.
                            F.ComboBox1.SelectedValue = 39
                            F.TextBox38.Text = ID.ToString
                            F.Button2.PerformClick()
                            Assert.Equal(1, F.DGV1.RowCount)
                            ' X_NULD reads the cell as a number, compared here to two decimal
                            ' places.
                            Assert.Equal(250.0, F.DGV1.X_NULD(0, "a_tuttop"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Opened from the main menu, the list finds an offer of the chosen depot by its date (the depot filter is grouped).</summary>
    <Fact>
    Public Sub Teklif_raporu_ana_menuden_tarihe_ve_depoya_gore_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            ' Menu_Ogeleri walks the items of Ana_Menu so the item can be found by
                            ' name. The form it opens is taken as the last TEKLIFLER_R among the
                            ' main window's MDI children.
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem358").PerformClick()
                            Dim F As GALBEREX.TEKLIFLER_R = A.MdiChildren.OfType(Of GALBEREX.TEKLIFLER_R)().Last()
                            F.ComboBox1.SelectedValue = 39
                            ' The depot combo already holds a value once the type is set. The test
                            ' requires it to be non-zero and writes the same depot into the
                            ' inserted row, so the depot filter matches it.
                            Dim AMBAR As Integer = CInt(F.D_Combo.SelectedValue)
                            Assert.NotEqual(0, AMBAR)
                            ' The generated code becomes the row's a_kod, which is what TextBox4
                            ' searches by below.
                            Dim KOD As String = Oturum.Kod("T"), Cari As String = Cari_Ac()
                            Dim ID As Integer = CInt(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tfrm & "teklifrmas WHERE a_tur = 39"), 0, "N"))
                            Dim DURUM As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "tekdur WHERE a_kod = @KOD", "@KOD", Teklif_Testleri.Durum_Ac()), 0, "a_id"))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "teklifrmas (a_tur, a_id, a_ref_id, a_rev_no, a_kod, a_tarih, a_cari_id, a_ambar_id, a_tuttop, a_kesin, a_durum) SELECT 39, @ID, 1, N'1', @K, @TAR, a_id, @AMB, 120, 0, @DURUM FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD",
                                "@ID", ID, "@K", KOD, "@TAR", Date.Today, "@AMB", AMBAR, "@KOD", Cari, "@DURUM", DURUM)
                            ' Only the code is typed; the date filter keeps the screen's own
                            ' setting, and one row is expected for the a_tarih of today.
                            F.TextBox4.Text = KOD
                            F.Button2.PerformClick()
                            Assert.Equal(1, F.DGV1.RowCount)
                            Assert.Equal(120.0, F.DGV1.X_NULD(0, "a_tuttop"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A revision the offer's "Onay İptal" kept, opened from the offer's "Revizyonlar": İncele shows its header, reason and lines,
    ''' Kapat goes back to the list, the "..." picks the customer whose revisions Bul lists, Çıkış closes the screen.
    ''' </summary>
    <Fact>
    Public Sub Teklif_revizyonu_incelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Durum_Ac is called here only for the state row it creates; its
                            ' returned code is not used.
                            Teklif_Testleri.Durum_Ac()
                            Dim Cari As String = Cari_Ac()
                            ' The offer screen is made an MDI child of F_ANA because the revisions
                            ' window it leads to is looked up among F_ANA's MDI children.
                            Dim T As New GALBEREX.TEKLIFLER With {.MdiParent = GALBEREX.genel.F_ANA}
                            T.Show()
                            T.ComboBox2.SelectedValue = 39
                            T.Button3.PerformClick()
                            T.TextBox19.Text = Cari
                            ' Setting Text does not raise LostFocus, so the handler is called
                            ' directly to load the customer's details.
                            T.TextBox19_LostFocus(T.TextBox19, EventArgs.Empty)
                            Dim Stok As String = Stok_Ac(20, 40)
                            ' Hucre_Yaz writes into row 0 of the grid the stock code from Stok_Ac
                            ' and a quantity of 2.
                            Hucre_Yaz(T.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(T.XGrid1, 0, "sbrmmik", 2)
                            T.Button7.PerformClick()
                            ' The offer code is read before saving, so it can be compared with the
                            ' code shown on the revision later.
                            Dim KOD As String = T.TextBox7.Text
                            T.BFis_Kaydet.PerformClick()
                            T.BFis_Kaydet.PerformClick()
                            ' This reason must appear in Label72 on the revision, which ties the
                            ' two screens together.
                            T.TextBox38.Text = "Fiyat değişti"
                            T.SimpleButton8.PerformClick()
                            T.SimpleButton10.PerformClick()
                            T.Close()
                            ' Last picks the newest TEKLIFLER_R if several are open.
                            Dim F As GALBEREX.TEKLIFLER_R = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.TEKLIFLER_R)().Last()
                            ' the offer's revisions (type and number), of which this customer's
                            F.DGV1.X_Secili_Satir = Enumerable.Range(0, F.DGV1.RowCount).First(Function(i) F.DGV1.X_NULA(i, "c_kod") = Cari)
                            F.Button9.PerformClick()
                            ' GroupBox1 is the detail panel: it is visible after Button9 and
                            ' hidden again after Button8.
                            Assert.True(F.GroupBox1.Visible)
                            Assert.Equal(KOD, F.TextBox7.Text)
                            Assert.Equal(Cari, F.TextBox19.Text)
                            Assert.Equal("Fiyat değişti", F.Label72.Text)
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            F.Button8.PerformClick()
                            Assert.False(F.GroupBox1.Visible)
                            ' The number filter is cleared so the next listing is narrowed only by
                            ' the customer picked below.
                            F.TextBox38.Text = ""
                            ' Acilinca registers the handler for the next CARI_Y window, so it has
                            ' to be in place before Button1 opens the picker.
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y)
                                                                   Y.ComboBox1.SelectedIndex = 0
                                                                   Y.ComboBox4.SelectedIndex = 1
                                                                   Y.TextBox1.Text = Cari
                                                                   Y.XBUL.PerformClick()
                                                                   Y.XSEC.PerformClick()
                                                               End Sub)
                            F.Button1.PerformClick()
                            F.Button2.PerformClick()
                            ' One row is expected: the revision the offer screen left for this
                            ' customer.
                            Assert.Equal(1, F.DGV1.RowCount)
                            Assert.Equal(Cari, F.DGV1.X_NULA(0, "c_kod"))
                            F.Button6.PerformClick()
                            ' IsDisposed shows the window was closed and disposed, not just
                            ' hidden.
                            Assert.True(F.IsDisposed)
                        End Sub)
    End Sub
End Class
