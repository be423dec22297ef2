' Each test opens a report form through its main-menu item, reads the rows its Listele method
' returns and checks what a newly entered document adds to them. The cash test lists the report
' before and after one collection and compares row counts and column sums, so rows already in the
' database do not matter. The invoice test posts a sales invoice for a newly opened customer and
' filters two reports by that customer, so only this invoice can match. Every test runs inside
' Arayuz.Calistir after Oturum.Ac.
Imports eyaz.eyazdll4

''' <summary>The list reports of the main menu (LISTE_RAPOR): cash, invoice list and purchases/sales by account, each read after the rows it is made of.</summary>
Public Class Liste_Rapor_Testleri
    ''' <summary>Kasa Raporu: a cash collection of 125.50 adds a receipt (Giris) of 125.50 to the range.</summary>
    <Fact>
    Public Sub Kasa_raporu_tahsilati_giris_olarak_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Oturum.Cari_Ac(KOD)
                            ' The report form stays open during the collection and is listed a
                            ' second time, so both tables come from the same form and filters.
                            Dim R As GALBEREX.rapor_kasa = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_kasa)("MenuItem71")
                            Dim Once As DataTable = R.Listele()
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            KASA_Testleri.Tahsilat_Gir(F, KOD, "125.50")
                            F.Close()
                            Dim Sonra As DataTable = R.Listele()
                            ' Compute returns DBNull for the SUM of an empty table, and CDbl would
                            ' throw on it, so an empty table counts as 0. For example, Giris
                            ' values 100 and 25.5 sum to 125.5.
                            Dim Toplam = Function(T As DataTable, K As String) If(T.Rows.Count = 0, 0.0, CDbl(T.Compute("SUM(" & K & ")", "")))
                            ' The collection adds exactly one row to the report.
                            Assert.Equal(Once.Rows.Count + 1, Sonra.Rows.Count)
                            Assert.Equal(Toplam(Once, "Giris") + 125.5, Toplam(Sonra, "Giris"), 2)
                            ' An unchanged Cikis sum shows that the collection was counted only as
                            ' a receipt. The last argument compares to 2 decimal places.
                            Assert.Equal(Toplam(Once, "Cikis"), Toplam(Sonra, "Cikis"), 2)
                            R.Close()
                        End Sub)
    End Sub

    ''' <summary>Fatura Döküm and Cari Bazında Alış / Satış, searched by the customer of a sales invoice of 200 + 40 VAT.</summary>
    <Fact>
    Public Sub Fatura_raporlari_satis_faturasini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim CARI As String = Belge_Yardim.Cari_Ac()
                            Dim BNO As String = Rapor_Satis_Testleri.Satis_Faturasi(CARI, Rapor_Satis_Testleri.Stok_Kart(20))
                            Dim D As GALBEREX.rapor_fatdok = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_fatdok)("MenuItem192")
                            ' Filtering by the customer opened in this test leaves only this
                            ' invoice, which is why exactly one row is expected.
                            D.TextBox1.Text = CARI
                            Dim DT As DataTable = D.Listele()
                            D.Close()
                            Assert.Equal(1, DT.Rows.Count)
                            Assert.Equal(BNO, CStr(DT.Rows(0)("a_bno")))
                            Assert.Equal(40.0, CDbl(DT.Rows(0)("a_kdvtop")))
                            ' The 40 of VAT on the 200 net amount makes the 240 total.
                            Assert.Equal(240.0, CDbl(DT.Rows(0)("a_tuttop")))
                            Dim A As GALBEREX.rapor_fat_ab = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_fat_ab)("MenuItem228")
                            A.TextBox1.Text = CARI
                            DT = A.Listele()
                            A.Close()
                            Assert.Equal(1, DT.Rows.Count)
                            ' The expected values follow the order of the column names: no
                            ' purchases (count 0, total 0), one sale of 240, and a fark of 240,
                            ' which is the sales total less the zero purchase total.
                            Assert.Equal({0.0, 0.0, 1.0, 240.0, 240.0}, {"asayi", "atop", "ssayi", "stop", "fark"}.Select(Function(k) CDbl(DT.Rows(0)(k))).ToArray())
                        End Sub)
    End Sub
End Class
