' Drives the cheque and note card list the way a user would. Each test opens a session and writes
' its own cards to the card table or enters them through the detail form. It then presses the
' form's buttons and checks the grids, labels or table. Each test names its rows with codes from
' Oturum.Kod and finds them again by those codes. The detail form is handled through
' Arayuz.Acilinca, and the handler is registered before the click that opens the form.
Imports eyaz.eyazdll4

''' <summary>The cheque / note card list (CEKSENKART): Bul finds the cards by the chosen field and condition.</summary>
Public Class Ceksenkart_Testleri

    ''' <summary>
    ''' "Benzer" finds the serial numbers that begin with the typed text; "Eşit" on the amount compares
    ''' the typed text as a number, the amount column's own type; "+" totals every card found.
    ''' </summary>
    <Fact>
    Public Sub Kartlar_secilen_alan_ve_kosula_gore_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Seri As String = Oturum.Kod("CS")
                            ' The amount lies between 100000 and 899999 and changes with the
                            ' clock, so an equality search on it is unlikely to meet cards from
                            ' other runs; e.g. Ticks Mod 800000 = 2345 gives 102345.
                            Dim Tutar As Double = 100000 + (Date.Now.Ticks Mod 800000)
                            ' Two cards begin with Seri, and the third has Seri only after an X.
                            ' Two cards share Tutar. So the prefix search and the amount search
                            ' each expect a different pair.
                            For Each Kart In {New Object() {Seri & "1", Tutar}, New Object() {Seri & "2", Tutar + 1}, New Object() {"X" & Seri, Tutar}}
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_tur, a_serino, a_tutar, a_vadetar) VALUES (N'MC', @SERI, @TUT, @VADE)",
                                    "@SERI", Kart(0), "@TUT", Kart(1), "@VADE", Date.Today)
                            Next
                            Dim F As New GALBEREX.CEKSENKART
                            F.Show()
                            F.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_serino"
                            F.CB_Kriter.Text = "Benzer"
                            F.Tm_Arama.Metin.Text = Seri
                            F.B_BUL.PerformClick()
                            ' The prefix search matches Seri1 and Seri2 but not XSeri, and Seri1
                            ' is expected as the first row.
                            Assert.Equal(2, F.XGrid1.RowCount)
                            Assert.Equal(Seri & "1", F.XGrid1.X_NULA(0, "SERINO"))
                            ' "+" selects both cards and totals them.
                            F.Button1.PerformClick()
                            ' The total is Tutar + (Tutar + 1); with Tutar 102345 that is 204691,
                            ' shown with group separators and two decimals.
                            Assert.Equal(Format(Tutar * 2 + 1, "##,###.#0"), F.Label7.Text)

                            F.CB_Alanlar.SelectedValue = KUL.tper & "cskart.a_tutar"
                            F.CB_Kriter.Text = "Eşit"
                            ' Tutar is a whole number, so ToString gives digits only, such as
                            ' 102345.
                            F.Tm_Arama.Metin.Text = Tutar.ToString
                            F.B_BUL.PerformClick()
                            ' The equality on the amount finds Seri1 and XSeri, which hold Tutar,
                            ' but not Seri2, which holds Tutar + 1.
                            Assert.Equal(2, F.XGrid1.RowCount)
                            Assert.Equal("2", F.Label8.Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A cheque carried over as given to a bank for collection (Devir Ekle, status 5) is written with its entry slip
    ''' and a collection slip (type 104); the card's history lists both steps.
    ''' </summary>
    <Fact>
    Public Sub Tahsile_devredilen_cekin_iki_adimi_kart_gecmisinde_gorunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Oturum.Kod("C")
                            Dim CariId As Long = Oturum.Cari_Ac(Cari)
                            Dim BankaId As Long = Finans_Testleri.Banka_Ac()
                            Dim PNO As String = Oturum.Kod("DV")
                            Dim F As New GALBEREX.CEKSENKART
                            F.Show()
                            ' The handler is registered before SU_MenuItem1 opens the detail form;
                            ' it fills the form in and saves when the form appears.
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART_D)(Sub(D)
                                                                         D.ComboBox1.SelectedValue = 5
                                                                         ' Text shows the customer code while Tag carries its
                                                                         ' id; the bank is given by id alone.
                                                                         D.T_Carisi.Metin.Text = Cari : D.T_Carisi.Metin.Tag = CariId
                                                                         D.TB_BANKID.Metin.Tag = BankaId
                                                                         D.TM_PNOSU.Metin.Text = PNO
                                                                         D.TN_TUTAR.TextBox1.Text = "750"
                                                                         D.B_KAYDET.PerformClick()
                                                                     End Sub)
                            F.SU_MenuItem1.PerformClick()
                            ' The new card's id is found by the portfolio number typed in the
                            ' detail form, and its history is loaded into XGrid2.
                            F.DETAY_YUKLE(CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "cskart WHERE a_portno = @PNO", "@PNO", PNO), 0, "a_id")))
                            Assert.Equal(2, F.XGrid2.RowCount)
                            ' Pending window messages are processed before the form is closed.
                            Application.DoEvents()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A carried-over card corrected to a portfolio number that another card holds is refused and stays as it was.</summary>
    <Fact>
    Public Sub Duzeltilen_kart_baska_kartin_portfoy_nosuyla_kaydedilmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Oturum.Kod("C")
                            Dim CariId As Long = Oturum.Cari_Ac(Cari)
                            Dim PNO() As String = {Oturum.Kod("DA"), Oturum.Kod("DB")}
                            Dim F As New GALBEREX.CEKSENKART
                            F.Show()
                            ' Each pass registers a handler and opens a new detail form, saving
                            ' one carried-over card with status 1 and its own portfolio number.
                            For Each P As String In PNO
                                Arayuz.Acilinca(Of GALBEREX.CEKSENKART_D)(Sub(D)
                                                                             D.ComboBox1.SelectedValue = 1
                                                                             D.T_Carisi.Metin.Text = Cari : D.T_Carisi.Metin.Tag = CariId
                                                                             D.TM_PNOSU.Metin.Text = P
                                                                             D.TN_TUTAR.TextBox1.Text = "300"
                                                                             D.B_KAYDET.PerformClick()
                                                                         End Sub)
                                F.SU_MenuItem1.PerformClick()
                            Next
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "cskart WHERE a_portno = @PNO", "@PNO", PNO(0)), 0, "a_id"))
                            ' The edit form gets the second card's portfolio number; a refused
                            ' save leaves the form open, so it is closed here when not yet
                            ' disposed.
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART_D)(Sub(D)
                                                                         D.TM_PNOSU.Metin.Text = PNO(1)
                                                                         D.B_KAYDET.PerformClick()
                                                                         If Not D.IsDisposed Then D.Close()
                                                                     End Sub)
                            ' Opening the first card with "D" brings up the edit form, where the
                            ' handler above runs.
                            F.Duzelt_Incele("D", ID)
                            ' The card still holds its first number: exactly one row has both its
                            ' id and PNO(0).
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "cskart WHERE a_id = @ID AND a_portno = @PNO", "@ID", ID, "@PNO", PNO(0)).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
