Imports eyaz.eyazdll4

''' <summary>The customer reports (rapor_cari) as the main menu opens them.</summary>
Public Class Rapor_Cari_Testleri
    ''' <summary>A cash collection through the customer card (its voucher also writes the cash box's own row for the customer).</summary>
    Private Shared Sub Tahsilat(ByVal F As GALBEREX.CARI, ByVal Tutar As String)
        F.ComboBox4.Text = F.XL_COMBO4_ITEM12
        F.Button12.PerformClick()
        Dim K As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
        K.TextBox1.Text = Tutar
        K.Button9.PerformClick()
        K.Close()
    End Sub

    ''' <summary>Vade Farkı: the balance counts each collection once, keeps a customer in credit on the credit side, and the part of an invoice left open accrues the monthly rate up to the report date.</summary>
    <Fact>
    Public Sub Vade_farki_raporu_bakiyeyi_ve_acik_faturanin_vade_farkini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Vadeli " & KOD
                            F.B_KAYIT.PerformClick()
                            Tahsilat(F, "100")
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM02
                            F.Button12.PerformClick()
                            Dim S As GALBEREX.FATURA_SAT = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FATURA_SAT)().Last()
                            S.TextBox8.Text = Oturum.Kod("B")
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok_Ac(20, 100))
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 100)
                            S.Button7.PerformClick()
                            S.BFis_Kaydet.PerformClick()
                            S.Close()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            Dim Rapor = Function() As DataRow
                                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem185").PerformClick()
                                            Dim R As GALBEREX.rapor_cari = A.MdiChildren.OfType(Of GALBEREX.rapor_cari)().Last()
                                            R.TextBox2.Text = KOD : R.TextBox3.Text = KOD
                                            R.TextBox5.Text = Today.AddDays(30).ToString("dd.MM.yyyy") : R.TextBox7.Text = "3"
                                            R.ComboBox4.Text = Sozlukde_Bul("Cari Hesap Vade Farkı Raporu", L_LISAN)
                                            R.Button1.PerformClick()
                                            R.Close()
                                            Return A.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI.Rows(0)
                                        End Function
                            ' 240 invoiced, 100 collected the same day: 140 open for 30 days at 3% a month
                            Dim V As DataRow = Rapor()
                            Assert.Equal(140.0, CDbl(V("a_bakiye")), 2)
                            Assert.Equal("B", V("a_bakiyetur"))
                            Assert.Equal(4.2, CDbl(V("v_tutar")), 2)
                            Tahsilat(F, "300")
                            F.Close()
                            V = Rapor()
                            Assert.Equal(-160.0, CDbl(V("a_bakiye")), 2)
                            Assert.Equal("A", V("a_bakiyetur"))
                            Assert.Equal(0.0, CDbl(V("v_tutar")), 2)
                        End Sub)
    End Sub
End Class
