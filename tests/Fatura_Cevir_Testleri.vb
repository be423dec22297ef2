' Drives a sales slip through to a wholesale invoice the way a user would. It saves a type-70 slip
' on FATURA_SAT for a fresh customer and stock. It then opens Fatura_Cevir from the main menu,
' lists that customer's slips and converts the single row into a type-11 invoice under a new
' document number. Last, it checks stkcmas and stkcdet. The steps must run in this order: the slip
' has to be saved before the list can show it.
Imports eyaz.eyazdll4

''' <summary>Invoice from sales slips (Fatura_Cevir, main menu "Satış Fişlerinden Toptan Fatura").</summary>
Public Class Fatura_Cevir_Testleri

    ''' <summary>An approved sales slip (70) of a customer is listed, taken and turned into a wholesale invoice (11); the slip is gone.</summary>
    <Fact>
    Public Sub Satis_fisi_toptan_faturaya_cevrilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 50)
                            Dim S As New GALBEREX.FATURA_SAT
                            S.Show()
                            S.ComboBox2.SelectedValue = 70
                            S.Button3.PerformClick()
                            S.TextBox8.Text = Oturum.Kod("B")
                            S.TextBox19.Text = Cari
                            ' The LostFocus handler is called directly so that the form loads the
                            ' customer's details before the grid lines are filled.
                            S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 50)
                            S.Button7.PerformClick()
                            S.BFis_Kaydet.PerformClick()
                            ' K_ID is read after the save and before Close, while the form still
                            ' holds the new slip's id.
                            Dim FIS As Long = Val(S.K_ID.Text)
                            S.Close()

                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem258").PerformClick()
                            ' Last() takes the most recently opened Fatura_Cevir if more than one
                            ' is among the MDI children.
                            Dim F As GALBEREX.Fatura_Cevir = A.MdiChildren.OfType(Of GALBEREX.Fatura_Cevir)().Last()
                            Assert.Equal(70, CInt(F.ComboBox1.SelectedValue))
                            Assert.Equal(11, CInt(F.ComboBox2.SelectedValue))
                            F.CARI_HESAP.T_Kod.Text = Cari
                            Olay_Yardim.Birak(F.CARI_HESAP.T_Kod)
                            F.Button2.PerformClick()
                            ' The customer was created by this test, so exactly one slip can
                            ' match.
                            Assert.Equal(1, F.DGV1.Rows.Count)
                            F.DGV1.Rows(0).Selected = True
                            F.Button3.PerformClick()
                            Dim BNO As String = Oturum.Kod("T")
                            F.Tmetin1.Metin.Text = BNO
                            F.Button7.PerformClick()
                            ' The converted slip leaves the list, so the grid is empty.
                            Assert.Equal(0, F.DGV1.Rows.Count)
                            F.Close()

                            Dim M = Oturum.Tablo("SELECT a_id, a_tuttop FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_bno = @BNO", "@BNO", BNO)
                            Assert.Equal(1, M.Rows.Count)
                            ' 2 × 50 = 100, plus 20% VAT (the stock was opened with 20) gives 120.
                            Assert.Equal(120.0, NULD(M, 0, "a_tuttop"), 2)
                            Dim D = Oturum.Tablo("SELECT a_mik FROM " & KUL.tper & "stkcdet WHERE a_tur = 11 AND a_id = @ID", "@ID", NULN(M, 0, "a_id"))
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"), 2)
                            ' Converting removes the slip, so no type-70 row is left under its id.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_tur = 70 AND a_id = @ID", "@ID", FIS).Rows.Count)
                        End Sub)
    End Sub
End Class
