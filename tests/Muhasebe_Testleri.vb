' Drives the accounting forms as a user would and then reads the resulting rows straight from the
' database. Each test runs inside Arayuz.Calistir after Oturum.Ac has opened the session. Vouchers
' come from Muhfis_Testleri.Fis_Gir, which leaves a saved voucher form open. A test approves that
' voucher with BFis_Kaydet and reads its id from K_ID before closing the form. Menu forms come
' from Ana_Menu_Testleri.Menuden_Ac by menu item name, and a dialog's work is handed to
' Arayuz.Acilinca ahead of the click that follows it. Names and codes from Oturum.Kod keep each
' run's rows apart from rows left by earlier runs.
Imports eyaz.eyazdll4

''' <summary>The accounting jobs opened from the main menu: journal numbering, closing and opening vouchers, the receipts in bulk, the accountant's details.</summary>
Public Class Muhasebe_Testleri

    ''' <summary>Yevmiye Madde Numaralama gives an approved voucher its number where the journal book reads it (mizmas) too.</summary>
    <Fact>
    Public Sub Yevmiye_numarasi_onayli_fisin_defter_kaydina_da_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' A balanced 75/75 voucher must be approved by BFis_Kaydet before
                            ' numbering, because the test looks for the number on the approved
                            ' voucher.
                            Dim M = Muhfis_Testleri.Fis_Gir(75, 75)
                            M.BFis_Kaydet.PerformClick()
                            ' Val turns the id box text into a number, and it is read before Close
                            ' while the form still exists.
                            Dim ID As Long = Val(M.K_ID.Text)
                            M.Close()
                            Dim F As GALBEREX.MUH_FSIRA = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MUH_FSIRA)("MenuItem82")
                            ' TextBox1 is the starting number, so this voucher's number can be no
                            ' lower than 500000.
                            F.TextBox1.Text = "500000"
                            F.B_NUMARALA.PerformClick()
                            F.Close()
                            ' The same voucher is read from both muhmas and mizmas under the
                            ' period prefix KUL.tper. The test holds only if numbering writes one
                            ' a_yevmno to both tables.
                            Dim Muh = Oturum.Tablo("SELECT a_yevmno FROM " & KUL.tper & "muhmas WHERE a_tur = 45 AND a_id = @ID", "@ID", ID)
                            Dim Miz = Oturum.Tablo("SELECT a_yevmno FROM " & KUL.tper & "mizmas WHERE a_tur = 45 AND a_id = @ID", "@ID", ID)
                            ' Only a lower bound is checked, because the test does not fix this
                            ' voucher's place among the period's other numbered vouchers.
                            Assert.True(NULN(Muh, 0, "a_yevmno") >= 500000)
                            Assert.Equal(NULN(Muh, 0, "a_yevmno"), NULN(Miz, 0, "a_yevmno"))
                        End Sub)
    End Sub

    ''' <summary>
    ''' Kapanış/Açılış Fişi: an account with a debit balance of 300 in the old firm gets a credit line on the old firm's
    ''' closing voucher (45) and a debit line on the new firm's opening voucher (48); the new firm's name fills its 80 places in the list.
    ''' </summary>
    <Fact>
    Public Sub Kapanis_fisi_eski_firmaya_acilis_fisi_yeni_firmaya_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The new firm's id is one above the largest in tbl_firma. Its
                            ' three-digit code is reused for the combo lookup and the new table
                            ' prefix: id 7 gives "007", so the prefix is tbl_007_01_.
                            Dim YID As Integer = CInt(NULN(Oturum.Tablo("SELECT MAX(a_id) AS m FROM tbl_firma"), 0, "m")) + 1
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_firma (a_id, a_kod, a_adi, a_peryot, a_bloke, a_efatura) VALUES (@ID, @KOD, @AD, 0, 0, 0)",
                                                                 "@ID", YID, "@KOD", YID.ToString("000"), "@AD", ("Yeni Firma " & YID).PadRight(80, "X"c))
                            ' The opening voucher is read later from tables named with the new
                            ' firm's code and period 01, so the period form has to be run for the
                            ' new firm first.
                            Dim P As New GALBEREX.F_MDONEM
                            P.Show()
                            P.ComboBox1.SelectedValue = YID
                            P.Button1.PerformClick()
                            P.TextBox5.Text = "Yeni Dönem"
                            P.Button6.PerformClick()
                            P.Close()
                            Dim Kod As String = Muhfis_Testleri.Hesap_Ac()
                            ' Balance 300 with type N'B' is set directly on the old firm's chart
                            ' row (prefix KUL.tfrm), with no voucher behind it.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "muhpln SET a_bakiye = 300, a_bakiyetur = N'B' WHERE a_kod = @KOD", "@KOD", Kod)
                            ' muhdet stores the chart row's a_id in its a_kod column, so the line
                            ' query needs the id rather than the code.
                            Dim HID As Long = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_id")
                            Dim F As GALBEREX.MUH_KAPAFIS = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MUH_KAPAFIS)("MenuItem224")
                            ' Combo items are matched by code plus a space. "001 " picks the
                            ' session's firm as the old one. FindIndex gives -1 when nothing
                            ' matches, and that leaves no selection.
                            F.ComboBox1.SelectedIndex = F.ComboBox1.Items.Cast(Of String).ToList.FindIndex(Function(S) S.StartsWith("001 "))
                            ' The new firm's three-digit code followed by a space picks it as the
                            ' target firm.
                            F.ComboBox2.SelectedIndex = F.ComboBox2.Items.Cast(Of String).ToList.FindIndex(Function(S) S.StartsWith(YID.ToString("000") & " "))
                            F.Button1.PerformClick()
                            F.Close()
                            ' Satir reads the account's debit and credit under a given table
                            ' prefix, on the newest voucher of type T. It takes MAX(a_id) to be
                            ' the voucher just written.
                            Dim Satir = Function(Onek As String, Tur As Integer) Oturum.Tablo("SELECT a_borc, a_alacak FROM " & Onek & "muhdet WHERE a_tur = @T AND a_kod = @H AND a_id = (SELECT MAX(a_id) FROM " & Onek & "muhmas WHERE a_tur = @T)", "@T", Tur, "@H", HID)
                            ' The closing voucher (45) is read in the old firm's current period,
                            ' and the opening voucher (48) in the new firm's period 01.
                            Dim Kapanis = Satir(KUL.tper, 45), Acilis = Satir("tbl_" & YID.ToString("000") & "_01_", 48)
                            ' A debit balance closes on the credit side and reopens on the debit
                            ' side, both at 300 to two decimal places.
                            Assert.Equal(300.0, NULD(Kapanis, 0, "a_alacak"), 2)
                            Assert.Equal(300.0, NULD(Acilis, 0, "a_borc"), 2)
                        End Sub)
    End Sub

    ''' <summary>Toplu Serbest Meslek Makbuzu: a customer's amount 1000 with VAT 18 and withholding 20 gives a receipt of 980 net, posted to the customer.</summary>
    <Fact>
    Public Sub Toplu_makbuz_cariye_islenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("SM")
                            ' The new customer's id picks out the one grid row that gets an
                            ' amount.
                            Dim CID As Long = Oturum.Cari_Ac(KOD)
                            Dim F As GALBEREX.SMM_TOP = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.SMM_TOP)("MenuItem135")
                            ' Button3 fills DG1, and its DataSource is taken as the DataTable that
                            ' is edited row by row below.
                            F.Button3.PerformClick()
                            Dim T As DataTable = F.DG1.DataSource
                            For Each R As DataRow In T.Rows
                                ' Only the new customer gets 1000; every other row gets an empty
                                ' amount. Every row still gets VAT 18 and withholding 20, so the
                                ' count check expects exactly one receipt for this customer.
                                R("a_tut") = If(CLng(R("a_id")) = CID, "1000", "")
                                R("a_kdv") = "18" : R("a_gvs") = "20"
                            Next
                            ' TextBox8 gets 700000000 plus the customer id, so a customer with id
                            ' 42 gets "700000042", different for each customer.
                            F.TextBox8.Text = CStr(700000000 + CID)
                            F.Button2.PerformClick()
                            F.Close()
                            Dim S = Oturum.Tablo("SELECT a_kdv, a_gvs, a_yekun, a_belgeno FROM " & KUL.tper & "smm WHERE a_cid = @C", "@C", CID)
                            Assert.Equal(1, S.Rows.Count)
                            ' Worked out: VAT is 1000 × 18% = 180, withholding is 1000 × 20% =
                            ' 200, and the total is 1000 + 180 − 200 = 980.
                            Assert.Equal(180.0, NULD(S, 0, "a_kdv"), 2)
                            Assert.Equal(200.0, NULD(S, 0, "a_gvs"), 2)
                            Assert.Equal(980.0, NULD(S, 0, "a_yekun"), 2)
                            ' The fresh customer's balance equals the receipt's total, so the
                            ' receipt posts 980 to the customer and nothing else.
                            Assert.Equal(980.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_id = @C", "@C", CID), 0, "a_bakiye"), 2)
                        End Sub)
    End Sub

    ''' <summary>Muhasebeci Bilgileri: what is saved comes back when the form opens again.</summary>
    <Fact>
    Public Sub Muhasebeci_bilgileri_kaydedilip_geri_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Ad As String = Oturum.Kod("Ad")
                            Dim F As GALBEREX.muhasebeci = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.muhasebeci)("MenuItem141")
                            ' The third TextBox of Panel2, in Controls order, is the box under
                            ' test. The same index is read back after reopening, so the order must
                            ' be the same on both openings.
                            F.Panel2.Controls.OfType(Of TextBox)().ElementAt(2).Text = Ad
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' A new form instance is taken from the menu, so the value can only
                            ' come back from what B_KAYIT stored.
                            F = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.muhasebeci)("MenuItem141")
                            Assert.Equal(Ad, F.Panel2.Controls.OfType(Of TextBox)().ElementAt(2).Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Yevmiye Defteri: an approved voucher of today is printed to out.txt with its journal number.</summary>
    <Fact>
    Public Sub Yevmiye_defteri_onayli_fisi_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim M = Muhfis_Testleri.Fis_Gir(40, 40)
                            ' The fixed number 777777 in TextBox3 is the text later searched for
                            ' in the printout.
                            M.TextBox3.Text = "777777"
                            M.BFis_Kaydet.PerformClick()
                            M.Close()
                            ' the program runs in its own folder, where yaz.bat lies
                            Dim Klasor As String = Environment.CurrentDirectory
                            ' The current directory is moved to the test binaries' folder. The
                            ' Finally block puts the old folder back even when printing or the
                            ' assertion fails.
                            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
                            Try
                                Dim F As New GALBEREX.muhr_yev
                                ' The form is shown as an MDI child of the session's main window,
                                ' as the menu would open it.
                                F.MdiParent = GALBEREX.genel.F_ANA
                                F.Show()
                                F.Button3.PerformClick()
                                F.Close()
                                ' out.txt is a relative path, so it is read from the changed
                                ' current directory.
                                Assert.Contains("Yevmiye No :777777", IO.File.ReadAllText("out.txt"))
                            Finally
                                Environment.CurrentDirectory = Klasor
                            End Try
                        End Sub)
    End Sub

    ''' <summary>Muhasebe Fiş Grup1 Tanımları from the voucher's group picker: a group added there and picked comes back into the voucher's box.</summary>
    <Fact>
    Public Sub Fis_grubu_eklenip_fise_secilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Ad As String = Oturum.Kod("Grup")
                            Dim M As New GALBEREX.MUHFIS
                            M.Show()
                            ' Voucher type 45 and then Button3 is the same start that Fis_Gir
                            ' makes before lines go in.
                            M.ComboBox2.SelectedValue = 45
                            M.Button3.PerformClick()
                            ' The group form's handler adds the group by name, focuses its row in
                            ' DGV1 and confirms with Button4. It is registered before
                            ' SimpleButton6 is clicked.
                            Arayuz.Acilinca(Of GALBEREX.MUH_FIS_GRP)(Sub(G)
                                                                         G.TextBox1.Text = Ad
                                                                         G.Button1.PerformClick()
                                                                         ' Every row is scanned. The last matching row stays
                                                                         ' focused, and a unique Oturum.Kod name means only
                                                                         ' one row can match.
                                                                         For i As Integer = 0 To G.DGV1.RowCount - 1
                                                                             If G.DGV1.X_NULA(i, "a_adi") = Ad Then G.DGV1.GridView1.FocusedRowHandle = i
                                                                         Next
                                                                         G.Button4.PerformClick()
                                                                     End Sub)
                            M.SimpleButton6.PerformClick()
                            Assert.Equal(Ad, M.Txt_Grp1.Text)
                            ' The box shows the group's name, while its Tag carries the group's
                            ' a_id from muhfisgrup01, compared as Long.
                            Assert.Equal(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "muhfisgrup01 WHERE a_adi = @A", "@A", Ad), 0, "a_id"), CLng(M.Txt_Grp1.Tag))
                            M.Close()
                        End Sub)
    End Sub

    ''' <summary>The balance sheet's line picker (rapor_bilanco_Y): a group line of the sheet found by its code is put into the formula box.</summary>
    <Fact>
    Public Sub Bilanco_satiri_secilip_formule_gelir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.rapor_bilanco2
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.Button3.PerformClick()
                            ' A fresh code in TextBox2 before Button7 keeps this run's sheet apart
                            ' from earlier runs, so codes 08 and 09 do not meet older lines.
                            F.TextBox2.Text = Oturum.Kod("B")
                            F.Button7.PerformClick()
                            ' Insert on the grid's inner control starts a new line, as a key press
                            ' would. CB_Tur index 0 gives the group line that the picker later
                            ' finds.
                            Olay_Yardim.Tus(F.XGrid2.GridControl1.Izgara, Keys.Insert)
                            F.CB_Tur.SelectedIndex = 0
                            F.TM_BKod.Metin.Text = "08"
                            F.TM_BAdi.Metin.Text = "Sekizinci Grup"
                            F.BT_DetKaydet.PerformClick()
                            ' the picker stands beside the formula box, which a formula line opened with a double click shows
                            Olay_Yardim.Tus(F.XGrid2.GridControl1.Izgara, Keys.Insert)
                            F.CB_Tur.SelectedIndex = 2
                            F.TM_BKod.Metin.Text = "09"
                            F.TM_BAdi.Metin.Text = "Formül"
                            F.BT_DetKaydet.PerformClick()
                            For i As Integer = 0 To F.XGrid2.RowCount - 1
                                If F.XGrid2.X_NULA(i, "a_kod") = "09" Then F.XGrid2.GridView1.FocusedRowHandle = i
                            Next
                            ' OnDoubleClick is a non-public member of Control, so it is invoked
                            ' through reflection on the grid's inner control, as Olay_Yardim does
                            ' for key handlers.
                            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.XGrid2.GridControl1.Izgara, New Object() {EventArgs.Empty})
                            Arayuz.Acilinca(Of GALBEREX.rapor_bilanco_Y)(Sub(Y)
                                                                             Y.ComboBox1.SelectedIndex = 1
                                                                             Y.ComboBox4.SelectedIndex = 1
                                                                             Y.TextBox1.Text = "08"
                                                                             ' XBUL searches for code 08 typed in TextBox1, and
                                                                             ' XSEC takes the line that was found.
                                                                             Y.XBUL.PerformClick()
                                                                             Y.XSEC.PerformClick()
                                                                         End Sub)
                            F.SimpleButton1.PerformClick()
                            ' The picked code lands in the formula box Tmetin3, and the line's
                            ' name in Label10.
                            Assert.Equal("08", F.Tmetin3.Metin.Text)
                            Assert.Equal("Sekizinci Grup", F.Label10.Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Hesap Özeti: the account's approved debit of this month stands on the month's row, with its balance on the debit side.</summary>
    <Fact>
    Public Sub Hesap_ozeti_ayin_borcunu_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim M = Muhfis_Testleri.Fis_Gir(60, 60)
                            M.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(M.K_ID.Text)
                            M.Close()
                            ' The debit account's code is found through a join. mizdet's a_kod
                            ' holds the chart row's a_id, so the query joins back to muhpln and
                            ' keeps only the line with a positive debit.
                            Dim Kod As String = NULA(Oturum.Tablo("SELECT p.a_kod FROM " & KUL.tper & "mizdet d JOIN " & KUL.tfrm & "muhpln p ON p.a_id = d.a_kod WHERE d.a_tur = 45 AND d.a_id = @ID AND d.a_borc > 0", "@ID", ID), 0, "a_kod")
                            Dim F As New GALBEREX.MUH_HSP_OZET
                            ' Label3 gets the code before Show, so it is already in place when the
                            ' form loads.
                            F.Label3.Text = Kod
                            F.Show()
                            ' Rows are taken as months from row 0, so the current month is row
                            ' Month − 1; in March that is row 2.
                            Dim Ay As Integer = Date.Now.Month - 1
                            ' The account is fresh from Hesap_Ac, so this voucher's 60 is the only
                            ' debit expected on the month's row.
                            Assert.Equal(60.0, CDbl(F.XGrid1.X_NULA(Ay, "a_borc")), 2)
                            ' "B" marks a balance on the debit side, which a debit-only account
                            ' should show.
                            Assert.Equal("B", F.XGrid1.X_NULA(Ay, "a_tur"))
                            F.Close()
                        End Sub)
    End Sub
End Class
