' Saves user-defined reports through the Fr_Rapor screen reached from the main menu, runs them,
' and reads the result rows from the newest FR_Goster window under F_ANA. One report queries the
' firm's customer table and is narrowed by a criterion entered in Fr_Kriter. The other is of class
' 1011, takes @TUR and @ID parameters, and runs from a saved sales invoice.
Imports eyaz.eyazdll4

''' <summary>The user-defined reports (Fr_Rapor) as the main menu opens them: a report on the customer cards, narrowed by a criterion made in Fr_Kriter.</summary>
Public Class Fr_Rapor_Testleri
    <Fact>
    Public Sub Kullanici_raporu_kriterine_uyan_satirlari_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C"), AD As String = Oturum.Kod("R")
                            ' Two customers are opened, so a single result row shows that the
                            ' criterion left the other one out.
                            Oturum.Cari_Ac(KOD)
                            Oturum.Cari_Ac(Oturum.Kod("C"))
                            Dim R As GALBEREX.Fr_Rapor = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.Fr_Rapor)("MenuItem193")
                            R.B_YENI.PerformClick()
                            R.TB_ADI.Text = AD
                            R.TB_DOSYA.Text = "r_kullanici.frx"
                            ' The table is named through the @tfrm@ placeholder rather than a
                            ' fixed firm prefix.
                            R.TB_SQL.Text = "SELECT a_kod, a_adi FROM @tfrm@cari"
                            R.B_KAYDET.PerformClick()
                            ' The saved report's a_id is read back by its name AD, so its grid row
                            ' can be found.
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM TBL_FR_RAP WHERE a_adi = @A", "@A", AD), 0, "a_id"))
                            Dim DT As DataTable = CType(R.DGV1.DataSource, DataTable)
                            ' The grid row index is taken from the DataTable row index, which
                            ' holds only while the grid shows the table rows in their own order.
                            R.DGV1.CurrentCell = R.DGV1.Rows(DT.Rows.IndexOf(DT.Select("a_id = " & ID)(0))).Cells(0)
                            ' The handler is registered before B_KRITER is clicked, so it fills
                            ' Fr_Kriter while that form is open. It sets the field a_kod with the
                            ' firm prefix (for firm 001, tbl_001_cari.a_kod), the equality
                            ' operator looked up for L_LISAN and the value KOD, then clicks
                            ' Button3 and Button2.
                            Arayuz.Acilinca(Of GALBEREX.Fr_Kriter)(Sub(K)
                                                                      K.ComboBox4.Text = KUL.tfrm & "cari.a_kod"
                                                                      K.ComboBox2.Text = Sozlukde_Bul("Eşit", L_LISAN)
                                                                      K.Tmetin1.Metin.Text = KOD
                                                                      K.Button3.PerformClick()
                                                                      K.Button2.PerformClick()
                                                                  End Sub)
                            R.B_KRITER.PerformClick()
                            ' DoEvents lets the messages queued while the criterion was set run
                            ' before the report is shown.
                            Application.DoEvents()
                            R.B_GOSTER.PerformClick()
                            ' The newest FR_Goster MDI child is the one B_GOSTER opened, and its
                            ' R_VERI holds the report's rows.
                            Dim V As DataTable = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
                            Assert.Equal(1, V.Rows.Count)
                            Assert.Equal(KOD, CStr(V.Rows(0)("a_kod")))
                            GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().Close()
                            R.Close()
                        End Sub)
    End Sub

    ''' <summary>A report of class 1011 (sales invoices plus 1000), chosen under "Kullanıcı Tanımlı" on a saved sales invoice, runs for that invoice.</summary>
    <Fact>
    Public Sub Belgenin_kullanici_raporu_belgeyi_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AD As String = Oturum.Kod("R")
                            Dim R As GALBEREX.Fr_Rapor = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.Fr_Rapor)("MenuItem193")
                            R.B_YENI.PerformClick()
                            R.TB_SINIF.Text = "1011"
                            R.TB_ADI.Text = AD
                            R.TB_DOSYA.Text = "r_kullanici.frx"
                            ' @TUR and @ID are left for the invoice to fill when the report runs
                            ' from it, so the query returns only that invoice.
                            R.TB_SQL.Text = "SELECT a_bno, a_tuttop FROM @tper@stkhmas WHERE a_tur = @TUR AND a_id = @ID"
                            R.B_KAYDET.PerformClick()
                            R.Close()
                            Dim BNO As String = Rapor_Satis_Testleri.Satis_Faturasi(Cari_Ac(), Rapor_Satis_Testleri.Stok_Kart(20),
                                Sub(F)
                                    ' The callback runs on the saved invoice form: the print
                                    ' choice is set to the L_LISAN text of "Kullanıcı Tanımlı",
                                    ' and Button23 opens Fr_rapor_Sec.
                                    F.ComboBox13.Text = Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN)
                                    F.Button23.PerformClick()
                                    ' Single fails the test if no report picker is open, or more
                                    ' than one.
                                    Dim S As GALBEREX.Fr_rapor_Sec = Application.OpenForms.OfType(Of GALBEREX.Fr_rapor_Sec)().Single()
                                    Dim DT As DataTable = CType(S.DGV1.DataSource, DataTable)
                                    ' The report is found by name in the picker's DataTable, with
                                    ' the name quoted inside the filter expression.
                                    S.DGV1.CurrentCell = S.DGV1.Rows(DT.Rows.IndexOf(DT.Select("a_adi = '" & AD & "'")(0))).Cells(0)
                                    S.B_SEC.PerformClick()
                                End Sub)
                            Dim G As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, G.R_VERI.Rows.Count)
                            ' BNO, returned by Satis_Faturasi, is the invoice's number, so a
                            ' matching a_bno shows the report ran for that invoice.
                            Assert.Equal(BNO, NULA(G.R_VERI, 0, "a_bno"))
                            Assert.Equal(240.0, NULD(G.R_VERI, 0, "a_tuttop"), 2)
                            G.Close()
                        End Sub)
    End Sub
End Class
