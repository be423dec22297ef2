Imports eyaz.eyazdll4

''' <summary>The sales invoice list (FATURA_SAT.Button2): a saved invoice is found by its date and time (a_tarih + a_ctime).</summary>
Public Class Fatura_Sat_Liste_Testleri

    <Fact>
    Public Sub Kaydedilen_fatura_listede_gorunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim BNO = Oturum.Kod("B")
                            Dim F As GALBEREX.FATURA_SAT = Listelenen_Fatura(BNO)
                            Dim T As DataTable = F.DGV1.GridView1.DataSource.Table
                            F.Close()
                            Assert.Equal(1, T.Select("a_bno = '" & BNO & "'").Length)
                        End Sub)
    End Sub

    ''' <summary>A wholesale invoice (11) of one line saved with the document number BNO, and the list of today's invoices.</summary>
    Private Function Listelenen_Fatura(ByVal BNO As String) As GALBEREX.FATURA_SAT
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        F.ComboBox2.SelectedValue = 11
        F.Button3.PerformClick()
        F.TextBox8.Text = BNO
        F.TextBox19.Text = Cari_Ac()
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok_Ac(20, 100))
        Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 1)
        Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
        F.Button7.PerformClick()
        ' the list of today's invoices, from 00:00 to 23:59
        F.TbTarih1.Deger_Ata(Date.Today)
        F.TbTarih2.Deger_Ata(Date.Today)
        F.TbSaat1.TextBox1.Text = "00:00"
        F.TbSaat2.TextBox1.Text = "23:59"
        F.Button2_Click(F.Button2, EventArgs.Empty)
        Return F
    End Function

    ''' <summary>"Sil" on the list deletes the chosen unapproved invoice with its lines.</summary>
    <Fact>
    Public Sub Listeden_secilen_fatura_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim BNO = Oturum.Kod("B")
                            Dim F As GALBEREX.FATURA_SAT = Listelenen_Fatura(BNO)
                            F.Button8.PerformClick()
                            For i As Integer = 0 To F.DGV1.Rows.Count - 1
                                If F.DGV1.X_NULA(i, "a_bno") = BNO Then F.DGV1.X_Secili_Satir = i
                            Next
                            Assert.Equal(BNO, F.DGV1.X_NULA(F.DGV1.X_Secili_Satir, "a_bno"))
                            Dim ID As Long = F.DGV1.X_NULN(F.DGV1.X_Secili_Satir, "a_id")
                            F.Button5.PerformClick()
                            F.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcdet WHERE a_tur = 11 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub
End Class
