Imports eyaz.eyazdll4

''' <summary>
''' The invoice list report (rapor_fatura): an approved sales invoice is listed in its table view, its line of a stock card
''' saved through the STOK form (a free card, S) and its line of a card opened on the main menu's quick stock card (STOK_A);
''' the chosen depots head the report by name; a line's Stok Sipariş Hareketleri opens its stock's orders.
''' </summary>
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
                            Dim Hizli As String = Oturum.Kod("H")
                            Arayuz.Acilinca(Of GALBEREX.STOK_A)(Sub(A)
                                                                    A.TextBox1.Text = Hizli
                                                                    A.TextBox3.Text = "Hızlı Stok"
                                                                    A.XKAYIT.PerformClick()
                                                                    A.XCIK.PerformClick()
                                                                End Sub)
                            GALBEREX.genel.F_ANA.Menu_Ogeleri(GALBEREX.genel.F_ANA.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem220").PerformClick()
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
                            F.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(F.XGrid1, 1, "skod", Hizli)
                            Hucre_Yaz(F.XGrid1, 1, "sbrmmik", 1)
                            Hucre_Yaz(F.XGrid1, 1, "sbrmfiy", 50)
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
                            ' Stok Sipariş Hareketleri of the line's row opens the stock's orders.
                            R.DGV1.X_Secili_Satir = T.Rows.IndexOf(T.Select("F_BELNO = '" & BNO & "' AND S_KOD = '" & Stok & "'")(0))
                            ' The shared order window is made anew on this test's thread and left unshown for the next test.
                            GALBEREX.genel.F_STOKSIPHAR = New GALBEREX.STOK_SIPHAR
                            R.SU_MenuItem8.PerformClick()
                            Assert.Equal(CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Stok), 0, "a_id")), GALBEREX.genel.F_STOKSIPHAR.Stok_ID)
                            GALBEREX.genel.F_STOKSIPHAR.Dispose() : GALBEREX.genel.F_STOKSIPHAR = New GALBEREX.STOK_SIPHAR
                            R.B_CIK.PerformClick()
                            Assert.Equal(2, T.Select("F_BELNO = '" & BNO & "'").Length)
                            Dim Depolar = Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi").Rows.Cast(Of DataRow)().Select(Function(D) CStr(D("a_adi")))
                            Assert.Equal(String.Join(" -", Depolar), CStr(T.Rows(0)("RF_Depo")))
                        End Sub)
    End Sub
End Class
