Imports eyaz.eyazdll4

''' <summary>The invoice list report (rapor_fatura): an approved sales invoice of a stock card saved through the STOK form (a free card, S) is listed in its table view.</summary>
Public Class Rapor_Fatura_Testleri
    <Fact>
    Public Sub Onayli_satis_faturasi_raporda_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim S As New GALBEREX.STOK
                            S.Show()
                            Dim Stok As String = Oturum.Kod("S")
                            S.TextBox1.Text = Stok
                            S.TextBox2.Text = "Rapor Stok"
                            S.ComboBox1.Text = XL_MALZEME
                            S.TextBox3.Text = "ADET"
                            S.B_KAYIT.PerformClick()
                            S.Close()
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            Dim BNO = Oturum.Kod("B")
                            F.TextBox8.Text = BNO
                            F.TextBox19.Text = Cari_Ac()
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            F.Close()
                            Dim R As New GALBEREX.rapor_fatura
                            R.Show()
                            For i = 0 To R.ListBox1.Items.Count - 1
                                If Val(R.ListBox1.Items(i).ToString) = 11 Then R.ListBox1.SetItemChecked(i, True)
                            Next
                            R.ComboBox7.SelectedIndex = 1
                            R.Button1.PerformClick()
                            Dim T As DataTable = R.DGV1.DataSource
                            R.B_CIK.PerformClick()
                            Assert.Equal(1, T.Select("F_BELNO = '" & BNO & "'").Length)
                        End Sub)
    End Sub
End Class
