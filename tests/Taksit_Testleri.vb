' Tests the instalment plan form and the payment form built on it. Plan_Kaydet is the shared
' setup: it saves a 900 plan in three monthly instalments for a freshly created customer and
' returns the voucher id. Most tests then either read that plan's takdet rows back or drive
' TAKSIT_ODE against the customer code. Payments, late interest, the report, the instalment list
' and cheque use are checked through the rows and vouchers they leave. Child windows opened by a
' click are handled by registering Acilinca before that click, and each check runs inside
' Arayuz.Calistir after Oturum.Ac.
Imports eyaz.eyazdll4

''' <summary>The instalment plan (TAKSIT, opened as the customer debt voucher opens it) and its payment (TAKSIT_ODE).</summary>
Public Class Taksit_Testleri
    ''' <summary>A plan of 900 in 3 instalments on day 15 for a new customer, saved through TAKSIT; gives the voucher id.</summary>
    Friend Shared Function Plan_Kaydet(ByVal KOD As String, ByVal CARI As Long, Optional ByVal TARIH As String = "15.12.2026", Optional ByVal VADE_FARKI As String = "") As Long
        ' COALESCE turns an empty set into 0, so the first plan gets id 1; if the largest type-10
        ' id is 7, this plan gets 8. The id is returned so callers can select exactly this plan's
        ' rows.
        Dim KID As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tper & "takdet WHERE a_tur = 10"), 0, "N"))
        Dim T As New GALBEREX.TAKSIT
        T.EV_TARIH = TARIH
        ' The voucher id and type are set on the tags and the customer on Label3, as the customer
        ' debt voucher sets them before opening the form.
        T.K_ID.Tag = KID : T.FTUR.Tag = 10
        T.Label3.Text = KOD : T.Label3.Tag = CARI
        T.L_BORC_TOPLAMI.Text = "900"
        T.TbTarih2.TextBox1.Text = TARIH
        T.Show()
        T.TbTarih1.TextBox1.Text = TARIH
        ' The empty default leaves the form's own charge untouched; only the charge test passes
        ' "90".
        If VADE_FARKI <> "" Then T.L_Vade_Farki.Text = VADE_FARKI
        T.TN_TakSay.TextBox1.Text = "3"
        T.RadioButton1.Checked = True
        ' Index 14 is the fifteenth entry, and the first test's check that every due date falls on
        ' day 15 relies on it.
        T.ComboBox1.SelectedIndex = 14
        ' Button1 is clicked before B_KAYIT, so the three instalments exist on the form when the
        ' plan is written.
        T.Button1.PerformClick()
        T.B_KAYIT.PerformClick()
        T.Close()
        Return KID
    End Function

    <Fact>
    Public Sub Borc_uc_esit_taksitte_secilen_gune_bolunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Dim KID As Long = Plan_Kaydet(KOD, Oturum.Cari_Ac(KOD))
                            ' Ordering by a_sira makes the row index follow instalment order,
                            ' which the month-by-month check below depends on.
                            Dim D As DataTable = Oturum.Tablo("SELECT a_ttarih, a_borcu, a_kalan FROM " & KUL.tper & "takdet WHERE a_tur = 10 AND a_id = @ID ORDER BY a_sira", "@ID", KID)
                            Assert.Equal(3, D.Rows.Count)
                            Dim Onceki As Date = Nothing
                            For i = 0 To 2
                                ' 900 split three ways is 300, and with nothing paid the remaining
                                ' amount equals the debt.
                                Assert.Equal(300.0, NULD(D, i, "a_borcu"))
                                Assert.Equal(300.0, NULD(D, i, "a_kalan"))
                                Dim Vade As Date = CDate(D.Rows(i)("a_ttarih"))
                                Assert.Equal(15, Vade.Day)
                                ' Onceki is only compared from the second row on, so its starting
                                ' value does not matter. Each due date must be exactly one month
                                ' after the one before it, for example 15 December, then 15
                                ' January, then 15 February.
                                If i > 0 Then Assert.Equal(Onceki.AddMonths(1), Vade)
                                Onceki = Vade
                            Next
                        End Sub)
    End Sub

    ''' <summary>A charge of 90 on the plan of 900 is split with it: each of the 3 instalments is 330.</summary>
    <Fact>
    Public Sub Vade_farki_taksitlere_esit_bolunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Dim KID As Long = Plan_Kaydet(KOD, Oturum.Cari_Ac(KOD), VADE_FARKI:="90")
                            Dim D As DataTable = Oturum.Tablo("SELECT a_borcu FROM " & KUL.tper & "takdet WHERE a_tur = 10 AND a_id = @ID ORDER BY a_sira", "@ID", KID)
                            Assert.Equal(3, D.Rows.Count)
                            For i = 0 To 2
                                ' The 90 charge is added before splitting: (900 + 90) / 3 = 330.
                                Assert.Equal(330.0, NULD(D, i, "a_borcu"))
                            Next
                        End Sub)
    End Sub

    <Fact>
    Public Sub Ilk_taksite_odeme_kalani_dusurur_kasa_fisi_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim KID As Long = Plan_Kaydet(KOD, CARI)
                            Dim O As New GALBEREX.TAKSIT_ODE
                            O.Show()
                            O.TextBox6.Text = KOD
                            ' The customer code entered above is loaded by Button1, which fills
                            ' XGrid1 with the plan's instalments.
                            O.Button1.PerformClick()
                            ' Row 0 is focused before the amount is written so that SimpleButton3
                            ' applies the payment to the first instalment only.
                            O.XGrid1.GridView1.FocusedRowHandle = 0
                            O.XGrid1.GridView1.SetRowCellValue(0, "a_sodenen", 100.0)
                            O.SimpleButton3.PerformClick()
                            Dim D As DataTable = Oturum.Tablo("SELECT a_odenen, a_kalan FROM " & KUL.tper & "takdet WHERE a_tur = 10 AND a_id = @ID ORDER BY a_sira", "@ID", KID)
                            Assert.Equal(100.0, NULD(D, 0, "a_odenen"))
                            ' 300 minus the 100 paid leaves 200. The second instalment keeps its
                            ' full 300.
                            Assert.Equal(200.0, NULD(D, 0, "a_kalan"))
                            Assert.Equal(300.0, NULD(D, 1, "a_kalan"))
                            ' Type 29 is the cash voucher; the deletion test pairs the cash
                            ' payment with 29 and the bank payment with 65.
                            Dim N As DataTable = Oturum.Tablo("SELECT a_mebla FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C AND a_tur = 29", "@C", CARI)
                            Assert.Equal(1, N.Rows.Count)
                            Assert.Equal(100.0, NULD(N, 0, "a_mebla"))
                            ' the payment credits the customer's balance as the cash box's collections do
                            Assert.Equal(100.0, NULD(Oturum.Tablo("SELECT a_abakiye FROM " & KUL.tfrm & "cari WHERE a_id = @C", "@C", CARI), 0, "a_abakiye"))
                            ' the payments list shows the instalment amount beside the paid one
                            Assert.True(O.DG1.TableStyles(0).GridColumnStyles.Contains("a_tutar"))
                            O.Close()
                        End Sub)
    End Sub
    ''' <summary>The instalment report (rapor_taksit) lists the customer's unpaid instalments, and with the codes cleared another customer's too;
    ''' choosing the other list empties it.</summary>
    <Fact>
    Public Sub Taksit_raporu_odenmeyenleri_listeler_liste_degisince_bosalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Plan_Kaydet(KOD, Oturum.Cari_Ac(KOD))
                            Dim KOD2 As String = Oturum.Kod("T")
                            Plan_Kaydet(KOD2, Oturum.Cari_Ac(KOD2))
                            Dim R As New GALBEREX.rapor_taksit With {.MdiParent = GALBEREX.genel.F_ANA}
                            R.Show()
                            ' The date range is wide enough to take in plans dated 15.12.2026.
                            R.TextBox5.Text = "01.01.2000" : R.TextBox6.Text = "31.12.2099"
                            ' Both ends of the code range are set to KOD, which limits the report
                            ' to this customer's three instalments.
                            R.HL_Cari1.T_Kod.Text = KOD : R.HL_Cari2.T_Kod.Text = KOD
                            R.SimpleButton1.PerformClick()
                            Assert.Equal(3, R.XGrid1.RowCount)
                            R.HL_Cari1.T_Kod.Text = "" : R.HL_Cari2.T_Kod.Text = ""
                            R.SimpleButton1.PerformClick()
                            ' With the codes cleared, other customers' rows may also be listed, so
                            ' only KOD2's rows are counted. KOD2 is placed into the filter string
                            ' inside quotes.
                            Assert.Equal(3, CType(R.XGrid1.DataSource, DataTable).Select("a_kod = '" & KOD2 & "'").Length)
                            ' Only the selection change runs here, without SimpleButton1, and the
                            ' grid must be empty after it.
                            R.ComboBox4.SelectedIndex = 1
                            Assert.Equal(0, R.XGrid1.RowCount)
                            R.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Gecikme_faizi_taksit_olarak_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            ' Dating the plan in 2020 puts every instalment past due, so the
                            ' payment window has late interest to compute.
                            Plan_Kaydet(KOD, CARI, "15.01.2020")
                            Dim O As New GALBEREX.TAKSIT_ODE
                            O.Show()
                            O.Label16.Text = "3"
                            O.TextBox6.Text = KOD
                            O.Button1.PerformClick()
                            ' The interest figure is kept on Label22's Tag and read back with Val.
                            Dim FAIZ As Double = Val(O.Label22.Tag)
                            Assert.True(FAIZ > 0)
                            ' RB_Taksit chooses to add the interest as an instalment. The window
                            ' is saved and handled inside the handler that SimpleButton4 triggers.
                            Arayuz.Acilinca(Of GALBEREX.TAKSIT_ODE_FAIZ)(Sub(F)
                                                                             F.RB_Taksit.Checked = True
                                                                             F.B_KAYIT.PerformClick()
                                                                         End Sub)
                            O.SimpleButton4.PerformClick()
                            ' The interest instalment is found by type 24 and customer. Exactly
                            ' one row must exist, and its amount must match FAIZ to two decimal
                            ' places.
                            Dim D As DataTable = Oturum.Tablo("SELECT a_borcu FROM " & KUL.tper & "takdet WHERE a_tur = 24 AND a_cari = @C", "@C", CARI)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(FAIZ, NULD(D, 0, "a_borcu"), 2)
                            O.Close()
                        End Sub)
    End Sub
    ''' <summary>The first instalment paid by cash, the second by bank; the window opened again lists each one's payment in DG1 as it is chosen, and Sil (Button5) takes it back with its vouchers and the customer's balance.</summary>
    <Fact>
    Public Sub Secilen_taksitin_odemesi_listelenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim KID As Long = Plan_Kaydet(KOD, CARI)
                            Dim O As New GALBEREX.TAKSIT_ODE With {.MdiParent = GALBEREX.genel.F_ANA}
                            O.Show()
                            O.TextBox6.Text = KOD
                            O.Button1.PerformClick()
                            ' Each entry holds the grid row (also used as the ComboBox1 index),
                            ' the account id and the amount. Row 0 is paid 100 through the cash
                            ' box, and row 1 is paid 50 through a bank created for this test.
                            For Each S In {New Object() {0, KUL.ID_KASA, 100.0}, New Object() {1, Finans_Testleri.Banka_Ac(), 50.0}}
                                O.ComboBox1.SelectedIndex = S(0)
                                O.TextBox11.Tag = S(1)
                                O.XGrid1.GridView1.FocusedRowHandle = S(0)
                                O.XGrid1.GridView1.SetRowCellValue(S(0), "a_sodenen", S(2))
                                O.SimpleButton3.PerformClick()
                            Next
                            O.Close()
                            Dim SQL As String = "SELECT a_tur FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C AND a_tur IN (23, 29, 65)"
                            ' The two payments together leave four vouchers of types 23, 29 and 65
                            ' on the customer.
                            Assert.Equal(4, Oturum.Tablo(SQL, "@C", CARI).Rows.Count)
                            ' A fresh window is opened so that the payments are listed from what
                            ' was saved, not from the first window's state.
                            O = New GALBEREX.TAKSIT_ODE With {.MdiParent = GALBEREX.genel.F_ANA}
                            O.Show()
                            O.TextBox6.Text = KOD
                            O.Button1.PerformClick()
                            For Each S In {New Object() {0, 29}, New Object() {1, 65}}
                                ' Focusing an instalment fills tablo1 with that instalment's
                                ' payments. Its single row must carry the voucher type expected
                                ' for that payment.
                                O.XGrid1.GridView1.FocusedRowHandle = S(0)
                                Assert.Equal(1, O.tablo1.Rows.Count)
                                Assert.Equal(CDbl(S(1)), O.tablo1.Rows(0)("a_otur"))
                                O.DG1.Select(0)
                                ' DG1's first row is selected before Button5 so the deletion
                                ' targets that payment. tablo1 must be empty afterwards.
                                O.Button5.PerformClick()
                                Assert.Equal(0, O.tablo1.Rows.Count)
                            Next
                            Assert.Equal(0, Oturum.Tablo(SQL, "@C", CARI).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_osira FROM " & KUL.tper & "takdetode WHERE a_tur = 10 AND a_id = @ID", "@ID", KID).Rows.Count)
                            Dim D As DataTable = Oturum.Tablo("SELECT a_odenen, a_kalan FROM " & KUL.tper & "takdet WHERE a_tur = 10 AND a_id = @ID ORDER BY a_sira", "@ID", KID)
                            For i = 0 To 1
                                Assert.Equal(0.0, NULD(D, i, "a_odenen"))
                                Assert.Equal(300.0, NULD(D, i, "a_kalan"))
                            Next
                            ' Once both payments are removed, the customer's debit and credit
                            ' balances must cancel out to zero.
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_abakiye - a_bbakiye AS B FROM " & KUL.tfrm & "cari WHERE a_id = @C", "@C", CARI), 0, "B"))
                            O.Close()
                        End Sub)
    End Sub
    ''' <summary>Taksit İşlemleri of the payment screen lists the customer's instalments with their total.</summary>
    <Fact>
    Public Sub Taksit_islemleri_carinin_taksitlerini_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Plan_Kaydet(KOD, Oturum.Cari_Ac(KOD))
                            Dim O As New GALBEREX.TAKSIT_ODE
                            O.Show()
                            O.TextBox6.Text = KOD
                            O.Button1.PerformClick()
                            ' The starting values of -1 and "" make the checks fail if
                            ' TAKSIT_ISLEM never opens.
                            Dim Satir As Integer = -1, Toplam As String = ""
                            Acilinca(Of GALBEREX.TAKSIT_ISLEM)(Sub(T)
                                                                   Satir = T.DGV1.Rows.Count
                                                                   Toplam = T.Label1.Text
                                                                   T.Close()
                                                               End Sub)
                            O.Button15.PerformClick()
                            O.Close()
                            Assert.Equal(3, Satir)
                            ' Format uses the current culture, so the expected prefix follows it.
                            ' StartsWith allows further text after the total.
                            Assert.StartsWith("Taksit Toplamı : " & Format(900, "##,##0.00"), Toplam)
                        End Sub)
    End Sub
    ''' <summary>
    ''' Çek / Senet of the payment screen (TAKSIT_ODE_CEKSEN): the customer's cheque in the portfolio pays the oldest instalments
    ''' (Kullan), and taken back (Çıkart) leaves them unpaid again.
    ''' </summary>
    <Fact>
    Public Sub Portfoydeki_cek_taksitleri_oder_geri_alininca_birakir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("T")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim KID As Long = Plan_Kaydet(KOD, CARI)
                            ' A 400 cheque is inserted directly for the customer, with the
                            ' customer code as its portfolio number.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_tur, a_grpid, a_cid, a_portno, a_tutar, a_durum, a_vadetar) VALUES (N'C', 1, @ID, @PNO, 400, 1, GETDATE())", "@ID", CARI, "@PNO", KOD)
                            ' Kalan returns the plan's remaining amounts in instalment order,
                            ' space-separated, for example "300 300 300" when nothing is paid.
                            Dim Kalan = Function() String.Join(" ", Oturum.Tablo("SELECT a_kalan FROM " & KUL.tper & "takdet WHERE a_tur = 10 AND a_id = @ID ORDER BY a_sira", "@ID", KID).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("a_kalan"))))
                            Dim Odenmis As String = ""
                            Dim O As New GALBEREX.TAKSIT_ODE
                            O.Show()
                            O.TextBox6.Text = KOD
                            O.Button1.PerformClick()
                            Acilinca(Of GALBEREX.TAKSIT_ODE_CEKSEN)(Sub(C)
                                                                        C.XGrid1.Rows(0).Selected = True
                                                                        C.BT_Kullan.PerformClick()
                                                                        ' The 400 cheque clears the first 300 and 100 of the
                                                                        ' second instalment, giving "0 200 300". The state
                                                                        ' is read here, before the cheque is taken back.
                                                                        Odenmis = Kalan()
                                                                        C.XGrid2.Rows(0).Selected = True
                                                                        C.BT_Cikart.PerformClick()
                                                                        C.B_CIKIS.PerformClick()
                                                                    End Sub)
                            ' SimpleButton5 opens TAKSIT_ODE_CEKSEN, which the handler registered
                            ' above uses and then closes.
                            O.SimpleButton5.PerformClick()
                            ' Pending window messages are processed before the payment window is
                            ' closed.
                            Application.DoEvents()
                            O.Close()
                            Assert.Equal("0 200 300", Odenmis)
                            Assert.Equal("300 300 300", Kalan())
                        End Sub)
    End Sub
End Class
