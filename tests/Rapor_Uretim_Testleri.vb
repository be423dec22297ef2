' Saves a production tree linking a product to a material and runs an approved production of it
' through URETIM_ISLEM. It then reads rapor_uretim, opened from the main menu, in three report
' kinds. Every report click opens a new FR_Goster, and its R_VERI (plus R_VERI2 for the detailed
' kind) is searched for the run number NO. The checkbox and combo settings stay on the same form R
' between steps, so each one set for a step is cleared before the next. Every FR_Goster left open
' is closed before R itself.
Imports eyaz.eyazdll4

''' <summary>The production report (rapor_uretim) as the main menu opens it, read after an approved production of 5 from a tree of 2 materials each.</summary>
Public Class Rapor_Uretim_Testleri
    <Fact>
    Public Sub Uretim_raporlari_onayli_uretimi_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' HAM is the material and URUN the product; Agac_Kaydet joins them
                            ' into the tree AGAC that the production uses.
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10), URUN As String = Belge_Yardim.Stok_Ac(18, 0)
                            ' NO becomes the production's number, and every later report row is
                            ' found by filtering a_islemno on it.
                            Dim AGAC As String = Oturum.Kod("A"), NO As String = Oturum.Kod("U")
                            Uretim_Testleri.Agac_Kaydet(AGAC, URUN, HAM)
                            Dim U As New GALBEREX.URETIM_ISLEM
                            U.Show()
                            U.TextBox6.Text = AGAC
                            Olay_Yardim.Birak(U.TextBox6)
                            U.TextBox7.Text = NO
                            ' The quantity 5 typed here is what the reports must show as produced;
                            ' the three buttons that follow run in this order before the form is
                            ' closed.
                            U.TNsayi10.TextBox1.Text = "5"
                            U.SimpleButton1.PerformClick()
                            U.SimpleButton3.PerformClick()
                            U.Button9.PerformClick()
                            U.Close()

                            Dim R As GALBEREX.rapor_uretim = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_uretim)("MenuItem340")
                            R.SimpleButton2.PerformClick()
                            Dim V As DataTable = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
                            ' The filter uses DataTable expression syntax with NO inside single
                            ' quotes, so the code must contain no apostrophe.
                            Dim S = V.Select("a_islemno = '" & NO & "'")
                            Assert.Equal(1, S.Length)
                            Assert.Equal(5.0, CDbl(S(0)("a_uretilen")))
                            ' The range of trees with only its start tree picked (no end tree) still lists it.
                            R.CheckBox1.Checked = True
                            Listeden_Sec(AGAC)
                            R.Button1.PerformClick()
                            R.SimpleButton2.PerformClick()
                            Assert.Single(GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI.Select("a_islemno = '" & NO & "'"))
                            ' Clearing the tree-range box again keeps that range from narrowing
                            ' the two reports that follow.
                            R.CheckBox1.Checked = False
                            R.ComboBox4.Text = Sozlukde_Bul("Üretim Sarfiyat Kayıtları Detaylı", L_LISAN)
                            R.SimpleButton2.PerformClick()
                            Dim D As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            ' The detailed report is two linked tables: R_VERI's row for NO gives
                            ' a_uretimgcid, and R_VERI2's rows carrying it as a_uretimid hold the
                            ' consumption. The 10 expected is 5 made times the 2 of material per
                            ' unit in the tree.
                            Dim ID As Long = CLng(D.R_VERI.Select("a_islemno = '" & NO & "'")(0)("a_uretimgcid"))
                            Assert.Equal(10.0, CDbl(D.R_VERI2.Select("a_uretimid = " & ID)(0)("a_mik")))
                            ' The cost report narrowed to the product: its production, 5 made from 10 materials worth 100.
                            R.ComboBox4.Text = Sozlukde_Bul("Üretim Sarfiyat Kayıtları Maliyet", L_LISAN)
                            ' CheckBox2 together with the product code in TextBox2 limits the cost
                            ' report to URUN's production, which is why exactly one row is
                            ' expected.
                            R.CheckBox2.Checked = True
                            R.TextBox2.Text = URUN
                            Olay_Yardim.Birak(R.TextBox2)
                            R.SimpleButton2.PerformClick()
                            V = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
                            Assert.Equal(1, V.Rows.Count)
                            Assert.Equal(5.0, CDbl(V.Rows(0)("GMIK")))
                            Assert.Equal(10.0, CDbl(V.Rows(0)("CMIK")))
                            Assert.Equal(100.0, CDbl(V.Rows(0)("CSATTUT")))
                            ' Every FR_Goster opened by the three reports is closed here, before
                            ' the report form R.
                            For Each F As Form In GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().ToList() : F.Close() : Next
                            R.Close()
                        End Sub)
    End Sub
End Class
