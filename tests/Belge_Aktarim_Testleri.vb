' Opens two document tools from the main menu through Ana_Menu_Testleri.Menuden_Ac and checks the
' database afterwards. Orders made with Belge_Yardim.Siparis_Ac are merged in SIPARIS_BIR, and a
' lock set with Belge_Kilitle is freed in BELGE_KILIT.
Imports eyaz.eyazdll4

''' <summary>Moving documents as the main menu opens them: merging orders (SIPARIS_BIR) and freeing locked documents (BELGE_KILIT).</summary>
Public Class Belge_Aktarim_Testleri

    ''' <summary>Two received orders of a customer merged: the later one's line and total go to the earlier one, its header goes.</summary>
    <Fact>
    Public Sub Alinan_siparisler_ilkinde_birlesir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            ' Stok_Ac(10, 30) gives VAT 10 and price 30, so the orders are 2 × 30
                            ' = 60 and 1 × 10 = 10; the merged header's a_tuttop of 77 is (60 +
                            ' 10) × 1.10.
                            Dim Ilk As Long = Siparis_Ac(33, Cari, Stok_Ac(10, 30), 2, 30)
                            Dim Son As Long = Siparis_Ac(33, Cari, Stok_Ac(10, 10), 1, 10)
                            Dim F = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.SIPARIS_BIR)("MenuItem178")
                            F.TextBox1.Text = Cari
                            Olay_Yardim.Tus(F.TextBox1, Keys.Enter)
                            Assert.Equal(2, F.DGV1.RowCount)
                            F.DGV1.GridView1.SelectRow(0)
                            F.DGV1.GridView1.SelectRow(1)
                            F.XBIRLES.PerformClick()
                            Assert.Equal(1, F.DGV1.RowCount)
                            F.Close()

                            Assert.Equal(77.0, NULD(Oturum.Tablo("SELECT a_tuttop FROM " & KUL.tper & "sipmas WHERE a_tur = 33 AND a_id = @ID", "@ID", Ilk), 0, "a_tuttop"), 2)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "sipmas WHERE a_tur = 33 AND a_id = @ID", "@ID", Son).Rows.Count)
                            Dim D = Oturum.Tablo("SELECT a_sira, a_mik FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID ORDER BY a_sira", "@ID", Ilk)
                            Assert.Equal(2, D.Rows.Count)
                            ' The moved line must get its own a_sira, so the two lines cannot be
                            ' numbered alike.
                            Assert.NotEqual(NULN(D, 0, "a_sira"), NULN(D, 1, "a_sira"))
                        End Sub)
    End Sub

    ''' <summary>The user's own lock on a document, listed and freed with Serbest Bırak.</summary>
    <Fact>
    Public Sub Kullanicinin_kilidi_serbest_birakilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' A time of day such as 14:05:09.12 gives the id 14050912, which is
                            ' used as the locked document's id.
                            Dim ID As Long = CLng(Date.Now.ToString("HHmmssff"))
                            Assert.True(Belge_Kilitle("FATURA_SAT", 11, ID, 0))
                            Dim F = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.BELGE_KILIT)("MenuItem13")
                            Dim T As DataTable = F.DGV1.DataSource
                            F.DGV1.GridView1.ClearSelection()
                            ' ClearSelection comes first so only the row whose e_kod is this id is
                            ' selected; its position in the DataTable is used as the grid row.
                            F.DGV1.GridView1.SelectRow(T.Rows.IndexOf(T.Select("e_kod = " & ID)(0)))
                            F.Button1.PerformClick()
                            F.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "kilit WHERE a_tur = 11 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub
End Class
