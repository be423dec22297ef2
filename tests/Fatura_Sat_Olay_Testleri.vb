' Drives the sales invoice form (FATURA_SAT) through its buttons, menus and grids as a user would,
' then checks the result on the form or by reading the database through Oturum.Tablo. Yeni_Fatura
' and Kayitli_Fatura build a new or saved invoice for a customer, and Listele brings the form back
' to its list of today's invoices, so most tests chain these helpers before pressing the control
' under test. A dialog that a click opens is handled by registering a callback with Acilinca
' before that click, so the callback runs on the dialog when it shows. Matbu_Tasarla and
' Yaziciya_Bas are shared helpers: the first creates a print design and the second prints through
' it, then reads the printed text from yazici.txt in the program folder.
Imports eyaz.eyazdll4

''' <summary>Sales invoice (FATURA_SAT) buttons joined since: spreading a line's value down, the invoice's customer fields.</summary>
Public Class Fatura_Sat_Olay_Testleri

    ''' <summary>
    ''' Opens a new invoice of type Tur, gives it a fresh document number from Oturum.Kod("B") and
    ''' the customer code Cari, and returns the form still open and unsaved, with its line grid
    ''' ready for Hucre_Yaz.
    ''' </summary>
    Private Function Yeni_Fatura(ByVal Cari As String, Optional ByVal Tur As Integer = 11) As GALBEREX.FATURA_SAT
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        ' ComboBox2's value is the invoice type; callers pass 11 or 10, the same a_tur values the
        ' tests later query in stkcmas and stkcdet.
        F.ComboBox2.SelectedValue = Tur
        F.Button3.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        ' Calling the handler directly runs the customer lookup that leaving the box would run,
        ' because assigning Text raises no focus event.
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Return F
    End Function

    ''' <summary>"Miktar" of the spread menu gives the focused line's quantity to it and every line below.</summary>
    <Fact>
    Public Sub Miktar_alttaki_satirlara_yayilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(Cari_Ac())
                            ' Each of the two lines gets its own new stock, and AddNewRow makes
                            ' row handle 1 so Hucre_Yaz can write into the second line.
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 10))
                            F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 1, "skod", Stok_Ac(20, 10))
                            ' The quantity 3 is written only on the first line, after both lines
                            ' exist, so the second line can hold 3 only if the spread puts it
                            ' there.
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            ' Focusing row 0 makes the first line the source of the value that is
                            ' spread down.
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.Miktar_Yay.PerformClick()
                            ' The third argument is the decimal precision of xUnit's Assert.Equal
                            ' for doubles, so 3.0 is compared to two places.
                            Assert.Equal(3.0, F.XGrid1.X_NULD(1, "sbrmmik"), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Miktar" on an invoice with no line does nothing (and returns).</summary>
    <Fact>
    Public Sub Miktar_bos_faturada_bir_sey_yapmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The form is only shown, without Button3 or a customer, so its grid
                            ' holds no line when the spread is pressed.
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            Assert.Equal(0, F.XGrid1.GridView1.RowCount)
                            F.Miktar_Yay.PerformClick()
                            ' RowCount is still 0 afterwards, so the spread on an empty grid adds
                            ' no row and raises no error that would stop the test.
                            Assert.Equal(0, F.XGrid1.GridView1.RowCount)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' The stock code's button opens the stock list: the stocks selected there together become lines of the invoice; with
    ''' parameter 077 the list comes back empty the next time it shows.
    ''' </summary>
    <Fact>
    Public Sub Stok_listesinde_secilen_stoklar_satir_olur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Deleting first keeps a single 077 row for user -1, so the insert
                            ' that follows cannot leave a duplicate.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'077'")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_parametre (a_userid, a_prmid, a_deger) VALUES (-1, N'077', N'1')")
                            ' Everything that depends on parameter 077 runs inside Try, so the
                            ' Finally below removes the row even when an assertion fails.
                            Try
                                ' Both stocks exist before the stock list opens, so its search can
                                ' find them.
                                Dim Kodlar As String() = {Stok_Ac(20, 10), Stok_Ac(20, 10)}
                                Dim F = Yeni_Fatura(Cari_Ac())
                                ' The stock button is wrapped in a lambda because the test presses
                                ' it twice: it focuses the skod column and fires that column's
                                ' button editor through DugmeBas.
                                Dim Stok_Dugmesi = Sub()
                                                       F.XGrid1.GridView1.FocusedColumn = F.XGrid1.GridView1.Columns("skod")
                                                       CType(F.XGrid1.GridView1.Columns("skod").ColumnEdit, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).DugmeBas(F.XGrid1)
                                                   End Sub
                                ' The handler is registered before Stok_Dugmesi runs, so it acts
                                ' on the stock list that the button opens.
                                Acilinca(Of GALBEREX.STOK_Y)(Sub(S)
                                                                 S.TextBox1.Text = "Test Stok"
                                                                 S.XBUL.PerformClick()
                                                                 ' Clearing the selection first means only the rows
                                                                 ' picked by the loop below go to XSEC.
                                                                 S.DGV1.GridView1.ClearSelection()
                                                                 For i As Integer = 0 To S.DGV1.RowCount - 1
                                                                     ' A row is selected only if its a_kod is one of the
                                                                     ' two created codes, so other stocks matching "Test
                                                                     ' Stok" stay out.
                                                                     If Kodlar.Contains(NULA(S.DGV1, i, "a_kod")) Then S.DGV1.GridView1.SelectRow(i)
                                                                 Next
                                                                 S.XSEC.PerformClick()
                                                             End Sub)
                                Stok_Dugmesi()
                                Dim Satirlar As New List(Of String)
                                ' Lines with an empty skod are skipped, so a blank line the grid
                                ' may keep does not count as a stock.
                                For i As Integer = 0 To F.XGrid1.RowCount - 1
                                    If F.XGrid1.X_NULA(i, "skod") <> "" Then Satirlar.Add(F.XGrid1.X_NULA(i, "skod"))
                                Next
                                ' Both lists are sorted before comparing, so the order in which
                                ' the lines were added does not matter.
                                Assert.Equal(Kodlar.OrderBy(Function(k) k), Satirlar.OrderBy(Function(k) k))
                                ' Kalan starts at -1, so if the stock list never opens a second
                                ' time the final check fails rather than passing.
                                Dim Kalan As Integer = -1
                                ' This second handler only counts the rows and closes the list
                                ' without selecting anything, so no line is added to the invoice.
                                Acilinca(Of GALBEREX.STOK_Y)(Sub(S)
                                                                 Kalan = S.DGV1.RowCount
                                                                 S.Close()
                                                             End Sub)
                                Stok_Dugmesi()
                                F.Close()
                                ' With parameter 077 at 1 the reopened list must hold 0 rows.
                                Assert.Equal(0, Kalan)
                            Finally
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'077'")
                            End Try
                        End Sub)
    End Sub

    ''' <summary>"Fatura Kapat" opens the payments of the saved invoice, for its number and total.</summary>
    <Fact>
    Public Sub Fatura_kapat_faturanin_tahsilatlarini_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(Cari_Ac())
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 10))
                            ' The price is written without a quantity; the expected total of 60 is
                            ' one unit at 50 plus the 20% that the file's other totals add.
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            ' Button7 saves the invoice, which fills K_ID with its id.
                            F.Button7.PerformClick()
                            Dim ID As Long = 0, Tutar As Double = 0
                            ' The handler copies the invoice id and total it was opened with and
                            ' closes the dialog, so the click below can return.
                            Acilinca(Of GALBEREX.FATURA_KAPAT)(Sub(K)
                                                                   ID = K.Fatura_ID : Tutar = K.Fatura_Tutari
                                                                   K.Close()
                                                               End Sub)
                            F.SimpleButton2.PerformClick()
                            ' K_ID holds text, so Val and CLng turn it into the id compared with
                            ' the one the dialog received.
                            Assert.Equal(CLng(Val(F.K_ID.Text)), ID)
                            Assert.Equal(60.0, Tutar, 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Faturadan Al" fills the invoice's customer fields from its customer, and the save writes them.</summary>
    <Fact>
    Public Sub Fatura_cari_bilgileri_cariden_alinir_ve_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F = Yeni_Fatura(Cari)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 10))
                            ' The two buttons are pressed in this order before the save.
                            F.Button17.PerformClick()
                            F.Button42.PerformClick()
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            ' The saved a_fcari must equal "Test Cari " followed by the customer
                            ' code, the text the invoice took from its customer.
                            Assert.Equal("Test Cari " & Cari, NULA(Oturum.Tablo("SELECT a_fcari FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID), 0, "a_fcari"))
                        End Sub)
    End Sub

    ''' <summary>A saved wholesale invoice of a customer with one line (2 x 50).</summary>
    Private Function Kayitli_Fatura(ByVal Cari As String, ByVal Stok As String) As GALBEREX.FATURA_SAT
        ' A one-line invoice of 2 x 50 = 100 before the 20% tax, which the tests expect as 120 in
        ' a_tuttop.
        Dim F = Yeni_Fatura(Cari)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
        ' Saving leaves the form on the saved invoice with K_ID filled, which callers read as the
        ' invoice id.
        F.Button7.PerformClick()
        Return F
    End Function

    ''' <summary>Back to the list (Button8) and today's invoices listed.</summary>
    Private Sub Listele(ByVal F As GALBEREX.FATURA_SAT)
        ' Both dates are today and the hours run from 00:00 to 23:59, so an invoice saved moments
        ' earlier is inside the range at any time of day.
        F.Button8.PerformClick()
        F.TbTarih1.Deger_Ata(Date.Today)
        F.TbTarih2.Deger_Ata(Date.Today)
        F.TbSaat1.TextBox1.Text = "00:00"
        F.TbSaat2.TextBox1.Text = "23:59"
        F.Button2_Click(F.Button2, EventArgs.Empty)
    End Sub

    ''' <summary>The list's "Rapor" with "Sadece Cari Miktar ve Tutarları" reports one line a customer: its invoices and total.</summary>
    <Fact>
    Public Sub Liste_raporu_cari_toplamlarini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F = Kayitli_Fatura(Cari, Stok_Ac(20, 50))
                            Listele(F)
                            ' MenuItem36 must show the options panel GroupBox8 before ComboBox17
                            ' and Button35 are used.
                            F.MenuItem36.PerformClick()
                            Assert.True(F.GroupBox8.Visible)
                            F.ComboBox17.SelectedIndex = 4
                            F.Button35.PerformClick()
                            ' The report window is taken as the last FR_Goster among the main
                            ' form's MDI children, that is the one opened most recently.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            ' Single throws if the customer has no row or more than one, so the
                            ' report must give exactly one row per customer.
                            Dim Satir As DataRow = R.R_VERI.Rows.Cast(Of DataRow)().Single(Function(x) x("c_kod").ToString = Cari)
                            ' The customer is new and has only this invoice, so the count is 1 and
                            ' the total is its 120.
                            Assert.Equal(1, CInt(Satir("adet")))
                            Assert.Equal(120.0, CDbl(Satir("a_tuttop")), 2)
                            ' The panel must be hidden again once the report has run.
                            Assert.False(F.GroupBox8.Visible)
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Bağlı İrsaliyeler" of the list opens the linked waybills of the invoice chosen.</summary>
    <Fact>
    Public Sub Listeden_bagli_irsaliyeler_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Fatura(Cari_Ac(), Stok_Ac(20, 50))
                            Dim ID As Long = Val(F.K_ID.Text)
                            Listele(F)
                            ' The list grid's DataSource exposes its DataTable through Table; the
                            ' invoice's index in that table is used as the selected row.
                            Dim T As DataTable = F.DGV1.GridView1.DataSource.Table
                            ' Select(...)(0) throws if the saved invoice is not among today's
                            ' listed rows, so the test stops there.
                            F.DGV1.X_Secili_Satir = T.Rows.IndexOf(T.Select("a_tur = 11 AND a_id = " & ID)(0))
                            Dim Acilan As String = ""
                            Acilinca(Of GALBEREX.FATURA_IRS)(Sub(I)
                                                                 ' The waybill form's two Tag values are joined as
                                                                 ' "id/type" so one comparison checks both.
                                                                 Acilan = I.A_ISLEMNO.Tag.ToString & "/" & I.FTUR.Tag.ToString
                                                                 I.Close()
                                                             End Sub)
                            F.MenuItem37.PerformClick()
                            ' The form must have opened for this invoice's id and for type 11.
                            Assert.Equal(ID & "/11", Acilan)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Stok Kart Fiyatlarını Güncelle" writes the selected line's price onto its stock card's sales price.</summary>
    <Fact>
    Public Sub Secilen_satirin_fiyati_stok_kartina_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F = Yeni_Fatura(Cari_Ac())
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 75)
                            ' Row 0 is selected because the menu item acts on the selected lines.
                            F.XGrid1.Rows(0).Selected = True
                            F.MenuItem2.PerformClick()
                            F.Close()
                            ' The stock card's a_sfiyat must be the 75 entered on the line, read
                            ' back by the stock code.
                            Assert.Equal(75.0, NULD(Oturum.Tablo("SELECT a_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_sfiyat"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Verilen Sipariş Oluştur" writes a given order (34) of the invoice's customer with its lines.</summary>
    <Fact>
    Public Sub Faturadan_verilen_siparis_olusur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F = Kayitli_Fatura(Cari, Stok_Ac(20, 50))
                            ' The order is created from the saved invoice of Kayitli_Fatura, with
                            ' its 2 x 50 line.
                            F.MenuItem42.PerformClick()
                            F.Close()
                            ' The query joins the order head to its customer by a_cari_id and to
                            ' its lines by type and id, keeping only type 34 orders of this new
                            ' customer.
                            Dim S = Oturum.Tablo("SELECT m.a_tuttop, d.a_mik FROM " & KUL.tper & "sipmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id JOIN " & KUL.tper & "sipdet d ON d.a_tur = m.a_tur AND d.a_id = m.a_id WHERE m.a_tur = 34 AND c.a_kod = @KOD", "@KOD", Cari)
                            ' One row means one order with one line, since the customer is new.
                            Assert.Equal(1, S.Rows.Count)
                            Assert.Equal(2.0, NULD(S, 0, "a_mik"), 2)
                            ' The order carries the invoice's quantity 2 and its total 120.
                            Assert.Equal(120.0, NULD(S, 0, "a_tuttop"), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The lines' menu on a saved invoice: Detay Bilgi, İrsaliye and Sipariş Bağlantıları open for it; Seçilenleri Sil
    ''' takes the selected line out of it; once approved, Taksitli Satış plans what is left.
    ''' </summary>
    <Fact>
    Public Sub Satir_menusu_bilgileri_acar_secileni_siler_ve_taksitlendirir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Kayitli_Fatura(Cari_Ac(), Stok_Ac(20, 50))
                            ' The second line, with a new stock, is added to the saved invoice but
                            ' not saved, at row handle 1.
                            F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 1, "skod", Stok_Ac(20, 10))
                            Dim ID As Long = Val(F.K_ID.Text)
                            Dim Acilan As New List(Of String)
                            ' Each handler is registered just before its menu item and records the
                            ' form's name with the id it opened for, so the list order follows the
                            ' click order.
                            Acilinca(Of GALBEREX.FATURA_DETBIL)(Sub(D)
                                                                    Acilan.Add("DETBIL " & D.K_ID.Text)
                                                                    D.Close()
                                                                End Sub)
                            F.MenuItem3.PerformClick()
                            Acilinca(Of GALBEREX.FAT_IRS)(Sub(I)
                                                              Acilan.Add("FAT_IRS " & I.K_ID.Text)
                                                              I.Close()
                                                          End Sub)
                            F.MenuItem4.PerformClick()
                            Acilinca(Of GALBEREX.SipTek_Baglanti)(Sub(S)
                                                                      Acilan.Add("SIPTEK " & S.GelenIDD)
                                                                      S.Close()
                                                                  End Sub)
                            F.MenuItem5.PerformClick()
                            ' All three forms must have received the saved invoice's id.
                            Assert.Equal(New String() {"DETBIL " & ID, "FAT_IRS " & ID, "SIPTEK " & ID}, Acilan.ToArray())
                            ' Only row 1 is selected, so MenuItem1 acts on the second line alone.
                            F.XGrid1.GridView1.ClearSelection()
                            F.XGrid1.GridView1.SelectRow(1)
                            F.MenuItem1.PerformClick()
                            ' Exactly one stkcdet row remains for the invoice, so the deletion
                            ' left the first, saved line in place.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_sira FROM " & KUL.tper & "stkcdet WHERE a_tur = 11 AND a_id = @ID", "@ID", ID).Rows.Count)
                            ' BFis_Kaydet is pressed before MenuItem6, as in the installment test
                            ' further down.
                            F.BFis_Kaydet.PerformClick()
                            Dim Borc As String = ""
                            Acilinca(Of GALBEREX.TAKSIT)(Sub(T)
                                                             ' The label's text is kept as it is; V_SIL and Val
                                                             ' turn it into a number after the dialog has closed.
                                                             Borc = T.L_BORC_TOPLAMI.Text
                                                             T.Close()
                                                         End Sub)
                            F.MenuItem6.PerformClick()
                            F.Close()
                            ' 2 x 50 with VAT: the line left.
                            Assert.Equal(120.0, Val(V_SIL(Borc)), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The orders panel lists by stock or by customer as its box says, and by state; its Aktar takes the customer's open order line onto a retail invoice at the order's amounts and closes the order by it; back on the
    ''' list, Rapor opens the report options and İncele opens the invoice read-only.
    ''' </summary>
    <Fact>
    Public Sub Siparis_aktarilir_liste_raporu_ve_incele_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 120)
                            ' Siparis_Ac returns the id of an order of type 33 for the customer,
                            ' quantity 5 at price 100, which the later sipdet and sipbag queries
                            ' use.
                            Dim SIP As Long = Siparis_Ac(33, Cari, Stok, 5, 100)
                            ' The invoice here is of type 10, which the sipbag and stkcdet checks
                            ' below expect.
                            Dim F = Yeni_Fatura(Cari, 10)
                            ' FindString returns the first item whose text starts with "03", and
                            ' H_Islem runs that item, opening the orders panel with its grid
                            ' XGrid2.
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("03")
                            F.H_Islem.PerformClick()
                            ' By stock (the box's first item) the invoice's empty line lists nothing; by customer the order is listed.
                            Assert.Equal(0, F.XGrid2.Rows.Count)
                            ' Switching ComboBox5 to its second item lists by customer, which
                            ' brings in the customer's one open order.
                            F.ComboBox5.SelectedIndex = 1
                            Assert.Equal(1, F.XGrid2.Rows.Count)
                            F.XGrid2.Rows(0).Selected = True
                            ' Button25 runs the transfer on the selected order row.
                            F.Button25.PerformClick()
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            ' The invoice id and the code in TextBox7 are kept so the invoice
                            ' reopened from the list can be compared with them.
                            Dim ID As Long = Val(F.K_ID.Text)
                            Dim KOD As String = F.TextBox7.Text
                            ' a_kapamik equal to the ordered 5 means the whole order line was
                            ' closed by the transfer.
                            Assert.Equal(5.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", SIP), 0, "a_kapamik"), 2)
                            ' The sipbag row ties order 33/SIP to invoice 10/ID.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_fisid FROM " & KUL.tper & "sipbag WHERE a_siptur = 33 AND a_sipid = @S AND a_fistur = 10 AND a_fisid = @ID", "@S", SIP, "@ID", ID).Rows.Count)
                            ' The closed order leaves the waiting list and stands among the closed ones.
                            Assert.Equal(0, F.XGrid2.Rows.Count)
                            ' RadioButton2 switches the panel to closed orders, where the
                            ' transferred order must now show.
                            F.RadioButton2.PerformClick()
                            Assert.Equal(1, F.XGrid2.Rows.Count)
                            ' 5 x 100 with VAT.
                            Assert.Equal(600.0, NULD(Oturum.Tablo("SELECT SUM(a_tutar) AS t FROM " & KUL.tper & "stkcdet WHERE a_tur = 10 AND a_id = @ID", "@ID", ID), 0, "t"), 2)
                            F.Button7.PerformClick()
                            Listele(F)
                            ' Button19 must show the report options panel GroupBox8.
                            F.Button19.PerformClick()
                            Assert.True(F.GroupBox8.Visible)
                            F.Button36.PerformClick()
                            Dim T As DataTable = F.DGV1.GridView1.DataSource.Table
                            ' The row of the type-10 invoice is selected before Button9 opens it.
                            F.DGV1.X_Secili_Satir = T.Rows.IndexOf(T.Select("a_tur = 10 AND a_id = " & ID)(0))
                            F.Button9.PerformClick()
                            Assert.Equal(KOD, F.TextBox7.Text)
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            ' Both save buttons are disabled, which is how the reopened invoice is
                            ' shown as read-only.
                            Assert.False(F.Button7.Enabled)
                            Assert.False(F.BFis_Kaydet.Enabled)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Taksitli Satış with a down payment by bank closes the approved invoice by its own card sale, on a period whose customer
    ''' vouchers (23) are numbered ahead of its card sales (65).
    ''' </summary>
    <Fact>
    Public Sub Taksitli_satis_banka_pesinati_faturayi_kendi_satisiyla_kapatir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            ' Sayac reads the a_max counter that maxid holds for a record type.
                            Dim Sayac = Function(Tur As Integer) NULN(Oturum.Tablo("SELECT a_max FROM " & KUL.tper & "maxid WHERE a_id = @T", "@T", Tur), 0, "a_max")
                            ' Customer vouchers of amount 1 are added until type 23's counter is
                            ' above type 65's, so the two types no longer share the next id; the
                            ' loop ends only if each Dekont_Ekle(23) raises that counter.
                            Do While Sayac(23) <= Sayac(65)
                                ' The customer's a_id is looked up from its code with VT_BILGI,
                                ' and the voucher is dated TTAR.TARIH.
                                Dim D As New eyaz.XCari.XCari_Hesap_Dekontlari With {.V01_Cari_Id = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", Cari), .V05_Tarihi = TTAR.TARIH, .V07_Tutar = 1}
                                D.Dekont_Ekle(23)
                            Loop
                            ' The new bank's id goes into L_BanKas.Tag inside the installment
                            ' dialog.
                            Dim Banka As Long = Finans_Testleri.Banka_Ac()
                            Dim F = Kayitli_Fatura(Cari, Stok_Ac(20, 50))
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Acilinca(Of GALBEREX.TAKSIT)(Sub(T)
                                                             ' A down payment of 30 by bank with 3 installments
                                                             ' is set before Button1 and B_KAYIT are pressed, in
                                                             ' that order.
                                                             T.TN_Pesin.TextBox1.Text = "30"
                                                             T.ComboBox2.SelectedIndex = 2
                                                             T.L_BanKas.Tag = Banka
                                                             T.TN_TakSay.TextBox1.Text = "3"
                                                             T.RadioButton1.Checked = True
                                                             T.ComboBox1.SelectedIndex = 14
                                                             T.Button1.PerformClick()
                                                             T.B_KAYIT.PerformClick()
                                                             T.Close()
                                                         End Sub)
                            F.MenuItem6.PerformClick()
                            F.Close()
                            ' The card sale is found by its a_yer text "TPK-11/" followed by the
                            ' invoice id, which ties it to this invoice.
                            Dim Satis As DataTable = Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_tur = 65 AND a_yer = @YER", "@YER", "TPK-11/" & ID)
                            Dim K As DataTable = Oturum.Tablo("SELECT a_etur, a_eid, a_tutar FROM " & KUL.tper & "faturakapat WHERE a_ftur = 11 AND a_fid = @ID", "@ID", ID)
                            Assert.Equal(1, Satis.Rows.Count)
                            Assert.Equal(1, K.Rows.Count)
                            ' The single closing row must point to a type-65 record whose id is
                            ' the card sale's, and its amount must be the down payment of 30.
                            Assert.Equal(65.0, NULN(K, 0, "a_etur"))
                            Assert.Equal(NULN(Satis, 0, "a_id"), NULN(K, 0, "a_eid"))
                            Assert.Equal(30.0, NULD(K, 0, "a_tutar"), 2)
                        End Sub)
    End Sub
    ''' <summary>Kopyala of the list copies the chosen wholesale invoice (11) into a new retail one (10), picked in Evrak_Kopyala: the lines follow, their prices with VAT.</summary>
    <Fact>
    Public Sub Listeden_fatura_baska_ture_kopyalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F = Kayitli_Fatura(Cari, Stok_Ac(20, 50))
                            Dim ID As Long = Val(F.K_ID.Text)
                            Listele(F)
                            Dim T As DataTable = F.DGV1.GridView1.DataSource.Table
                            F.DGV1.X_Secili_Satir = T.Rows.IndexOf(T.Select("a_tur = 11 AND a_id = " & ID)(0))
                            Acilinca(Of GALBEREX.Evrak_Kopyala)(Sub(K)
                                                                    ' The copy dialog's grid is bound to a DataTable of
                                                                    ' document types; the row whose a_id is 10 becomes
                                                                    ' the current cell before Button24 confirms.
                                                                    Dim L As DataTable = K.DGV1.DataSource
                                                                    K.DGV1.CurrentCell = K.DGV1.Rows(L.Rows.IndexOf(L.Select("a_id = 10")(0))).Cells(2)
                                                                    K.Button24.PerformClick()
                                                                End Sub)
                            ' Button21 opens Evrak_Kopyala for the selected type-11 invoice, and
                            ' the handler above picks the target type.
                            F.Button21.PerformClick()
                            F.Close()
                            ' The customer is new, so its only type-10 invoice is the copy.
                            Dim M = Oturum.Tablo("SELECT m.a_id FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 10 AND c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Dim Yeni As Long = NULN(M, 0, "a_id")
                            Dim D = Oturum.Tablo("SELECT a_mik, a_sbrmfiy, a_fatid FROM " & KUL.tper & "stkcdet WHERE a_tur = 10 AND a_id = @ID", "@ID", Yeni)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            ' The line price 60 is the 50 of the original plus 20%.
                            Assert.Equal(60.0, NULD(D, 0, "a_sbrmfiy"), 2)
                            ' The copied line's a_fatid is the new invoice's own id.
                            Assert.Equal(Yeni, NULN(D, 0, "a_fatid"))
                        End Sub)
    End Sub

    ''' <summary>"Kare Barkod Oku": a square barcode read into the saved invoice (code, 3 x 40 less 5%) becomes its new line, with the line's VAT in the totals.</summary>
    <Fact>
    Public Sub Kare_barkod_faturaya_satir_ekler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F = Kayitli_Fatura(Cari_Ac(), Stok_Ac(20, 50))
                            Dim ID As Long = Val(F.K_ID.Text)
                            Arayuz.Acilinca(Of GALBEREX.KareBarkodOku)(Sub(K)
                                                                          ' The barcode text is read by position: the stock
                                                                          ' code padded to 20 characters, quantity 3 and price
                                                                          ' 40 each padded to 10, then the discount 5.
                                                                          K.TextBox1.Text = Stok.PadRight(20) & "3".PadRight(10) & "40".PadRight(10) & "5 "
                                                                          ' XBUL reads the text and XKAYIT takes it in; both
                                                                          ' run inside the barcode form when it opens.
                                                                          K.XBUL.PerformClick()
                                                                          K.XKAYIT.PerformClick()
                                                                      End Sub)
                            ' The H_Combo item starting with "14" opens the barcode form, for
                            ' which the handler is already registered.
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("14")
                            F.H_Islem.PerformClick()
                            ' DoEvents runs pending window messages so the new line is in the grid
                            ' before it is checked.
                            Application.DoEvents()
                            ' The barcode line is row 1 because row 0 holds the invoice's saved
                            ' line.
                            Assert.Equal(Stok, F.XGrid1.X_NULA(1, "skod"))
                            F.Button7.PerformClick()
                            F.Close()
                            ' The line is found by the stock's code, so exactly one row with
                            ' quantity 3 must exist for it.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_tutar FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 11 AND d.a_id = @ID AND s.a_kod = @S", "@ID", ID, "@S", Stok)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(3.0, NULD(D, 0, "a_mik"), 2)
                            ' 2 x 50 + 20% = 120 and 3 x 40 less 5% = 114 + 20% = 136.8
                            Assert.Equal(256.8, NULD(Oturum.Tablo("SELECT a_tuttop FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID), 0, "a_tuttop"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Belgeyi Yedekle" copies the approved sales invoice, with its customer and stock, into the backup firm's period; a note it lacks is not made there.</summary>
    <Fact>
    Public Sub Onaylanan_satis_faturasi_yedek_doneme_kopyalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Yedek_Donemde runs the body with the backup firm and period set; the
                            ' KUL.yper and KUL.yfrm prefixes name the backup tables.
                            Fatura_Al_Testleri.Yedek_Donemde(Sub()
                                                                 Dim Stok As String = Stok_Ac(20, 50)
                                                                 Dim F = Kayitli_Fatura(Cari_Ac(), Stok)
                                                                 ' The invoice is approved with BFis_Kaydet before
                                                                 ' MenuItem17 backs it up.
                                                                 F.BFis_Kaydet.PerformClick()
                                                                 F.MenuItem17.PerformClick()
                                                                 F.Close()
                                                                 ' The success text is looked up with Sozlukde_Bul
                                                                 ' for L_LISAN, so the check matches the message in
                                                                 ' the language in use.
                                                                 Assert.Contains(Sozlukde_Bul("Yedekleme Başarılı", L_LISAN), Oturum.Mesajlar)
                                                                 ' The joins require the backup invoice line, its
                                                                 ' stock and its customer all to exist in the backup
                                                                 ' tables.
                                                                 Dim D = Oturum.Tablo("SELECT d.a_mik FROM " & KUL.yper & "stkcmas m JOIN " & KUL.yper & "stkcdet d ON d.a_tur = m.a_tur AND d.a_id = m.a_id" &
                                                                                      " JOIN " & KUL.yfrm & "stok s ON s.a_id = d.a_stok_id JOIN " & KUL.yfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 11 AND s.a_kod = @K", "@K", Stok)
                                                                 Assert.Equal(1, D.Rows.Count)
                                                                 Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                                                                 ' The invoice has no note, so the backup gets none.
                                                                 Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.yper & "nots").Rows.Count)
                                                             End Sub)
                        End Sub)
    End Sub

    ''' <summary>
    ''' "Belgeyi Yedekle" with a customer saved on CARI (its identity row, kimlik a_tur 2) and a stock with an additional
    ''' barcode (stoklot): both rows reach the backup firm joined to the backup's customer and stock.
    ''' </summary>
    <Fact>
    Public Sub Yedeklenen_cari_kimligi_ve_stok_barkodu_yedekteki_kartlara_baglanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Fatura_Al_Testleri.Yedek_Donemde(Sub()
                                                                 ' The customer is created through Oturum.Cari_Ac
                                                                 ' with a code from Oturum.Kod("C"), not Cari_Ac, so
                                                                 ' it is saved as the summary above describes.
                                                                 Dim Cari As String = Oturum.Kod("C")
                                                                 Oturum.Cari_Ac(Cari)
                                                                 Dim Stok As String = Stok_Ac(20, 50)
                                                                 Dim Barkod As String = Oturum.Kod("L")
                                                                 ' The extra stoklot row copies the stock's own a_id,
                                                                 ' code and unit, with multiplier 1 and the new
                                                                 ' barcode as a_lotadi.
                                                                 Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stoklot (a_sid, a_kod, a_lotadi, a_birim, a_bcarp) SELECT a_id, a_kod, @B, a_birim, 1 FROM " & KUL.tfrm & "stok WHERE a_kod = @K",
                                                                                                      "@B", Barkod, "@K", Stok)
                                                                 Dim F = Kayitli_Fatura(Cari, Stok)
                                                                 F.BFis_Kaydet.PerformClick()
                                                                 F.MenuItem17.PerformClick()
                                                                 F.Close()
                                                                 Assert.Contains(Sozlukde_Bul("Yedekleme Başarılı", L_LISAN), Oturum.Mesajlar)
                                                                 ' The identity row is joined by a_id to the backup
                                                                 ' customer with the same code, so it must be linked
                                                                 ' to the backup's card.
                                                                 Assert.Equal(1, Oturum.Tablo("SELECT k.a_id FROM " & KUL.yfrm & "kimlik k JOIN " & KUL.yfrm & "cari c ON c.a_id = k.a_id WHERE k.a_tur = 2 AND c.a_kod = @K", "@K", Cari).Rows.Count)
                                                                 ' The barcode row is joined by a_sid to the backup
                                                                 ' stock with the same code.
                                                                 Assert.Equal(1, Oturum.Tablo("SELECT l.a_id FROM " & KUL.yfrm & "stoklot l JOIN " & KUL.yfrm & "stok s ON s.a_id = l.a_sid WHERE l.a_lotadi = @B AND s.a_kod = @K", "@B", Barkod, "@K", Stok).Rows.Count)
                                                             End Sub)
                        End Sub)
    End Sub

    ''' <summary>
    ''' Matbu Evrak Tasarımı (FIS_DIZ, from its menu item): a design added for the wholesale invoice, loaded, given its query, size,
    ''' script and a line field, and saved; Yazdır to "Yazıcı" prints the approved invoice's line through it to the printer (yaz.bat).
    ''' </summary>
    <Fact>
    Public Sub Matbu_tasarimla_fatura_yaziciya_basilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The design's query uses <#01fisturu#> and <#02fisnosu#> for the
                            ' document type and number, and names the stock code skod so the line
                            ' field "skod" prints it.
                            Dim KID As Long = Matbu_Tasarla(11, "SELECT s.a_kod AS skod, d.a_mik FROM tbl_001_01_stkcdet d JOIN tbl_001_stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = <#01fisturu#> AND d.a_id = <#02fisnosu#>", "Text", "skod")
                            Dim Stok As String = Stok_Ac(20, 50)
                            Dim F = Kayitli_Fatura(Cari_Ac(), Stok)
                            F.BFis_Kaydet.PerformClick()
                            ' The first item of ComboBox13 is selected before printing.
                            F.ComboBox13.SelectedIndex = 0
                            ' Button23's click is passed as the action, so Yaziciya_Bas can pick
                            ' the design and set the folder before it runs.
                            Assert.Contains(Stok, Yaziciya_Bas(KID, Stok, AddressOf F.Button23.PerformClick))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A design of the document type Tur made on Matbu Evrak Tasarımı (FIS_DIZ, from its menu item) as a user does: Ekle on the
    ''' type, the new design loaded, its query, size and script (yaz.bat) given and one line field (section B) of the kind Tip, Kaydet; its id.
    ''' </summary>
    Friend Shared Function Matbu_Tasarla(ByVal Tur As Integer, ByVal Sorgu As String, ByVal Tip As String, ByVal Alan As String) As Long
        ' FIS_DIZ is opened through the main menu's MenuItem51.
        Dim D As GALBEREX.FIS_DIZ = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.FIS_DIZ)("MenuItem51")
        For i As Integer = 0 To D.DGV0.Rows.Count - 1
            ' The type's row is found by its a_id and made current, so the design is added under
            ' type Tur.
            If NULN(D.DGV0, i, "a_id") = Tur Then D.DGV0.CurrentCell = D.DGV0("a_adi", i)
        Next
        D.Button6.PerformClick()
        ' The design just added is taken as the last row of DGV1, and its a_kid is read from that
        ' row.
        D.DGV1.CurrentCell = D.DGV1("a_aciklama", D.DGV1.Rows.Count - 1)
        Dim KID As Long = NULN(D.DGV1, D.DGV1.CurrentCell.RowIndex, "a_kid")
        ' Button1 loads the selected design before its fields are filled.
        D.Button1.PerformClick()
        D.TextBox6.Text = "Matbu " & KID
        ' The script yaz.bat is set along with CheckBox1.
        D.TextBox8.Text = "yaz.bat"
        D.CheckBox1.Checked = True
        D.TextBox7.Text = Sorgu
        ' The size fields are given 10 and 60.
        D.TextBox1.Text = "10"
        D.TextBox2.Text = "60"
        ' The first row of section B places the field at row 2, column 1, 50 wide, left-aligned,
        ' with the kind Tip and the field name Alan.
        D.TGrid_B.DGV("a_satir", 0).Value = 2
        D.TGrid_B.DGV("a_sutun", 0).Value = 1
        D.TGrid_B.DGV("a_uzunluk", 0).Value = 50
        D.TGrid_B.DGV("a_yasla", 0).Value = "SOL"
        D.TGrid_B.DGV("a_tip", 0).Value = Tip
        D.TGrid_B.DGV("a_alan", 0).Value = Alan
        D.B_KAYIT.PerformClick()
        D.Close()
        Return KID
    End Function

    ''' <summary>Does Bas (a print to "Yazıcı") in the program's folder, where yaz.bat is, with the design KID chosen should the type have more; the printer stand-in's pages (emptied first) once one holds Aranan.</summary>
    Friend Shared Function Yaziciya_Bas(ByVal KID As Long, ByVal Aranan As String, ByVal Bas As Action) As String
        ' Klasor is the program's folder, where yaz.bat is and where yazici.txt is read, and Eski
        ' keeps the current directory to restore it afterwards.
        Dim Klasor As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Eski As String = Environment.CurrentDirectory
        Dim Yazici As String = IO.Path.Combine(Klasor, "yazici.txt")
        ' An earlier yazici.txt is deleted so text from a previous print cannot end the wait
        ' below.
        If IO.File.Exists(Yazici) Then IO.File.Delete(Yazici)
        ' If a design list opens, the handler makes KID's row current and presses B_Sec.
        Arayuz.Acilinca(Of GALBEREX.FIS_DIZAYN)(Sub(Y)
                                                   For i As Integer = 0 To Y.DGV1.Rows.Count - 1
                                                       If NULN(Y.DGV1, i, "a_kid") = KID Then Y.DGV1.CurrentCell = Y.DGV1("a_aciklama", i)
                                                   Next
                                                   Y.B_Sec.PerformClick()
                                               End Sub)
        ' The current directory is switched only for the print and restored in Finally, even if
        ' Bas throws.
        Environment.CurrentDirectory = Klasor
        Try
            Bas()
        Finally
            Environment.CurrentDirectory = Eski
        End Try
        ' The file is polled every 100 ms for up to 10 seconds, until it exists and contains
        ' Aranan.
        Dim Son As Date = Now.AddSeconds(10)
        While Now < Son AndAlso Not (IO.File.Exists(Yazici) AndAlso IO.File.ReadAllText(Yazici).Contains(Aranan))
            Threading.Thread.Sleep(100)
        End While
        ' The file's text is returned, or an empty string if it was never written, so the caller's
        ' Assert.Contains fails with the text in view.
        Return If(IO.File.Exists(Yazici), IO.File.ReadAllText(Yazici), "")
    End Function
End Class
