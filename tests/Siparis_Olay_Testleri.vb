' Checks SIPARIS order features beyond entering lines: profit, invoices and waybills made from an
' order, the customer panel, the list's filter, deletion, and the lines menu. Yeni_Siparis opens a
' received order (33) the way the main menu does, and Onayli_Siparis adds one line of 2 × 30,
' saves it with Button7 and approves it with BFis_Kaydet; several tests start from these. Document
' actions are chosen in H_Combo and opened with H_Islem, which shows GroupBox9, and BT_FatIrs
' writes the document. The list is reached with Button8, filtered by ComboBox1's type and the
' customer, and filled into DGV1 with Button2. Results are read from stkcmas, stkgdet, sipmas and
' sipdet, and from Oturum.Mesajlar.
Imports eyaz.eyazdll4

''' <summary>Order (SIPARIS) items joined since: the order's profit, the invoice from an order, the order's customer panel and list picker, the lines menu.</summary>
Public Class Siparis_Olay_Testleri

    ''' <summary>"Sipariş Karlılık Durumu" shows the lines' net sale against the stock's purchase price: 2 x 50 sold, bought at 30, profit 40.</summary>
    <Fact>
    Public Sub Siparis_karliligi_gosterilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 30)
                            ' This order is built inline rather than through Yeni_Siparis, and it
                            ' is not given an MdiParent.
                            Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 33}
                            F.Show()
                            F.ComboBox2.SelectedValue = 33
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            F.Button7.PerformClick()
                            Dim Kar As String = ""
                            ' The FAT_KAR handler copies Label3's text into Kar and closes that
                            ' window. It is passed before the menu click that leads to it, and if
                            ' it never runs Kar stays "" and the StartsWith check fails.
                            Acilinca(Of GALBEREX.FAT_KAR)(Sub(K)
                                                              Kar = K.Label3.Text
                                                              K.Close()
                                                          End Sub)
                            F.SiparişKarlılıkDurumuToolStripMenuItem.PerformClick()
                            F.Close()
                            ' StartsWith lets the label carry text after the figure: a sale of 2 ×
                            ' 50 = 100 against a cost of 2 × 30 = 60 gives 40.00.
                            Assert.StartsWith("40.00", Kar)
                        End Sub)
    End Sub

    ''' <summary>A new received order of the customer on SIPARIS, opened as the main menu opens it.</summary>
    Friend Shared Function Yeni_Siparis(ByVal Cari As String) As GALBEREX.SIPARIS
        ' GelenIDD and ComboBox2 both 33 choose the received order kind. Button3 and then Button10
        ' are clicked, in that order, before the document number is typed into TextBox8.
        Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
        F.Show()
        F.ComboBox2.SelectedValue = 33
        F.Button3.PerformClick()
        F.Button10.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        ' The customer box's LostFocus handler is called directly so the customer is loaded. The
        ' form is returned still open, and the caller must fill it and close it.
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Return F
    End Function

    ''' <summary>An order of 2 x 30 (VAT 10%), saved and approved; the form stays on it.</summary>
    Private Shared Function Onayli_Siparis(ByVal Cari As String) As GALBEREX.SIPARIS
        ' One line of 2 × 30 at 10% VAT, which comes to 66 with VAT.
        Dim F As GALBEREX.SIPARIS = Yeni_Siparis(Cari)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
        ' Button7 saves the line and fills K_ID. BFis_Kaydet then approves the order, and the
        ' invoice and line-value steps in the tests below run on that approved order.
        F.Button7.PerformClick()
        F.BFis_Kaydet.PerformClick()
        Return F
    End Function

    ''' <summary>"Fat/Irs Oluştur" of the "Fatura Oluştur" panel writes the approved order's remaining line as a sales invoice of its customer and closes the line; a closed order gives none.</summary>
    <Fact>
    Public Sub Siparisten_fatura_olusturulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F As GALBEREX.SIPARIS = Onayli_Siparis(Cari)
                            ' K_ID is kept so the order's sipdet lines can be checked after the
                            ' invoice is made.
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' FindString("01") picks the action whose text begins with "01", and
                            ' H_Islem must then show GroupBox9.
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("01")
                            F.H_Islem.PerformClick()
                            Assert.True(F.GroupBox9.Visible)
                            F.BT_FatIrs.PerformClick()
                            Assert.False(F.GroupBox9.Visible)
                            ' The query is kept in SQL so it can be run again after the order is
                            ' closed.
                            Dim SQL As String = "SELECT m.a_tur, m.a_tuttop FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE c.a_kod = @KOD"
                            Dim M = Oturum.Tablo(SQL, "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            ' Type 11 is the sales invoice, and 2 × 30 = 60 plus 10% VAT gives a
                            ' total of 66.
                            Assert.Equal(11.0, NULN(M, 0, "a_tur"))
                            Assert.Equal(66.0, NULD(M, 0, "a_tuttop"), 2)
                            ' a_kapamik of 2 means the invoice closed the whole ordered quantity
                            ' of 2.
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", ID), 0, "a_kapamik"), 2)
                            ' a closed order gives no other
                            F.CHB_Kapat.Checked = True
                            ' With CHB_Kapat checked, the same H_Islem and BT_FatIrs steps must
                            ' give the closing message and no new stkcmas row, so the count stays
                            ' at 1.
                            F.H_Islem.PerformClick()
                            F.BT_FatIrs.PerformClick()
                            F.Close()
                            Assert.Contains("Sipariş Otomatik Olarak Kapatılmıştır.", Oturum.Mesajlar)
                            Assert.Equal(1, Oturum.Tablo(SQL, "@KOD", Cari).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>A given order's line of 2 x 30 with a second discount of 10% gives a purchase invoice (17) that takes that discount off: 6 off, VAT 5.40, total 59.40.</summary>
    <Fact>
    Public Sub Verilen_siparisten_faturada_ikinci_iskonto_duser()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            ' A given order: GelenIDD and ComboBox2 are both 34.
                            Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 34, .MdiParent = GALBEREX.genel.F_ANA}
                            F.Show()
                            F.ComboBox2.SelectedValue = 34
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
                            ' sisko1 is the discount cell set to 10%. The invoice line must show 6
                            ' off 60, leaving 54 as the VAT base.
                            Hucre_Yaz(F.XGrid1, 0, "sisko1", 10)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("01")
                            F.H_Islem.PerformClick()
                            F.BT_FatIrs.PerformClick()
                            F.Close()
                            ' Invoice lines are read from stkgdet with type 17, joined to the
                            ' customer, and exactly one is expected.
                            Dim D = Oturum.Tablo("SELECT d.a_isktut, d.a_kdvtut, d.a_tutar FROM " & KUL.tper & "stkgdet d JOIN " & KUL.tfrm & "cari c ON c.a_id = d.a_cari_id WHERE d.a_tur = 17 AND c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(6.0, NULD(D, 0, "a_isktut"), 2)
                            Assert.Equal(5.4, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(59.4, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The order's customer panel ("Sipariş Cari": Temizle, Siparişten Al, Kapat) gives the name that the waybill made from the
    ''' order ("İrsaliye Oluştur", Vazgeç, "Fat/Irs Oluştur") carries; the list's "..." picks the customer whose orders Bul lists.
    ''' </summary>
    <Fact>
    Public Sub Siparis_carisi_irsaliyeye_yazilir_ve_liste_cariye_gore_suzulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' another customer's order, which the list leaves out
                            Onayli_Siparis(Cari_Ac()).Close()
                            Dim Cari As String = Cari_Ac()
                            Dim F As GALBEREX.SIPARIS = Onayli_Siparis(Cari)
                            ' SimpleButton7 opens GroupBox8. "Eski" is typed into TextBox27 so
                            ' that Button41's clearing shows as an empty text.
                            F.SimpleButton7.PerformClick()
                            Assert.True(F.GroupBox8.Visible)
                            F.TextBox27.Text = "Eski"
                            F.Button41.PerformClick()
                            Assert.Equal("", F.TextBox27.Text)
                            ' Button42 fills the name again from the order, and SimpleButton8 then
                            ' closes the panel. The waybill checked below must carry "Test Cari "
                            ' followed by the code.
                            F.Button42.PerformClick()
                            F.SimpleButton8.PerformClick()
                            Assert.False(F.GroupBox8.Visible)
                            ' "02" picks the waybill action. SimpleButton9 cancels and hides
                            ' GroupBox9, and H_Islem opens it again so BT_FatIrs can write the
                            ' document. The single row found afterwards shows that the cancel
                            ' wrote nothing.
                            F.H_Combo.SelectedIndex = F.H_Combo.FindString("02")
                            F.H_Islem.PerformClick()
                            F.SimpleButton9.PerformClick()
                            Assert.False(F.GroupBox9.Visible)
                            F.H_Islem.PerformClick()
                            F.BT_FatIrs.PerformClick()
                            Dim M = Oturum.Tablo("SELECT m.a_tur, m.a_fcari FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE c.a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            ' Type 41 is the waybill, and a_fcari holds the customer name taken
                            ' from the panel.
                            Assert.Equal(41.0, NULN(M, 0, "a_tur"))
                            Assert.Equal("Test Cari " & Cari, NULA(M, 0, "a_fcari"))
                            ' Button8 switches to the list, and ComboBox1 value 33 limits it to
                            ' received orders.
                            F.Button8.PerformClick()
                            F.ComboBox1.SelectedValue = 33
                            ' The CARI_Y handling is passed before Button1 is clicked; it searches
                            ' for the code and picks the found customer.
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y)
                                                                   Y.ComboBox1.SelectedIndex = 0
                                                                   Y.ComboBox4.SelectedIndex = 1
                                                                   Y.TextBox1.Text = Cari
                                                                   Y.XBUL.PerformClick()
                                                                   Y.XSEC.PerformClick()
                                                               End Sub)
                            F.Button1.PerformClick()
                            F.Button2.PerformClick()
                            ' The other customer's approved order made at the start must be left
                            ' out, leaving one row whose c_kod is this code.
                            Assert.Equal(1, F.DGV1.RowCount)
                            Assert.Equal(Cari, F.DGV1.X_NULA(0, "c_kod"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' The lines menu: "Araya Satır Ekle" puts a blank line after the focused one of the saved order (filled, it stays there), "KDV Oran Matrah Bilgisi"
    ''' shows each rate's VAT and base, "Satır Sipariş Değerlerini Yükle" the customer's confirmed orders of the line's stock in the
    ''' days of parameter 097; the list's menu closes the chosen orders.
    ''' </summary>
    <Fact>
    Public Sub Siparis_satir_ve_liste_menuleri_calisir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F As GALBEREX.SIPARIS = Yeni_Siparis(Cari)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
                            ' The second line is at 20%, so the VAT table below has two rates to
                            ' show.
                            F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 1, "skod", Stok_Ac(20, 50))
                            Hucre_Yaz(F.XGrid1, 1, "sbrmmik", 1)
                            Hucre_Yaz(F.XGrid1, 1, "sbrmfiy", 50)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' Row 0 is focused so that the blank line is inserted as row 1,
                            ' between the two saved lines.
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.ArayaSatırEkleToolStripMenuItem.PerformClick()
                            ' the blank line is filled and saved between the two
                            Hucre_Yaz(F.XGrid1, 1, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(F.XGrid1, 1, "sbrmmik", 3)
                            Hucre_Yaz(F.XGrid1, 1, "sbrmfiy", 30)
                            F.Button7.PerformClick()
                            ' Ordered by a_sirano, the quantities must read 2, 3, 1, which shows
                            ' the new line was numbered between the other two and not added at the
                            ' end.
                            Dim D = Oturum.Tablo("SELECT a_mik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID ORDER BY a_sirano", "@ID", ID)
                            Assert.Equal({2.0, 3.0, 1.0}, D.Rows.Cast(Of DataRow).Select(Function(R) CDbl(R("a_mik"))).ToArray())
                            Dim Oranlar As New List(Of String)
                            ' The handler gathers the Text of every Panel1 control whose Tag reads
                            ' "1". L.Tag & "" turns a Nothing tag into "", so Equals still works
                            ' on untagged controls.
                            Arayuz.Acilinca(Of GALBEREX.Kdv_Matrah_Goster)(Sub(K)
                                                                               For Each L As Control In K.Panel1.Controls
                                                                                   If "1".Equals(L.Tag & "") Then Oranlar.Add(L.Text)
                                                                               Next
                                                                               K.Close()
                                                                           End Sub)
                            F.KDVOranMatrahBiToolStripMenuItem.PerformClick()
                            ' (2 + 3) x 30 at 10%: 15 on 150; 1 x 50 at 20%: 10 on 50
                            Dim Satirlar = Enumerable.Range(0, Oranlar.Count \ 3).Select(Function(i) String.Join(" ", Oranlar.Skip(3 * i).Take(3))).OrderBy(Function(x) x).ToArray()
                            Assert.Equal({"% 10 15.000 150.000", "% 20 10.000 50.000"}, Satirlar)
                            ' The order is approved before the line-values menu is used.
                            F.BFis_Kaydet.PerformClick()
                            ' Any earlier row for user -1 and 097 is deleted first, so exactly one
                            ' value of 30 is present. The Finally block removes it again even if
                            ' the menu throws, so later tests see no such row.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'097'")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_parametre (a_userid, a_prmid, a_deger) VALUES (-1, N'097', N'30')")
                            Try
                                F.SatırSiparişDeğerleriniYükleToolStripMenuItem.PerformClick()
                            Finally
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'097'")
                            End Try
                            Assert.Equal(2.0, F.XGrid1.X_NULD(0, "siptopmik"), 2)
                            Assert.Equal(2.0, F.XGrid1.X_NULD(0, "siptopkal"), 2)
                            F.Button8.PerformClick()
                            F.ComboBox1.SelectedValue = 33
                            F.TextBox14.Text = Cari
                            F.Button2.PerformClick()
                            ' Row 0 is selected for MenuItem1, and that order's a_kapat must then
                            ' be 1.
                            F.DGV1.Rows(0).Selected = True
                            F.MenuItem1.PerformClick()
                            F.Close()
                            Assert.Equal(1.0, NULN(Oturum.Tablo("SELECT a_kapat FROM " & KUL.tper & "sipmas WHERE a_tur = 33 AND a_id = @ID", "@ID", ID), 0, "a_kapat"))
                        End Sub)
    End Sub

    ''' <summary>Sil on the list deletes the chosen unapproved order with its lines.</summary>
    <Fact>
    Public Sub Listeden_secilen_siparis_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F As GALBEREX.SIPARIS = Yeni_Siparis(Cari)
                            ' No price is set and BFis_Kaydet is not clicked, so the order stays
                            ' unapproved.
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Button8.PerformClick()
                            F.ComboBox1.SelectedValue = 33
                            F.TextBox14.Text = Cari
                            F.Button2.PerformClick()
                            ' X_Secili_Satir picks row 0, and its a_id is checked against ID
                            ' before Button5 is clicked, so the delete targets this order.
                            F.DGV1.X_Secili_Satir = 0
                            Assert.Equal(ID, CLng(F.DGV1.X_NULN(0, "a_id")))
                            F.Button5.PerformClick()
                            F.Close()
                            ' Both sipmas and sipdet are checked, so the delete must remove the
                            ' order's lines as well as its header.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "sipmas WHERE a_tur = 33 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub
End Class
