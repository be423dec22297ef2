' Opens approved type 33 orders and ships them to a customer invoice (type 11) through the
' SIPARIS_SEVK window. Each test prepares its orders with SQL, searches them in the window, writes
' shipped quantities into the grid and saves. It then follows the sipbag link from order to
' invoice and checks the invoice in stkcdet and stkcmas. The first test ships part of one line and
' checks the closed quantity and the totals. The second ships two orders together and checks the
' warehouse of each invoice line.
Imports eyaz.eyazdll4

''' <summary>Shipping received orders (SIPARIS_SEVK): part of an approved order's line goes to an invoice.</summary>
Public Class Siparis_Sevk_Testleri

    <Fact>
    Public Sub Siparisin_bir_kismi_faturaya_sevk_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 30)
                            ' An order of 5 at a unit price of 30 for the new customer and stock.
                            Dim SID As Long = Siparis_Ac(33, Cari, Stok, 5, 30)
                            ' a_kapat has no default in the schema yet: an order is open until it is closed
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_kapat = 0 WHERE a_tur = 33 AND a_id = @ID AND a_kapat IS NULL", "@ID", SID)
                            ' The order must already be approved (a_kesin = 1) to be offered for
                            ' shipping.
                            Assert.Equal(1, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "sipmas WHERE a_tur = 33 AND a_id = @ID", "@ID", SID), 0, "a_kesin"))

                            Dim F As New GALBEREX.SIPARIS_SEVK With {.XTUR = 33}
                            F.Show()
                            ' Yesterday's date in the dd.MM.yyyy form the date box takes, so
                            ' today's order falls within the search.
                            F.TbTarih1.TextBox1.Text = Date.Today.AddDays(-1).ToString("dd.MM.yyyy")
                            F.B_BUL.PerformClick()
                            Dim Satir As Integer = -1
                            ' If the stock appears on more than one row, the last match wins; -1
                            ' means it was not listed, and the next assert fails.
                            For i As Integer = 0 To F.XGrid1.RowCount - 1
                                If F.XGrid1.X_NULA(i, "s_kod") = Stok Then Satir = i
                            Next
                            Assert.NotEqual(-1, Satir)
                            ' Ships 2 of the 5 ordered.
                            Hucre_Yaz(F.XGrid1, Satir, "a_sevk", 2)
                            F.ComboBox2.SelectedIndex = 0
                            F.Button7.PerformClick()
                            F.Close()

                            ' 2 of 5 at 30: 60, VAT 10% = 6, total 66 on an invoice (11) of the customer.
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_kapamik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", SID), 0, "a_kapamik"), 2)
                            Dim B = Oturum.Tablo("SELECT a_fistur, a_fisid FROM " & KUL.tper & "sipbag WHERE a_siptur = 33 AND a_sipid = @ID", "@ID", SID)
                            ' Exactly one link from this order to a voucher.
                            Assert.Equal(1, B.Rows.Count)
                            Assert.Equal(11, NULN(B, 0, "a_fistur"))
                            ' Joins the invoice line to its header so that quantity, total and
                            ' approval come from one query.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, m.a_tuttop, m.a_kesin FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tper & "stkcmas m ON m.a_tur = d.a_tur AND m.a_id = d.a_id WHERE d.a_tur = 11 AND d.a_id = @ID", "@ID", NULN(B, 0, "a_fisid"))
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(66.0, NULD(D, 0, "a_tuttop"), 2)
                            ' The invoice is saved as approved.
                            Assert.Equal(1, NULN(D, 0, "a_kesin"))
                        End Sub)
    End Sub

    ''' <summary>Two orders of one customer from two warehouses, shipped together: each invoice line leaves its own order's warehouse.</summary>
    <Fact>
    Public Sub Her_satir_kendi_deposundan_sevk_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 30)
                            ' Two orders of 5 and 4 for the same customer and stock, so both
                            ' appear in one search and go onto one invoice.
                            Dim S1 As Long = Siparis_Ac(33, Cari, Stok, 5, 30), S2 As Long = Siparis_Ac(33, Cari, Stok, 4, 30)
                            Dim D1 As Long = Depo_Trans_Testleri.Depo_Ac(), D2 As Long = Depo_Trans_Testleri.Depo_Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipmas SET a_kapat = 0 WHERE a_tur = 33 AND a_id IN (@A, @B) AND a_kapat IS NULL", "@A", S1, "@B", S2)
                            ' The CASE puts every line of S1 in D1 and every line of S2 in D2.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "sipdet SET a_ambar_id = CASE WHEN a_id = @A THEN @D1 ELSE @D2 END WHERE a_tur = 33 AND a_id IN (@A, @B)", "@A", S1, "@B", S2, "@D1", D1, "@D2", D2)

                            Dim F As New GALBEREX.SIPARIS_SEVK With {.XTUR = 33}
                            F.Show()
                            F.TbTarih1.TextBox1.Text = Date.Today.AddDays(-1).ToString("dd.MM.yyyy")
                            F.B_BUL.PerformClick()
                            ' Every listed row of this stock, one for each order, gets 1 to ship.
                            For i As Integer = 0 To F.XGrid1.RowCount - 1
                                ' written without moving the focus, which would put the open editor's old value back
                                If F.XGrid1.X_NULA(i, "s_kod") = Stok Then F.XGrid1.GridView1.SetRowCellValue(i, "a_sevk", 1)
                            Next
                            F.ComboBox2.SelectedIndex = 0
                            F.Button7.PerformClick()
                            F.Close()

                            ' The link is read for S1 only; both lines are on the same invoice, so
                            ' its a_fisid is enough.
                            Dim FID As Long = NULN(Oturum.Tablo("SELECT a_fisid FROM " & KUL.tper & "sipbag WHERE a_siptur = 33 AND a_sipid = @ID", "@ID", S1), 0, "a_fisid")
                            ' Sorting by a_ambar_id makes the check independent of line order; the
                            ' expected array lists D1 first, so it matches only when D1's id sorts
                            ' below D2's.
                            Dim D = Oturum.Tablo("SELECT a_ambar_id FROM " & KUL.tper & "stkcdet WHERE a_tur = 11 AND a_id = @ID ORDER BY a_ambar_id", "@ID", FID)
                            Assert.Equal({D1, D2}, D.Rows.Cast(Of DataRow).Select(Function(R) CLng(R("a_ambar_id"))).ToArray())
                        End Sub)
    End Sub
End Class
