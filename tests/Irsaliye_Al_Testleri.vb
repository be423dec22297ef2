' Drives IRSALIYE_AL as an MDI child of F_ANA. Each test picks type 43, clicks Button3, and gives
' a number from Oturum.Kod("B") and the supplier code. Lines then come either from a given order
' through the order panel or are typed by hand. After Button7 and BFis_Kaydet, the tests check the
' stored rows in tables named with KUL.tper, and one test goes on from the waybill list to a
' purchase invoice.
Imports eyaz.eyazdll4

''' <summary>The purchase waybill (IRSALIYE_AL): lines taken from a given order through its order panel.</summary>
Public Class Irsaliye_Al_Testleri

    ''' <summary>A given order (34) listed by the order panel (Button17) is taken in by Button21: the line keeps its stock code, the waybill saves and approves into stock and the order line is closed.</summary>
    <Fact>
    Public Sub Verilen_siparis_siparis_panelinden_irsaliyeye_aktarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac(), Stok As String = Stok_Ac(10, 30)
                            ' The given order (type 34) is for this supplier and stock; its 4 and
                            ' 30 come back below as the waybill line's quantity and unit price.
                            Dim SID As Long = Siparis_Ac(34, Cari, Stok, 4, 30)

                            ' Should the line lose its code, approval asks to open a new stock card: the card is closed unsaved.
                            Arayuz.Acilinca(Of GALBEREX.STOK_A)(Sub(K) K.Close())
                            Dim A As New GALBEREX.IRSALIYE_AL
                            A.MdiParent = GALBEREX.genel.F_ANA
                            A.Show()
                            A.ComboBox2.SelectedValue = 43
                            A.Button3.PerformClick()
                            A.TextBox8.Text = Oturum.Kod("B")
                            A.TextBox19.Text = Cari
                            ' The handler is called directly because setting Text never moves the
                            ' focus. This way the form reacts to the supplier code as it would
                            ' when the user leaves the field.
                            A.TextBox19_LostFocus(A.TextBox19, EventArgs.Empty)
                            A.Button17.PerformClick()
                            A.ComboBox5.SelectedIndex = 1
                            ' Only the row of order SID is selected, so Button21 takes in that
                            ' order and no other listed one.
                            For i As Integer = 0 To A.DGV2.Rows.Count - 1
                                If NULN(A.DGV2, i, "a_id") = SID Then A.DGV2.Rows(i).Selected = True
                            Next
                            A.Button21.PerformClick()
                            ' The line must keep the order's stock code, or approval would lead to
                            ' the stock card that the handler above closes.
                            Assert.Equal(Stok, A.XGrid1.X_NULA(0, "skod"))
                            A.Button7.PerformClick()
                            A.BFis_Kaydet.PerformClick()
                            ' K_ID holds the waybill's a_id after saving, and Val turns it into
                            ' the number used in the queries.
                            Dim ID As Long = Val(A.K_ID.Text)
                            Assert.False(A.Button7.Enabled)
                            A.Close()
                            ' Oturum.Mesajlar collects the messages shown during the test, and
                            ' none may report a missing stock record.
                            Assert.DoesNotContain(Oturum.Mesajlar, Function(m) m.StartsWith("Stok kaydı bulunamadı"))
                            Dim D = Oturum.Tablo("SELECT a_mik, a_brmfiy FROM " & KUL.tper & "stkhdet WHERE a_tur = 43 AND a_id = @I", "@I", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(4.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(30.0, NULD(D, 0, "a_brmfiy"), 2)
                            ' a_kapamik on the order line rises to the 4 taken over.
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 34 AND a_id = @I", "@I", SID), 0, "a_kapamik"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Faturala" of the list on an approved purchase waybill, then "Fatura Oluştur": a purchase invoice (17) of its supplier at its total, the waybill's line marked with it.</summary>
    <Fact>
    Public Sub Onayli_alis_irsaliyesi_listeden_faturalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim A As New GALBEREX.IRSALIYE_AL
                            A.MdiParent = GALBEREX.genel.F_ANA
                            A.Show()
                            A.ComboBox2.SelectedValue = 43
                            A.Button3.PerformClick()
                            A.TextBox8.Text = Oturum.Kod("B")
                            A.TextBox19.Text = Cari
                            A.TextBox19_LostFocus(A.TextBox19, EventArgs.Empty)
                            ' One hand-typed line: 3 x 30 = 90, which with 10% VAT gives 99, the
                            ' invoice total checked below.
                            Hucre_Yaz(A.XGrid1, 0, "skod", Stok_Ac(10, 30))
                            Hucre_Yaz(A.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(A.XGrid1, 0, "sbrmfiy", 30)
                            A.Button7.PerformClick()
                            A.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(A.K_ID.Text)
                            A.Button8.PerformClick()
                            A.Button2.PerformClick()
                            ' The list row is matched on both type 43 and a_id, because the list
                            ' can hold other documents.
                            For i As Integer = 0 To A.DGV1.Rows.Count - 1
                                If A.DGV1.X_NULN(i, "a_tur") = 43 AndAlso A.DGV1.X_NULN(i, "a_id") = ID Then A.DGV1.X_Secili_Satir = i
                            Next
                            A.Button22.PerformClick()
                            ' The number given to the new invoice is kept, so the invoice can be
                            ' found by it.
                            Dim BNO As String = Oturum.Kod("F")
                            A.Tmetin1.Metin.Text = BNO
                            A.Button27.PerformClick()
                            ' Invoice forms opened by the invoicing are closed; ToList takes them
                            ' first, so closing does not change what is enumerated.
                            For Each F As Form In GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FATURA_AL)().ToList
                                F.Close()
                            Next
                            A.Close()
                            ' The invoice is looked up by type 17, its number and the supplier's
                            ' code, so exactly one row shows it was made for this supplier.
                            Dim M = Oturum.Tablo("SELECT m.a_id, m.a_tuttop FROM " & KUL.tper & "stkgmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 17 AND m.a_bno = @B AND c.a_kod = @C", "@B", BNO, "@C", Cari)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(99.0, NULD(M, 0, "a_tuttop"), 2)
                            ' The waybill's line in stkgdet carries the invoice's type and a_id.
                            Dim D = Oturum.Tablo("SELECT a_fattur, a_fatid FROM " & KUL.tper & "stkgdet WHERE a_tur = 43 AND a_id = @ID", "@ID", ID)
                            Assert.Equal(17.0, NULD(D, 0, "a_fattur"))
                            Assert.Equal(NULD(M, 0, "a_id"), NULD(D, 0, "a_fatid"))
                        End Sub)
    End Sub
End Class
