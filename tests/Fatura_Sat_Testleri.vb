' Drives the sales invoice form (FATURA_SAT) the way a user would, then checks what was stored,
' using parameterised queries on the master (stkcmas), line (stkcdet), stock movement (stkhdet),
' customer and stock tables. Each test runs inside Arayuz.Calistir, opens a session with Oturum.Ac
' and makes its own customer and stock through Cari_Ac and Stok_Ac. Yeni_Fatura is the common
' start: it picks the type, starts a new record, sets the document number and customer, and writes
' the stock code into row 0. Tests then fill that row, save with Button7 and, where posting is
' tested, approve with BFis_Kaydet. Money checks compare to two decimals.
Imports eyaz.eyazdll4

''' <summary>The sales invoice (FATURA_SAT): a new invoice with a stock line, its totals, the save, reading it back.</summary>
Public Class Fatura_Sat_Testleri

    ''' <summary>Opens the form, picks invoice type TUR, starts a new invoice as a user does and types the customer and the line's stock code.</summary>
    Private Function Yeni_Fatura(ByVal TUR As Integer, ByVal Cari As String, ByVal Stok As String) As GALBEREX.FATURA_SAT
        Dim F As New GALBEREX.FATURA_SAT
        F.Show()
        ' The invoice type is chosen before Button3 starts the new invoice, so the new record
        ' begins with that type.
        F.ComboBox2.SelectedValue = TUR
        F.Button3.PerformClick()
        ' The document number comes from Oturum.Kod("B"); the duplicate-number test reads it back
        ' from TextBox8 to reuse it on a second invoice.
        F.TextBox8.Text = Oturum.Kod("B")
        F.TextBox19.Text = Cari
        ' Setting Text from code raises no focus events, so the LostFocus handler is called
        ' directly, as when the user leaves the box, for the form to take up the customer.
        F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
        ' The stock code goes into row 0, the invoice's only line; callers then write quantity,
        ' price and discount into the same row.
        Hucre_Yaz(F.XGrid1, 0, "skod", Stok)
        Return F
    End Function

    ''' <summary>An approved invoice's customer movement is a debit note (24) of the invoice: the statement lists it and the maintenance's balance rebuild keeps it.</summary>
    <Fact>
    Public Sub Onaylanan_fatura_cari_ekstresinde_ve_bakim_bakiyesinde_kalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim F = Yeni_Fatura(11, Cari, Stok_Ac(20, 50))
                            ' 2 x 50 = 100 plus 20% VAT gives 120, the figure that both the
                            ' statement row and the rebuilt balance are expected to show.
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            ' Button7 saves the invoice and BFis_Kaydet approves it; the id is
                            ' read from K_ID only after both, and the form is closed before the
                            ' other screens are opened.
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()
                            ' The customer's id is looked up by code because the statement screen
                            ' is searched by id.
                            Dim CID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_id"))

                            Dim E As New GALBEREX.Cari_Info
                            E.Show()
                            ' The customer code is passed for both remaining arguments; the grid's
                            ' table is taken before the form closes so the rows can still be
                            ' checked.
                            E.Bul_Cari_Id(CID, Cari, Cari)
                            Dim L As DataTable = CType(E.DGV1.DataSource, DataTable)
                            E.Close()
                            ' A single row means the approval produced exactly one movement;
                            ' a_yertur 11 and a_yerid equal to the invoice id tie it back to this
                            ' sales invoice.
                            Assert.Equal(1, L.Rows.Count)
                            Assert.Equal(11L, CLng(L.Rows(0)("a_yertur")))
                            Assert.Equal(ID, CLng(L.Rows(0)("a_yerid")))
                            Assert.Equal(120.0, CDbl(L.Rows(0)("Borc")), 2)
                            ' nor is it a voucher of the customer voucher screen
                            Dim D As New GALBEREX.CARI_ISLEM
                            D.Show()
                            ' The filter compares a_kod as a quoted string, so an empty result
                            ' means the voucher grid holds no row for this customer.
                            Assert.Empty(CType(D.DGV1.DataSource, DataTable).Select("a_kod = '" & Cari & "'"))
                            D.Close()

                            Dim B As New GALBEREX.A_BAKIM_H
                            B.Show()
                            ' The maintenance runs with CheckBox1 ticked. The balance is read
                            ' after the rebuild, so if the rebuild dropped the invoice's movement,
                            ' a_bakiye would fall below 120 or its side would differ from B.
                            B.CheckBox1.Checked = True
                            B.Bakim_Basla()
                            B.Close()
                            Dim C = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", CID)
                            Assert.Equal(120.0, NULD(C, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(C, 0, "a_bakiyetur"))
                        End Sub)
    End Sub

    ''' <summary>
    ''' Only Button7 is pressed, so the invoice is saved but not approved. The test reads the stored
    ''' master and line rows rather than the form's own figures.
    ''' </summary>
    <Fact>
    Public Sub Satis_faturasi_kalemi_ile_kaydedilir_ve_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 100)
                            Dim F = Yeni_Fatura(11, Cari, Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            ' The 10 in sisko is the line's discount rate, which the 30 expected
                            ' in a_isktop bears out.
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            F.Button7.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            ' Toptan (11) prices exclude VAT: 3 x 100 = 300, 10% off = 30, VAT 20% of 270 = 54, total 324.
                            Dim M = Oturum.Tablo("SELECT m.a_tuttop, m.a_kdvtop, m.a_isktop, c.a_kod FROM " & KUL.tper & "stkcmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 11 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            Assert.Equal(324.0, NULD(M, 0, "a_tuttop"), 2)
                            Assert.Equal(54.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(30.0, NULD(M, 0, "a_isktop"), 2)
                            ' With one line, the line's VAT, discount and amount must equal the
                            ' master totals read above.
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_kdvtut, d.a_isktut, d.a_tutar, s.a_kod FROM " & KUL.tper & "stkcdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 11 AND d.a_id = @ID", "@ID", ID)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok, NULA(D, 0, "a_kod"))
                            Assert.Equal(3.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(54.0, NULD(D, 0, "a_kdvtut"), 2)
                            Assert.Equal(30.0, NULD(D, 0, "a_isktut"), 2)
                            Assert.Equal(324.0, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    ''' <summary>Approving (BFis_Kaydet) posts the invoice: the customer owes its total, the stock goes out, the lines are locked.</summary>
    <Fact>
    Public Sub Onaylanan_fatura_cariye_ve_stoga_yansir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 50)
                            Dim F = Yeni_Fatura(11, Cari, Stok)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 50)
                            F.Button7.PerformClick()
                            ' The id is read after approval. The disabled Button7 is how the lock
                            ' on the lines shows on the form.
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Assert.False(F.Button7.Enabled)
                            F.Close()

                            ' 2 x 50 = 100, VAT 20, total 120 on the customer's debit side.
                            Assert.Equal(1, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID), 0, "a_kesin"))
                            Dim C = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(120.0, NULD(C, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(C, 0, "a_bakiyetur"))
                            ' Stock movements are summed over the stock's code; as the stock is
                            ' new, the 2 units can only come from this invoice.
                            Dim H = Oturum.Tablo("SELECT SUM(d.a_mik) AS mik FROM " & KUL.tper & "stkhdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE s.a_kod = @KOD", "@KOD", Stok)
                            Assert.Equal(2.0, NULD(H, 0, "mik"), 2)
                            ' The stock card's own a_cikan must carry the same 2 units out as the
                            ' movements.
                            Assert.Equal(2.0, NULD(Oturum.Tablo("SELECT a_cikan FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_cikan"), 2)
                        End Sub)
    End Sub

    ''' <summary>Perakende (10) prices include VAT: T_KALEM_HESAPLA takes the VAT out of the price before the discount.</summary>
    <Fact>
    Public Sub Perakende_faturada_fiyat_KDV_dahil_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(10, Cari_Ac(), Stok_Ac(20, 120))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 120)
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            ' 120 with VAT is 100 net: 2 x 100 = 200, 10% off = 20, VAT 20% of 180 = 36, total 216.
                            Assert.Equal(200.0, F.XGrid1.X_NULD(0, "stutar"), 2)
                            Assert.Equal(20.0, F.XGrid1.X_NULD(0, "tut_isk"), 2)
                            Assert.Equal(36.0, F.XGrid1.X_NULD(0, "tut_kdv"), 2)
                            Assert.Equal(216.0, F.XGrid1.X_NULD(0, "tut_top"), 2)
                            Assert.Equal("216.00", F.Label5.Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Withdrawing the approval (the same button again) takes the posting back: no debt, no stock out, the invoice open.</summary>
    <Fact>
    Public Sub Onay_iptali_yansimalari_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 50)
                            Dim F = Yeni_Fatura(11, Cari, Stok)
                            ' No quantity or price is written; this test concerns the approval and
                            ' its withdrawal, not the figures.
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Assert.False(F.Button7.Enabled)
                            ' The second press of BFis_Kaydet withdraws the approval, after which
                            ' Button7 must be enabled again.
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            Assert.True(F.Button7.Enabled)
                            F.Close()

                            ' Each posting is checked back at zero: a_kesin 0, customer balance 0,
                            ' no stkhdet rows of type 11 with this id, and a_cikan 0.
                            Assert.Equal(0, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stkcmas WHERE a_tur = 11 AND a_id = @ID", "@ID", ID), 0, "a_kesin"))
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_bakiye"), 2)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_tur = 11 AND a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_cikan FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_cikan"), 2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The credit room shown for the customer: limit less balance when the balance is a debt ("B"),
    ''' limit plus balance when it is a credit ("A"), nothing when the customer has no risk limit.
    ''' </summary>
    <Fact>
    Public Sub Cari_risk_limiti_bakiye_turune_gore_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' One form serves all three cases; each pass loads a new customer into
                            ' the same TextBox19.
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            ' Each case is {a_risk, a_bakiyetur, expected room}. With limit 10000
                            ' and balance 3000, B gives 10000 - 3000 = 7000, A gives 10000 + 3000
                            ' = 13000, and a_risk 0 gives 0 whatever the limit.
                            For Each Durum In {New Object() {1, "B", 7000.0}, New Object() {1, "A", 13000.0}, New Object() {0, "B", 0.0}}
                                Dim Cari As String = Cari_Ac()
                                ' The customer row is changed directly in the database before its
                                ' code is entered, so the form reads these values when it loads
                                ' the customer.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_risk = @RISK, a_risklim = 10000, a_bakiye = 3000, a_bakiyetur = @TUR WHERE a_kod = @KOD",
                                    "@RISK", Durum(0), "@TUR", Durum(1), "@KOD", Cari)
                                F.TextBox19.Text = Cari
                                F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                                ' The label's text goes through V_SIL and then Val to give the
                                ' number compared with the expected room.
                                Assert.Equal(CDbl(Durum(2)), Val(V_SIL(F.Lbl_Limit.Text)), 2)
                            Next
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>F6 on the general discount box gives every line that rate, on what is left after the line's own discount.</summary>
    <Fact>
    Public Sub Genel_iskonto_F6_ile_her_satira_uygulanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F = Yeni_Fatura(11, Cari_Ac(), Stok_Ac(20, 100))
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 100)
                            Hucre_Yaz(F.XGrid1, 0, "sisko", 10)
                            F.TextBox20.Text = "10"
                            ' OnKeyDown is protected on Control, so it is invoked through
                            ' reflection to deliver F6 to TextBox20 as a real key press would.
                            GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox20, New Object() {New KeyEventArgs(Keys.F6)})
                            ' 100 less 10% = 90, less 10% general = 81, VAT 20% = 16.20, total 97.20.
                            Assert.Equal(9.0, F.XGrid1.X_NULD(0, "a_gsiskt"), 2)
                            Assert.Equal(19.0, F.XGrid1.X_NULD(0, "tut_isk"), 2)
                            Assert.Equal(16.2, F.XGrid1.X_NULD(0, "tut_kdv"), 2)
                            ' Label5 is compared as text, so the total must be shown with two
                            ' decimals and a dot.
                            Assert.Equal("97.20", F.Label5.Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A document number that another invoice holds is refused when the invoice is first saved.</summary>
    <Fact>
    Public Sub Baska_faturadaki_belge_no_ile_kaydedilmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The message list is taken before any form opens and is checked after
                            ' the second invoice, where the refusal is expected.
                            Dim Sorular = Oturum.Mesajlar
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F = Yeni_Fatura(11, Cari, Stok)
                            Dim BNO As String = F.TextBox8.Text
                            ' Button7 saves the first invoice, so its document number is then held
                            ' in stkcmas.
                            F.Button7.PerformClick()
                            F.Close()
                            Dim G As New GALBEREX.FATURA_SAT
                            G.Show()
                            G.ComboBox2.SelectedValue = 11
                            G.Button3.PerformClick()
                            ' The second invoice reuses that number. No save button is pressed, so
                            ' the refusal must come from the form's first save while the customer
                            ' and stock are being entered.
                            G.TextBox8.Text = BNO
                            G.TextBox19.Text = Cari
                            G.TextBox19_LostFocus(G.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(G.XGrid1, 0, "skod", Stok)
                            Assert.Contains("Bu Belge nosu başka bir evrakta kullanılmış", Sorular)
                            ' KKON still showing X_YENI_KAYIT means the second invoice never got a
                            ' record.
                            Assert.Equal(eyaz.eyazdll4.X_YENI_KAYIT, G.KKON.Text)
                            G.Close()
                            ' Exactly one stkcmas row may hold the number: the first invoice's.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_bno = @BNO", "@BNO", BNO).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A new sales invoice with a document number but no customer is saved. The customer-code
    ''' message must appear, and no stkcmas row may hold that number.
    ''' </summary>
    <Fact>
    Public Sub Cari_hesabi_olmayan_fatura_kaydedilmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Oturum.Mesajlar
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.ComboBox2.SelectedValue = 11
                            F.Button3.PerformClick()
                            Dim BNO As String = Oturum.Kod("B")
                            F.TextBox8.Text = BNO
                            F.Button7.PerformClick()
                            Assert.Contains("Cari Hesap Kodu Hatalı", Sorular)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkcmas WHERE a_bno = @BNO", "@BNO", BNO).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
End Class
