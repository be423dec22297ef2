' Drives IRSALIYE_SAT: type 41 on ComboBox2, then Button3, a number from Oturum.Kod("B"), the
' customer through TextBox19_LostFocus, and lines written into XGrid1 with Hucre_Yaz, then Button7
' to save. Stored results are read from stkcmas and stkcdet under KUL.tper, joined to the firm's
' cari and stok tables. Kayitli_Irsaliye builds the common one-line waybill and leaves the form
' open. From there, tests go on to approval with BFis_Kaydet, invoicing from the list, deletion
' with Button5, package stocks and customer discounts.
Imports eyaz.eyazdll4

''' <summary>The sales waybill (IRSALIYE_SAT): a new waybill with a stock line, saved into stkcmas/stkcdet as its type.</summary>
Public Class Irsaliye_Sat_Testleri

    <Fact>
    Public Sub Satis_irsaliyesi_kalemi_ile_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Dim F As New GALBEREX.IRSALIYE_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 41
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            ' The focus handler is called directly, so the form reacts to the
                            ' customer code as it would when the user leaves the field.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 4)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 5)
                            F.Button7.PerformClick()
                            ' K_ID is read before Close, while the form still holds the saved
                            ' a_id.
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' 4 x 50 = 200, 5% off = 10, VAT 10% of 190 = 19, total 209.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_kdvtop, m.a_isktop, c.a_kod FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 41 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(209.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(19.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(10.0, NULD(M, 0, "a_isktop"), 2)
                            ' The line's a_tutar includes VAT, so with a single line it equals the
                            ' header total of 209.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_kdvtut, d.a_tutar, s.a_kod FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 41 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(4.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(19.0, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(209.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Faturala" of the list on an approved waybill, then "Fatura Oluştur": a wholesale invoice (11) of its customer at its total, the waybill's line marked with it.</summary>
    <Fact>
    Public Sub Onayli_irsaliye_listeden_faturalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            ' Kayitli_Irsaliye gives 2 x 50 = 100, which with 10% VAT is 110, the
                            ' invoice total checked below.
                            Dim F As GALBEREX.IRSALIYE_SAT = Kayitli_Irsaliye(Cari, Stok_Ac(10, 50))
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' BFis_Kaydet approves the saved waybill before it is invoiced from
                            ' the list.
                            F.BFis_Kaydet.PerformClick()
                            F.Button8.PerformClick()
                            F.Button2.PerformClick()
                            ' The row is matched on type 41 and a_id, since the list may show
                            ' other documents.
                            For i As Integer = 0 To F.DGV1.Rows.Count - 1
                                If F.DGV1.X_NULN(i, "a_tur") = 41 AndAlso F.DGV1.X_NULN(i, "a_id") = ID Then F.DGV1.X_Secili_Satir = i
                            Next
                            F.Button22.PerformClick()
                            ' The number given to the new invoice is kept, so the invoice can be
                            ' found by it and the customer code.
                            Dim BNO As String = Oturum.Kod("F")
                            F.Tmetin1.Metin.Text = BNO
                            F.Button27.PerformClick()
                            ' Sales invoice forms opened by "Fatura Oluştur" are closed, collected
                            ' with ToList first.
                            For Each A As Form In GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FATURA_SAT)().ToList
                                A.Close()
                            Next
                            F.Close()
                            Dim M = Oturum.Tablo("SELECT m.a_id, m.a_tuttop FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 11 AND m.a_bno = @B AND c.a_kod = @C", "@B", BNO, "@C", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(110.0, NULD(M, 0, "a_tuttop"), 2)
                            ' The waybill line carries invoice type 11 and the invoice's a_id,
                            ' which ties it to that invoice.
                            Dim D = Oturum.Tablo("SELECT a_fattur, a_fatid FROM " & KUL.tper & "stkcdet WHERE a_tur = 41 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(11.0, NULD(D, 0, "a_fattur"))
                            Assert.Equal(NULD(M, 0, "a_id"), NULD(D, 0, "a_fatid"))
                        End Sub)
    End Sub

    ''' <summary>Onayla takes the waybill's quantity out of stock; the same button again gives it back, and Sil on the list then deletes the waybill with its line.</summary>
    <Fact>
    Public Sub Irsaliye_onayi_stoktan_duser_iptali_geri_verir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(10, 50)
                            Dim F As GALBEREX.IRSALIYE_SAT = Kayitli_Irsaliye(Cari_Ac(), Stok)
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' Cikan queries the stock each time it is called, so every assertion
                            ' sees the current a_cikan.
                            Dim Cikan = Function() NULD(Oturum.Tablo("SELECT a_cikan FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Stok), 0, "a_cikan")
                            F.BFis_Kaydet.PerformClick()
                            ' The stock is new and had nothing out, so approving the 2-unit line
                            ' gives a_cikan 2.
                            Assert.Equal(2.0, Cikan(), 2)
                            ' A second click on the same button cancels the approval and gives the
                            ' 2 back.
                            F.BFis_Kaydet.PerformClick()
                            Assert.Equal(0.0, Cikan(), 2)
                            F.Button8.PerformClick()
                            F.Button2.PerformClick()
                            For i As Integer = 0 To F.DGV1.Rows.Count - 1
                                If F.DGV1.X_NULN(i, "a_tur") = 41 AndAlso F.DGV1.X_NULN(i, "a_id") = ID Then F.DGV1.X_Secili_Satir = i
                            Next
                            ' Confirms the selection landed on this waybill before Button5 deletes
                            ' the selected row.
                            Assert.Equal(ID, CLng(F.DGV1.X_NULN(F.DGV1.X_Secili_Satir, "a_id")))
                            F.Button5.PerformClick()
                            F.Close()
                            ' The master row and its detail rows must both be gone.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_tur = 41 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcdet WHERE a_tur = 41 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>A package stock of three components typed on a waybill (paket_stok): each component line is computed by KalemDegerGuncelle at its own sira.</summary>
    <Fact>
    Public Sub Uc_bilesenli_paket_stok_irsaliyede_her_satiri_hesaplar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Paket As String = Stok_Ac(10, 30)
                            ' Three component stocks, at 10, 5 and 8.
                            Dim K = {Stok_Ac(10, 10), Stok_Ac(10, 5), Stok_Ac(10, 8)}
                            Dim Stok_Id = Function(Kod As String) CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Kod), 0, "a_id"))
                            ' Only the stock's a_tur changes to PAKET; its components come from
                            ' the uagacmas and uagacdet rows inserted next.
                            Oturum.Tablo("UPDATE " & KUL.tfrm & "stok SET a_tur = N'PAKET' WHERE a_kod = @K", "@K", Paket)
                            ' the package: 2 of the first at 10, 4 of the second at 5, 1 of the third at 8
                            Dim PID = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS y FROM " & KUL.tper & "uagacmas"), 0, "y"))
                            ' The package header's a_cari_id holds the package stock's a_id.
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_cari_id, a_pakettur) VALUES (1, @ID, @S, 0)", "@ID", PID, "@S", Stok_Id(Paket))
                            ' Component lines get a_sira 1 to 3, and each a_tutar is a_mik x
                            ' a_brmfiy: 20, 20 and 8.
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "uagacdet (a_tur, a_id, a_sira, a_stok_id, a_mik, a_brmfiy, a_tutar) VALUES (1, @ID, 1, @A, 2, 10, 20), (1, @ID, 2, @B, 4, 5, 20), (1, @ID, 3, @C, 1, 8, 8)",
                                         "@ID", PID, "@A", Stok_Id(K(0)), "@B", Stok_Id(K(1)), "@C", Stok_Id(K(2)))
                            Dim F As New GALBEREX.IRSALIYE_SAT
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.ComboBox2.SelectedValue = 41
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            ' Only the package code is written; the three component lines are
                            ' expected to come from its definition.
                            Hucre_Yaz(F.XGrid1, 0, "skod", Paket)
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' A non-null a_refsira selects only the component lines, and ORDER BY
                            ' a_sira lines them up with K.
                            Dim D = Oturum.Tablo("SELECT d.a_tutar, s.a_kod FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 41 AND d.a_id = @ID AND d.a_refsira IS NOT NULL ORDER BY d.a_sira", "@ID", ID)
                            Assert.Equal(3, D.Rows.Count)
                            ' with VAT 10%: 2 x 10 = 22, 4 x 5 = 22, 1 x 8 = 8.80
                            For S As Integer = 0 To 2
                                Assert.Equal(K(S), NULA(D, S, "a_kod"))
                                Assert.Equal({22.0, 22.0, 8.8}(S), NULD(D, S, "a_tutar"), 2)
                            Next
                        End Sub)
    End Sub

    ''' <summary>A customer with a discount rate and a stock line with no list discount: the line keeps the customer's discount.</summary>
    <Fact>
    Public Sub Cari_iskontosu_irsaliye_satirinda_kalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            ' The customer gets a 10% discount rate, while the stock carries no
                            ' list discount.
                            Oturum.Tablo("UPDATE " & KUL.tfrm & "cari SET a_iskoran = 10 WHERE a_kod = @K", "@K", Cari)
                            Dim F As GALBEREX.IRSALIYE_SAT = Kayitli_Irsaliye(Cari, Stok_Ac(10, 50))
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            ' The line's a_isk must keep the customer's 10.
                            Assert.Equal(10.0, NULD(Oturum.Tablo("SELECT a_isk FROM " & KUL.tper & "stkcdet WHERE a_tur = 41 AND a_id = @ID", "@ID", ID), 0, "a_isk"), 2)
                        End Sub)
    End Sub

    ''' <summary>A saved sales waybill (41) of the customer with one line of the stock, 2 x 50.</summary>
    Private Function Kayitli_Irsaliye(ByVal Cari As String, ByVal Stok As String) As GALBEREX.IRSALIYE_SAT
        ' The form is returned still open, so the caller can read K_ID and go on with its buttons;
        ' the caller must close it.
        Dim F As New GALBEREX.IRSALIYE_SAT
        ' Set as an MDI child of F_ANA, like the forms opened from the menu.
        F.MdiParent = GALBEREX.genel.F_ANA
        F.Show()
        F.ComboBox2.SelectedValue = 41
        F.Button3.PerformClick()
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
        ' Only Button7 runs, so the waybill comes back saved but not approved.
        F.Button7.PerformClick()
        Return F
    End Function

    ''' <summary>The order panel (Button18) lists the customer's approved received order; Button25 takes its line onto the waybill, which is saved, and the order line is closed by it.</summary>
    <Fact>
    Public Sub Alinan_siparis_siparis_panelinden_irsaliyeye_aktarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(10, 30)
                            ' A received order of type 33 for this customer and stock, 4 at 30.
                            Dim SID As Long = Siparis_Ac(33, Cari, Stok, 4, 30)
                            Dim F As New GALBEREX.IRSALIYE_SAT
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.ComboBox2.SelectedValue = 41
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            ' Button18 opens the order panel, and ComboBox5 is set to index 1
                            ' before rows are picked, as in the purchase waybill test.
                            F.Button18.PerformClick()
                            F.ComboBox5.SelectedIndex = 1
                            ' Only the row of order SID is selected, so Button25 takes in just
                            ' that order.
                            For i As Integer = 0 To F.DGV2.Rows.Count - 1
                                If NULN(F.DGV2, i, "a_id") = SID Then F.DGV2.Rows(i).Selected = True
                            Next
                            F.Button25.PerformClick()
                            ' The taken-over line must keep the order's stock code.
                            Assert.Equal(Stok, F.XGrid1.X_NULA(0, "skod"))
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT a_mik FROM " & KUL.tper & "stkcdet WHERE a_tur = 41 AND a_id = @ID", "@ID", ID), 0, "a_mik"), 2)
                            ' The order line's a_kapamik rises to the 4 delivered by the waybill.
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @I", "@I", SID), 0, "a_kapamik"), 2)
                        End Sub)
    End Sub
End Class
