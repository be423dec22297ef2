' Saves a journal voucher through Muhfis_Testleri.Fis_Gir, then opens the ledger from the
' voucher's menu for the first grid line and checks the ledger's only row. The callback given to
' Arayuz.Acilinca is set up before the menu click. It puts the ledger grid's DataTable into V and
' closes the form. Application.DoEvents lets pending window messages run before the voucher closes
' and V is read.
Imports eyaz.eyazdll4

''' <summary>The ledger (Rapor_Muavin) as the journal voucher (MUHFIS) opens it for a line's account: a new account's one debit line of 250 with its balance.</summary>
Public Class Rapor_Muavin_Testleri
    <Fact>
    Public Sub Muavin_satirin_hesabinin_fis_satirini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Muhfis_Testleri.Fis_Gir(250, 250)
                            F.BFis_Kaydet.PerformClick()
                            Dim V As DataTable = Nothing
                            Arayuz.Acilinca(Of GALBEREX.Rapor_Muavin)(Sub(M)
                                                                         V = CType(M.DGV1.DataSource, DataTable)
                                                                         M.Close()
                                                                     End Sub)
                            F.XGrid1.GridView1.FocusedRowHandle = 0
                            F.MavinRaporuToolStripMenuItem.PerformClick()
                            Application.DoEvents()
                            F.Close()
                            Assert.Equal(1, V.Rows.Count)
                            Assert.Equal({250.0, 0.0, 250.0}, {CDbl(V.Rows(0)("Borc")), CDbl(V.Rows(0)("Alacak")), CDbl(V.Rows(0)("Bakiye"))})
                        End Sub)
    End Sub
End Class
