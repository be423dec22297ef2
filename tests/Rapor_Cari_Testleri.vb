' Exercises the customer reports as opened from the main menu. Each test builds its own data
' through the customer card, sales invoice or group forms. It then opens rapor_cari from
' MenuItem185, fills the code range and picks a report by its name. Finally it reads the data held
' by the newest FR_Goster window. Tahsilat posts collections for the first test through the cash
' form opened from the card. Forms are found as the last MDI child of their type under F_ANA, so
' each lookup must follow the click that opens that form.
Imports eyaz.eyazdll4

''' <summary>The customer reports (rapor_cari) as the main menu opens them.</summary>
Public Class Rapor_Cari_Testleri
    ''' <summary>A cash collection through the customer card (its voucher also writes the cash box's own row for the customer).</summary>
    Private Shared Sub Tahsilat(ByVal F As GALBEREX.CARI, ByVal Tutar As String)
        ' The combo text is taken from the form's own XL_COMBO4_ITEM12, so it matches the combo
        ' entry exactly and chooses what Button12 opens.
        F.ComboBox4.Text = F.XL_COMBO4_ITEM12
        F.Button12.PerformClick()
        ' Button12 opens the cash form as an MDI child of the main window, and Last() takes the
        ' newest one, which is the one just opened.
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
                            ' No customer code is typed on the invoice opened from the card; the
                            ' balances checked below for KOD show that it takes the card's
                            ' customer.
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
                            ' Rapor opens a fresh report on each call, so the second call sees the
                            ' balance after the later collection. It returns row 0 of the newest
                            ' FR_Goster, and the KOD to KOD range holds at most one customer.
                            Dim Rapor = Function() As DataRow
                                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem185").PerformClick()
                                            Dim R As GALBEREX.rapor_cari = A.MdiChildren.OfType(Of GALBEREX.rapor_cari)().Last()
                                            R.TextBox2.Text = KOD : R.TextBox3.Text = KOD
                                            ' The report date is set 30 days ahead and the rate to
                                            ' 3; the expected 4.2 rests on both.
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
                            ' 140 × 3% for one 30-day month = 4.2.
                            Assert.Equal(4.2, CDbl(V("v_tutar")), 2)
                            ' Collecting 300 more gives 140 − 300 = −160, a credit balance, so the
                            ' side flips to A and nothing left open accrues a difference.
                            Tahsilat(F, "300")
                            ' The card stays open until both collections are posted, because
                            ' Tahsilat works through it.
                            F.Close()
                            V = Rapor()
                            Assert.Equal(-160.0, CDbl(V("a_bakiye")), 2)
                            Assert.Equal("A", V("a_bakiyetur"))
                            Assert.Equal(0.0, CDbl(V("v_tutar")), 2)
                        End Sub)
    End Sub

    ''' <summary>Açık / Kredi İşlem: a plan of three equal instalments (300 each) counts as a credit debt of 900.</summary>
    <Fact>
    Public Sub Kredi_raporu_esit_taksitlerin_hepsini_sayar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Taksit_Testleri.Plan_Kaydet(KOD, Oturum.Cari_Ac(KOD))
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem185").PerformClick()
                            Dim R As GALBEREX.rapor_cari = A.MdiChildren.OfType(Of GALBEREX.rapor_cari)().Last()
                            R.TextBox2.Text = KOD : R.TextBox3.Text = KOD
                            R.ComboBox4.Text = Sozlukde_Bul("Cari Hesap Açık / Kredi İşlem Raporu", L_LISAN)
                            R.Button1.PerformClick()
                            R.Close()
                            ' Row 0 is the single customer in the KOD to KOD range; the three
                            ' instalments of 300 must add up to 900, to 2 decimal places.
                            Assert.Equal(900.0, CDbl(A.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI.Rows(0)("Kredi_Borc")), 2)
                        End Sub)
    End Sub

    ''' <summary>Cari Hesap Toplamı with the group list ticked: of two customers in the code range only the one that the card put in the chosen group (CGruplar) is listed.</summary>
    <Fact>
    Public Sub Cari_toplami_secilen_gruptaki_cariyle_sinirlanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ADI As String = Oturum.Kod("G")
                            ' The group gets a name unique to this run, which is then used to find
                            ' its id.
                            Dim G As GALBEREX.Cari_Gruplari = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.Cari_Gruplari)("MenuItem322")
                            G.TextBox1.Text = ADI
                            G.Button1.PerformClick()
                            G.Close()
                            ' The id is read back by name; NULN takes row 0, so if a name were
                            ' repeated in cari_g1, whichever row came first would be used.
                            Dim GID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari_g1 WHERE a_adi = @A", "@A", ADI), 0, "a_id"))
                            Dim KOD1 As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD1
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Gruplu " & KOD1
                            F.B_KAYIT.PerformClick()
                            ' The group is assigned on TabPage4 after the card has been saved with
                            ' B_KAYIT, and Button58 stores the id given to CGrp1.
                            F.TabControl1.SelectedTabPage = F.TabPage4
                            F.CGrp1.G1_Id = GID
                            F.Button58.PerformClick()
                            F.Close()
                            Dim KOD2 As String = Oturum.Kod("C")
                            ' The second customer gets no group, so it falls inside the code range
                            ' but must be filtered out.
                            Oturum.Cari_Ac(KOD2)
                            Dim R As GALBEREX.rapor_cari = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.rapor_cari)("MenuItem185")
                            ' The range runs from the first new code to the second, so both
                            ' customers are candidates and only the group filter can exclude one.
                            R.TextBox2.Text = KOD1 : R.TextBox3.Text = KOD2
                            R.CheckBox1.Checked = True
                            R.CGrp.G1_Id = GID
                            R.ComboBox4.Text = Sozlukde_Bul("Cari Hesap Toplamı", L_LISAN)
                            R.Button1.PerformClick()
                            R.Close()
                            Dim V As DataTable = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
                            ' Comparing the whole array requires exactly one listed row, and it
                            ' must be KOD1.
                            Assert.Equal({KOD1}, V.Rows.Cast(Of DataRow)().Select(Function(x) x("a_kod").ToString()).ToArray())
                        End Sub)
    End Sub
End Class
