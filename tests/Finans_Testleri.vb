' Tests bank slips, the cash voucher's listing in accounting integration, and loans with their
' repayments, by driving the forms and then checking the tables. Banka_Ac makes a new bank whose
' balances start at zero, Kredi_Ac takes a loan from a bank through the Kredi form, and Odeme_Ac
' opens Krediode on that loan. The repayment tests chain these three in that order. Tests that
' delete or correct an instalment first select the loan and its first payment row again, then
' press Button5 or Button4. The branch test sets the shared KUL.ID_SUBE and sets it back to 0 at
' its end.
Imports eyaz.eyazdll4

''' <summary>
''' Finance jobs across forms: the bank slip list (BANKA_ISLEM), the cash voucher's branch as the accounting
''' integration (MUH_ENTEGRE) lists and ticks it, and a loan's instalment on the repayment screen (Kredi, Krediode).
''' </summary>
Public Class Finans_Testleri

    ''' <summary>
    ''' Inserts a bank with the next id, MAX(a_id) + 1, which COALESCE makes 1 on an empty table,
    ''' with all three balances at 0, then reads the id back by the new code. Later balance checks
    ''' rely on that zero start, so a balance holds only the test's own movements.
    ''' </summary>
    Friend Shared Function Banka_Ac() As Long
        Dim Kod As String = Oturum.Kod("BN")
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi, a_isldov, a_bakiye, a_bbakiye, a_abakiye) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI, N'0', 0, 0, 0 FROM " & KUL.tfrm & "banka",
            "@KOD", Kod, "@ADI", "Test Banka " & Kod)
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_id"))
    End Function

    ''' <summary>
    ''' Saves a bank slip of type 90 for 75 on a new bank and checks that the slip list shows it;
    ''' the list's table is taken before Close.
    ''' </summary>
    <Fact>
    Public Sub Kaydedilen_banka_fisi_listede_gorunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As Long = Banka_Ac()
                            Dim F As New GALBEREX.BANKA_ISLEM
                            F.Show()
                            F.ComboBox4.SelectedValue = 90
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            ' The code box gets the bank's a_kod, looked up from its id, and Birak
                            ' is then called on the box.
                            F.Txt_BnkKod.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", Banka)
                            Birak(F.Txt_BnkKod)
                            F.TNsayi1.TextBox1.Text = "75"
                            F.Button9.PerformClick()
                            F.Button8.PerformClick()
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            F.Close()
                            ' A new bank has no earlier slips, so exactly one row with its id can
                            ' only be this slip.
                            Assert.Equal(1, L.Select("a_banka_id = " & Banka).Length)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The cash voucher is expected in the user's branch, so the branch is put on KUL.ID_SUBE
    ''' before the voucher is made and the integration list is filtered by the same id.
    ''' </summary>
    <Fact>
    Public Sub Kasa_fisi_kullanicinin_subesinde_listelenir_ve_secilerek_entegre_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' the user's branch, as the login (GIRIS) takes it from tbl_user
                            KUL.ID_SUBE = CLng(NULN(Oturum.Tablo("SELECT a_sube_id FROM tbl_user WHERE a_id = 1"), 0, "a_sube_id"))
                            Dim KOD As String = Oturum.Kod("K")
                            Oturum.Cari_Ac(KOD)
                            Dim K As New GALBEREX.KASA_ISLEM
                            K.Show()
                            ' A type 29 voucher is entered for the new customer KOD with an amount
                            ' of 40.
                            K.ComboBox4.SelectedValue = 29L
                            K.TextBox6.Text = KOD
                            K.Button10.PerformClick()
                            K.TextBox1.Text = "40"
                            K.Button9.PerformClick()
                            K.Close()

                            Dim F As New GALBEREX.MUH_ENTEGRE
                            F.Show()
                            ' The source is chosen by its listed text, and the branch by the same
                            ' id the voucher was made in.
                            F.ComboBox6.SelectedIndex = F.ComboBox6.FindStringExact("Kasa İşlemleri")
                            F.ComboBox3.SelectedValue = CInt(KUL.ID_SUBE)
                            F.SimpleButton1.PerformClick()
                            Dim L As DataTable = CType(F.XGrid3.DataSource, DataTable)
                            Assert.Equal(1, L.Select("cari_kod = '" & KOD & "'").Length)
                            F.SimpleButton2.PerformClick()
                            ' After SimpleButton2, every listed row must have a_sec True, so
                            ' B_KAYIT has ticked rows to integrate.
                            Assert.Equal(L.Rows.Count, L.Select("a_sec = True").Length)
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' The absence of the nothing-selected message shows that the save saw
                            ' the ticked rows.
                            Assert.DoesNotContain("Entegre edilecek evrak seçilmedi.", Oturum.Mesajlar)
                            ' KUL.ID_SUBE is shared state; it is set back to 0 so later tests run
                            ' without a branch.
                            KUL.ID_SUBE = 0
                        End Sub)
    End Sub

    ''' <summary>A loan of 1200 in 12 instalments without interest taken from the bank Banka (Kredi); gives its id.</summary>
    Private Shared Function Kredi_Ac(ByVal Banka As Long) As Long
        Dim K As New GALBEREX.Kredi
        K.Show()
        K.ComboBox1.SelectedValue = CInt(Banka)
        K.TextBox4.Text = "1200"
        K.TextBox5.Text = "0"
        K.TextBox6.Text = "12"
        ' B_HESAPLA computes the plan before B_KAYIT saves it; with no interest, each of the 12
        ' instalments is 1200 / 12 = 100.
        K.B_HESAPLA.PerformClick()
        K.B_KAYIT.PerformClick()
        K.Close()
        ' The loan is found by its bank; a new bank from Banka_Ac carries only this loan, so row 0
        ' is the loan.
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "bnk_kredimas WHERE a_bid = @B", "@B", Banka), 0, "a_id"))
    End Function

    ''' <summary>The repayment screen (Krediode) with loan ID chosen and its payment page open (Öde).</summary>
    Private Shared Function Odeme_Ac(ByVal ID As Long) As GALBEREX.Krediode
        Dim F As New GALBEREX.Krediode
        F.Show()
        Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
        ' The loan's row is found in the grid's table by id and its index is selected;
        ' Select(...)(0) throws if the loan is not listed.
        F.DGV1.X_Secili_Satir = L.Rows.IndexOf(L.Select("a_id = " & ID)(0))
        F.Button3.PerformClick()
        Return F
    End Function

    ''' <summary>
    ''' The payment page must propose the next instalment: 12 instalments and an amount of 1200 / 12
    ''' = 100.
    ''' </summary>
    <Fact>
    Public Sub Kredi_odemesi_taksit_tutarini_onerir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As GALBEREX.Krediode = Odeme_Ac(Kredi_Ac(Banka_Ac()))
                            Assert.Equal("12", F.Label12.Text)
                            Assert.Equal(100.0, Val(V_SIL(F.Label16.Text)), 2)
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>
    ''' A loan instalment paid from the cash box goes out of the cash box (30), not to a customer; deleting the payment takes it
    ''' back and leaves the bank with the loan's own movement (85).
    ''' </summary>
    <Fact>
    Public Sub Kasadan_odenen_kredi_taksiti_silinince_banka_kredi_tutarinda_kalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As Long = Banka_Ac()
                            Dim ID As Long = Kredi_Ac(Banka)
                            Dim F As GALBEREX.Krediode = Odeme_Ac(ID)
                            F.ComboBox1.Text = "Kasa"
                            ' Tag 1 selects cash box 1, which the counter movement's a_kasa_id is
                            ' then expected to show.
                            F.O_KASA.T_Kod.Tag = 1
                            F.Button7.PerformClick()
                            ' The loan's credit-side detail row (a_ba 'A') gives the payment's
                            ' record type and id.
                            Dim Odeme As DataTable = Oturum.Tablo("SELECT a_rtur, a_rid FROM " & KUL.tfrm & "bnk_kredidet WHERE a_id = @ID AND a_ba = N'A'", "@ID", ID)
                            ' Karsi finds cash movements that point to the payment record through
                            ' a_yertur and a_yerid, leaving out that record itself, which leaves
                            ' only its counter movements.
                            Dim Karsi As String = "SELECT a_tur, a_kasa_id FROM " & KUL.tper & "nakitgc WHERE a_yertur = @T AND a_yerid = @I AND NOT (a_tur = @T AND a_id = @I)"
                            Dim K As DataTable = Oturum.Tablo(Karsi, "@T", NULN(Odeme, 0, "a_rtur"), "@I", NULN(Odeme, 0, "a_rid"))
                            Assert.Equal(1, K.Rows.Count)
                            ' Type 30 in cash box 1 shows the money left the cash box rather than
                            ' going to a customer.
                            Assert.Equal(30L, CLng(NULN(K, 0, "a_tur")))
                            Assert.Equal(1L, CLng(NULN(K, 0, "a_kasa_id")))
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            ' The loan and its first payment row are selected again before Button5
                            ' deletes the payment.
                            F.DGV1.X_Secili_Satir = L.Rows.IndexOf(L.Select("a_id = " & ID)(0))
                            F.DGV2.X_Secili_Satir = 0
                            F.Button5.PerformClick()
                            F.Close()
                            ' No counter movement may remain, and the bank's debit less credit
                            ' must be the 1200 of the loan movement alone.
                            Assert.Equal(0, Oturum.Tablo(Karsi, "@T", NULN(Odeme, 0, "a_rtur"), "@I", NULN(Odeme, 0, "a_rid")).Rows.Count)
                            Dim B As DataTable = Oturum.Tablo("SELECT a_bbakiye, a_abakiye FROM " & KUL.tfrm & "banka WHERE a_id = @B", "@B", Banka)
                            Assert.Equal(1200.0, NULD(B, 0, "a_bbakiye") - NULD(B, 0, "a_abakiye"), 2)
                        End Sub)
    End Sub
    ''' <summary>A loan instalment paid from another bank opens for correction (Düzelt) with that bank, and the corrected amount goes out of it.</summary>
    <Fact>
    Public Sub Bankadan_odenen_kredi_taksiti_odeyen_bankasiyla_duzeltilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Odeyen As Long = Banka_Ac()
                            ' Two new banks: Odeyen pays the instalment, and the other lends the
                            ' loan.
                            Dim ID As Long = Kredi_Ac(Banka_Ac())
                            Dim F As GALBEREX.Krediode = Odeme_Ac(ID)
                            F.ComboBox1.Text = "Banka"
                            F.O_BANKA.T_Kod.Tag = Odeyen
                            F.Button7.PerformClick()
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            F.DGV1.X_Secili_Satir = L.Rows.IndexOf(L.Select("a_id = " & ID)(0))
                            F.DGV2.X_Secili_Satir = 0
                            ' Button4 opens the payment for correction; the form must restore both
                            ' the payment method and the paying bank.
                            F.Button4.PerformClick()
                            Assert.Equal("Banka", F.ComboBox1.Text)
                            Assert.Equal(Odeyen, CLng(Val(F.O_BANKA.T_Kod.Tag)))
                            F.Tsayi1.TextBox1.Text = "150"
                            F.Button7.PerformClick()
                            F.Close()
                            ' Odeyen started at 0, so an a_abakiye of 150 means the corrected
                            ' amount replaced the first payment instead of being added to it.
                            Assert.Equal(150.0, NULD(Oturum.Tablo("SELECT a_abakiye FROM " & KUL.tfrm & "banka WHERE a_id = @B", "@B", Odeyen), 0, "a_abakiye"), 2)
                        End Sub)
    End Sub
    ''' <summary>A loan with interest (Kredi of the menu, Hesapla): equal instalments of Kredi_Taksit's annuity on the rate loaded with KKDF and BSMV.</summary>
    <Fact>
    Public Sub Faizli_kredi_taksitleri_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            ' The Kredi form is opened through the main menu item, and the newest
                            ' Kredi MDI child is taken as the one it opened.
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem254").PerformClick()
                            Dim K As GALBEREX.Kredi = A.MdiChildren.OfType(Of GALBEREX.Kredi)().Last()
                            K.TextBox4.Text = "50000"
                            K.TextBox5.Text = "1.39"
                            K.TextBox6.Text = "12"
                            ' TextBox7 and TextBox8 carry 15 and 5, whose sum of 20% gives the
                            ' 1.20 factor on the rate used in the comment below.
                            K.TextBox7.Text = "15"
                            K.TextBox8.Text = "5"
                            K.B_HESAPLA.PerformClick()
                            Dim T As DataTable = K.DGV2.DataSource
                            K.Close()
                            ' r = 1.39% x 1.20 = 1.668%: 50000 r (1 + r)^12 / ((1 + r)^12 - 1) = 4632.11
                            Assert.Equal(12, T.Rows.Count)
                            ' Row 11 is the twelfth and last instalment; with equal instalments it
                            ' carries the same 4632.11, with (1 + r)^12 at about 1.2196.
                            Assert.Equal(4632.11, CDbl(T.Rows(11)("Tutar")), 2)
                        End Sub)
    End Sub
End Class
