' Drives the bank slip window (BANKA_ISLEM) and the bank card window (BANKA) through their
' controls inside Arayuz.Calistir, then checks the effect in the tables named with the KUL.tfrm
' and KUL.tper prefixes. Each test makes its own bank cards through Banka_Ac, so balances start at
' zero and the asserted amounts are exact. Every slip here is started the same way: type chosen in
' ComboBox4, Button3 and Button10 clicked, the bank code typed and Birak called on its box, then
' the amount typed and Button9 clicked. Look-up windows that open modally are armed with Acilinca
' or Listeden_Sec before the click that opens them.
Imports eyaz.eyazdll4

''' <summary>The bank slips (BANKA_ISLEM): money paid into a bank raises its balance.</summary>
Public Class Banka_Islem_Testleri

    ''' <summary>A bank card (the banka table's a_id is not an identity, so the next id is taken).</summary>
    Friend Shared Function Banka_Ac() As String
        ' The code from Oturum.Kod is the bank's key for every later query in these tests, because
        ' the card's a_id is worked out inside the insert and not returned.
        Dim Kod As String = Oturum.Kod("BN")
        ' The next id is MAX(a_id) + 1 computed in the same INSERT … SELECT, and COALESCE makes it
        ' 1 on an empty table. The balance columns start at 0 and a_isldov at N'0', so any balance
        ' a test reads afterwards comes only from the slips it saved.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi, a_isldov, a_bakiye, a_bbakiye, a_abakiye) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI, N'0', 0, 0, 0 FROM " & KUL.tfrm & "banka",
            "@KOD", Kod, "@ADI", "Test Banka " & Kod)
        Return Kod
    End Function

    ''' <summary>
    ''' A type-90 slip of 250 on a fresh bank: the card's a_bakiye must become exactly 250 with
    ''' a_bakiyetur B, and exactly one type-90 nakitgc row for that bank must carry the same 250.
    ''' </summary>
    <Fact>
    Public Sub Bankaya_para_girisi_banka_bakiyesini_artirir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Ac()
                            Dim F As New GALBEREX.BANKA_ISLEM
                            F.Show()
                            ' The slip type is set before Button3 and Button10, and the bank code
                            ' after them; the same order opens each slip in this class.
                            F.ComboBox4.SelectedValue = 90
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.Txt_BnkKod.Text = Banka
                            Birak(F.Txt_BnkKod)
                            F.TNsayi1.TextBox1.Text = "250"
                            F.Button9.PerformClick()
                            F.Close()

                            ' The bank's a_id is read along with the balance, since nakitgc refers
                            ' to the bank by a_banka_id and not by its code.
                            Dim B = Oturum.Tablo("SELECT a_id, a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", Banka)
                            ' The last argument, 2, compares the two doubles to two decimal
                            ' places.
                            Assert.Equal(250.0, NULD(B, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(B, 0, "a_bakiyetur"))
                            Dim H = Oturum.Tablo("SELECT a_mebla FROM " & KUL.tper & "nakitgc WHERE a_tur = 90 AND a_banka_id = @ID", "@ID", NULN(B, 0, "a_id"))
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(250.0, NULD(H, 0, "a_mebla"), 2)
                        End Sub)
    End Sub
    ''' <summary>
    ''' A saved type-90 movement starts with a_bloke 0; once it is selected in the list and B_BLOKE
    ''' is clicked it must read 1.
    ''' </summary>
    <Fact>
    Public Sub Secilen_hareketin_tahsil_durumu_degisir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Ac()
                            Dim F As New GALBEREX.BANKA_ISLEM
                            F.Show()
                            F.ComboBox4.SelectedValue = 90
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.Txt_BnkKod.Text = Banka
                            Birak(F.Txt_BnkKod)
                            F.TNsayi1.TextBox1.Text = "40"
                            F.Button9.PerformClick()
                            ' BID is read from the card because the movement query filters on
                            ' a_banka_id.
                            Dim BID As Long = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", Banka), 0, "a_id")
                            Dim H = Oturum.Tablo("SELECT a_id, a_bloke FROM " & KUL.tper & "nakitgc WHERE a_tur = 90 AND a_banka_id = @ID", "@ID", BID)
                            Assert.Equal(0L, NULN(H, 0, "a_bloke"))
                            ' Button8 is clicked before the list is searched; HIZLI_BUL is given
                            ' the movement's type and id, and SelectAll marks the grid's rows
                            ' before B_BLOKE acts on the selection.
                            F.Button8.PerformClick()
                            F.HIZLI_BUL(90, NULN(H, 0, "a_id"))
                            F.DGV1.GridView1.SelectAll()
                            F.B_BLOKE.PerformClick()
                            F.Close()
                            ' The flag is read again from the database rather than from the grid,
                            ' so the value checked is the one B_BLOKE wrote.
                            Assert.Equal(1L, NULN(Oturum.Tablo("SELECT a_bloke FROM " & KUL.tper & "nakitgc WHERE a_tur = 90 AND a_banka_id = @ID", "@ID", BID), 0, "a_bloke"))
                        End Sub)
    End Sub
    ''' <summary>
    ''' A 60 paid in on a fresh bank is the card's only movement, so the statement list, the printed
    ''' report and the slip reopened from it can each be checked against that one row.
    ''' </summary>
    <Fact>
    Public Sub Banka_kartinin_hareketi_yazdirilir_ve_fisi_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Ac()
                            Dim F As New GALBEREX.BANKA_ISLEM
                            F.Show()
                            F.ComboBox4.SelectedValue = 90
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.Txt_BnkKod.Text = Banka
                            Birak(F.Txt_BnkKod)
                            F.TNsayi1.TextBox1.Text = "60"
                            F.Button9.PerformClick()
                            F.Close()
                            ' The card window is made an MDI child of the main window, and the
                            ' report and slip it opens are taken from F_ANA.MdiChildren, where the
                            ' last of each type is the one just opened.
                            Dim K As New GALBEREX.BANKA
                            K.MdiParent = GALBEREX.genel.F_ANA
                            K.Show()
                            K.TextBox1.Text = Banka
                            K.B_BUL.PerformClick()
                            K.TabControl1.SelectedTab = K.TabPage3
                            ' CheckBox11 is cleared before Button14 lists the movements; with it
                            ' cleared the list must hold exactly the one slip.
                            K.CheckBox11.Checked = False
                            K.Button14.PerformClick()
                            Assert.Equal(1, K.XGrid1.Rows.Count)
                            K.Button17.PerformClick()
                            ' R_DOSYA names the report file and R_VERI holds its data; the Borc
                            ' column of the first row must be the 60 paid in.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_bankaek.frx", R.R_DOSYA)
                            Assert.Equal(60.0, NULD(R.R_VERI, 0, "Borc"), 2)
                            K.Button15.PerformClick()
                            Dim A As GALBEREX.BANKA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.BANKA_ISLEM)().Last()
                            ' X_ESKI_KAYIT on KKON shows that the slip opened from the card is an
                            ' existing record and not a new one.
                            Assert.Equal(X_ESKI_KAYIT, A.KKON.Text)
                            K.Close()
                        End Sub)
    End Sub
    ''' <summary>
    ''' A slip against a till and a slip against a second bank, each for 30, must each leave exactly
    ''' one counter movement on the other account, with no customer on it.
    ''' </summary>
    <Fact>
    Public Sub Kasaya_ve_bankaya_karsi_fis_karsi_hesabin_hareketini_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Ac(), Hedef As String = Banka_Ac()
                            Dim KASA As String = Oturum.Kod("KS")
                            Dim K As New GALBEREX.KASA
                            K.Show()
                            K.B_YENI.PerformClick()
                            K.TextBox1.Text = KASA
                            K.B_BUL.PerformClick()
                            K.TextBox2.Text = "Kasa " & KASA
                            K.B_KAYIT.PerformClick()
                            K.Close()
                            ' Each entry is {slip type, counter account code, its table, its id
                            ' column in nakitgc, expected a_gc, expected a_tur}: a type-26 slip
                            ' against the till must leave a type-30 movement with a_gc C, and a
                            ' type-67 slip against the second bank a type-90 movement with a_gc G.
                            ' The last items are Long so they have the same type as the CLng value
                            ' they are compared with.
                            For Each Fis In {New Object() {26, KASA, "kasa", "a_kasa_id", "C", 30L}, New Object() {67, Hedef, "banka", "a_banka_id", "G", 90L}}
                                Dim F As New GALBEREX.BANKA_ISLEM
                                F.Show()
                                F.ComboBox4.SelectedValue = Fis(0)
                                F.Button3.PerformClick()
                                F.Button10.PerformClick()
                                F.Txt_BnkKod.Text = Banka
                                Birak(F.Txt_BnkKod)
                                ' Listeden_Sec arms the look-up before Button7 opens it, so the
                                ' counter account's code is searched for and picked there.
                                Listeden_Sec(Fis(1))
                                F.Button7.PerformClick()
                                F.TNsayi1.TextBox1.Text = "30"
                                F.Button9.PerformClick()
                                ' K_ID holds the saved slip's id; nakitgc links the counter
                                ' movement to its slip through a_yertur (the slip type) and
                                ' a_yerid (this id).
                                Dim ID As Long = Val(F.K_ID.Text)
                                F.Close()
                                ' The counter account's a_id is read from whichever table the
                                ' entry names, since nakitgc stores ids and not codes.
                                Dim HID As Long = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & Fis(2) & " WHERE a_kod = @KOD", "@KOD", Fis(1)), 0, "a_id")
                                Dim H = Oturum.Tablo("SELECT a_tur, a_gc, a_cari_id FROM " & KUL.tper & "nakitgc WHERE a_yertur = @TUR AND a_yerid = @ID AND " & Fis(3) & " = @HID", "@TUR", Fis(0), "@ID", ID, "@HID", HID)
                                Assert.Equal(1, H.Rows.Count)
                                Assert.Equal(Fis(5), CLng(NULN(H, 0, "a_tur")))
                                Assert.Equal(Fis(4), NULA(H, 0, "a_gc"))
                                ' A counter movement on a till or a bank must carry no customer,
                                ' so its a_cari_id must be 0.
                                Assert.Equal(0L, NULN(H, 0, "a_cari_id"))
                            Next
                        End Sub)
    End Sub

    ''' <summary>
    ''' Sil takes a transfer between two banks back: both balances and the other bank's movement go with the slip; the
    ''' other bank's movement alone (chosen through the list's menu) is not deleted.
    ''' </summary>
    <Fact>
    Public Sub Silinen_virman_iki_bankanin_bakiyesini_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Ac(), Hedef As String = Banka_Ac()
                            Dim F As New GALBEREX.BANKA_ISLEM
                            F.Show()
                            F.ComboBox4.SelectedValue = 67
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.Txt_BnkKod.Text = Banka
                            Birak(F.Txt_BnkKod)
                            Listeden_Sec(Hedef)
                            F.Button7.PerformClick()
                            F.TNsayi1.TextBox1.Text = "30"
                            F.Button9.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Button8.PerformClick()
                            ' Both balance columns are summed so the check holds whichever of
                            ' a_abakiye or a_bbakiye the transfer touched: after a 30 transfer
                            ' each bank totals 30, and after the delete each totals 0.
                            Dim SQL As String = "SELECT COALESCE(a_abakiye, 0) + COALESCE(a_bbakiye, 0) AS T FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD"
                            Assert.Equal(30.0, NULD(Oturum.Tablo(SQL, "@KOD", Banka), 0, "T"), 2)
                            Assert.Equal(30.0, NULD(Oturum.Tablo(SQL, "@KOD", Hedef), 0, "T"), 2)
                            Dim H As String = "SELECT a_tur, a_id FROM " & KUL.tper & "nakitgc WHERE a_yertur = 67 AND a_yerid = @ID"
                            ' KARSI is the other bank's movement: the same slip (a_yertur 67,
                            ' a_yerid ID) but a_tur 90.
                            Dim KARSI As DataTable = Oturum.Tablo(H & " AND a_tur = 90", "@ID", ID)
                            F.HIZLI_BUL(90, NULN(KARSI, 0, "a_id"))
                            ' Deleting that movement through the list's menu must be refused with
                            ' the message below, and the slip's two movements must both stay.
                            F.ToolStripMenuItem9.PerformClick()
                            Assert.Contains("Bu hareket başka bir işlemin hareketidir, buradan silinemez.", Oturum.Mesajlar)
                            Assert.Equal(2, Oturum.Tablo(H, "@ID", ID).Rows.Count)
                            ' The slip itself is found again by its type and id and deleted with
                            ' Button5; with it both movements must go, and both banks must fall
                            ' back to 0.
                            F.HIZLI_BUL(67, ID)
                            F.Button5.PerformClick()
                            F.Close()
                            Assert.Equal(0, Oturum.Tablo(H, "@ID", ID).Rows.Count)
                            Assert.Equal(0.0, NULD(Oturum.Tablo(SQL, "@KOD", Banka), 0, "T"), 2)
                            Assert.Equal(0.0, NULD(Oturum.Tablo(SQL, "@KOD", Hedef), 0, "T"), 2)
                        End Sub)
    End Sub

    ''' <summary>A card sale (65) edited from the list leaves the customer the new amount once: one sale, one 23 voucher its a_kkt_mas names, and the maintenance finds nothing to warn of.</summary>
    <Fact>
    Public Sub Duzeltilen_kart_satisi_cariye_yeni_tutariyla_kalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim F As New GALBEREX.BANKA_ISLEM
                            F.Show()
                            F.ComboBox4.SelectedValue = 65
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.Txt_BnkKod.Text = Banka
                            Birak(F.Txt_BnkKod)
                            ' CARI_Y opens modally when Button7 is clicked, so it is armed first;
                            ' its timer finds the visible window, searches for the customer's code
                            ' and picks it.
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y)
                                                                   Y.ComboBox1.SelectedIndex = 0
                                                                   Y.ComboBox4.SelectedIndex = 1
                                                                   Y.TextBox1.Text = KOD
                                                                   Y.XBUL.PerformClick()
                                                                   Y.XSEC.PerformClick()
                                                               End Sub)
                            F.Button7.PerformClick()
                            F.TNsayi1.TextBox1.Text = "100"
                            F.Button9.PerformClick()
                            ' The sale is found through its customer, whose only type-65 row it
                            ' is, then reopened with Button4 and saved again as 70.
                            F.Button8.PerformClick()
                            F.HIZLI_BUL(65, NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_tur = 65 AND a_cari_id = @ID", "@ID", CARI), 0, "a_id"))
                            F.Button4.PerformClick()
                            F.TNsayi1.TextBox1.Text = "70"
                            F.Button9.PerformClick()
                            F.Close()

                            ' The customer must end at 70 with a_bakiyetur A: the 100 first saved
                            ' has to be replaced, not left beside the 70.
                            Dim C = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", CARI)
                            Assert.Equal(70.0, NULD(C, 0, "a_bakiye"), 2)
                            Assert.Equal("A", NULA(C, 0, "a_bakiyetur"))
                            ' The LEFT JOIN pairs each type-65 row of the customer with each
                            ' type-23 row of the same customer, so a single row proves one sale
                            ' and at most one voucher; a voucher left over from the first save
                            ' would make two rows, and with no voucher d_mebla could not be 70.
                            Dim H = Oturum.Tablo("SELECT S.a_mebla, S.a_kkt_mas, D.a_id, D.a_mebla AS d_mebla FROM " & KUL.tper & "nakitgc S LEFT JOIN " & KUL.tper & "nakitgc D ON D.a_tur = 23 AND D.a_cari_id = S.a_cari_id WHERE S.a_tur = 65 AND S.a_cari_id = @ID", "@ID", CARI)
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(70.0, NULD(H, 0, "a_mebla"), 2)
                            Assert.Equal(70.0, NULD(H, 0, "d_mebla"), 2)
                            Assert.Equal(NULN(H, 0, "a_id"), NULN(H, 0, "a_kkt_mas"))
                            ' The maintenance run's messages are collected in Oturum.Mesajlar,
                            ' where the missing-voucher warning must not appear.
                            Dim B As New GALBEREX.A_BAKIM_H
                            B.Show()
                            B.SimpleButton1.PerformClick()
                            B.Close()
                            Assert.DoesNotContain("65 Dekontuna Bağlı 23 Fişi Bulunamadı.", Oturum.Mesajlar)
                        End Sub)
    End Sub
    ''' <summary>Sil deletes a bank with no movement, and refuses one that has a received transfer (27).</summary>
    <Fact>
    Public Sub Hareketsiz_banka_silinir_havalesi_olan_silinmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim BOS As String = Banka_Ac(), HAVALELI As String = Banka_Ac()
                            ' The received transfer is written straight into nakitgc as type 27,
                            ' with an id 100000 above the largest type-27 id, and tied to
                            ' HAVALELI's card through a_banka_id.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_banka_id, a_mebla, a_gc, a_yer) SELECT 27, COALESCE(MAX(a_id), 0) + 100000, @B, 80, N'G', N'BANKA' FROM " & KUL.tper & "nakitgc WHERE a_tur = 27",
                                                                 "@B", CLng(VT_BILGI(KUL.tfrm & "banka", "a_kod", "a_id", HAVALELI)))
                            Dim K As New GALBEREX.BANKA
                            K.Show()
                            ' Both cards are found and deleted in turn in one window; any question
                            ' Sil asks is answered by the answerer Arayuz.Calistir installs (Evet,
                            ' or Tamam for questions of type T).
                            For Each B As String In {BOS, HAVALELI}
                                K.TextBox1.Text = B
                                K.B_BUL.PerformClick()
                                K.B_SIL.PerformClick()
                            Next
                            K.Close()
                            Dim Kart As String = "SELECT a_id FROM " & KUL.tfrm & "banka WHERE a_kod = @K"
                            ' Only the card without movements may be gone; the card with the
                            ' transfer must still be there exactly once.
                            Assert.Empty(Oturum.Tablo(Kart, "@K", BOS).Rows)
                            Assert.Single(Oturum.Tablo(Kart, "@K", HAVALELI).Rows)
                        End Sub)
    End Sub
    ''' <summary>Yedekle: the chosen bank movement is copied, with its bank, into the firm's backup period (TRANSfER's Banka_Islem_Kopyala) and marked backed up.</summary>
    <Fact>
    Public Sub Secilen_banka_hareketi_yedek_doneme_kopyalanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Fatura_Al_Testleri.Yedek_Donemde(Sub()
                                                                 Dim Banka As String = Banka_Ac()
                                                                 Dim F As New GALBEREX.BANKA_ISLEM
                                                                 F.Show()
                                                                 F.ComboBox4.SelectedValue = 90
                                                                 F.Button3.PerformClick()
                                                                 F.Button10.PerformClick()
                                                                 F.Txt_BnkKod.Text = Banka
                                                                 Birak(F.Txt_BnkKod)
                                                                 F.TNsayi1.TextBox1.Text = "45"
                                                                 F.Button9.PerformClick()
                                                                 ' H joins each movement to its bank and filters by
                                                                 ' the bank's code, so the same text can later be
                                                                 ' pointed at the backup tables.
                                                                 Dim H As String = "SELECT n.a_mebla, n.a_yedekle FROM " & KUL.tper & "nakitgc n JOIN " & KUL.tfrm & "banka b ON b.a_id = n.a_banka_id WHERE n.a_tur = 90 AND b.a_kod = @K"
                                                                 F.Button8.PerformClick()
                                                                 F.HIZLI_BUL(90, NULN(Oturum.Tablo("SELECT n.a_id FROM " & KUL.tper & "nakitgc n JOIN " & KUL.tfrm & "banka b ON b.a_id = n.a_banka_id WHERE n.a_tur = 90 AND b.a_kod = @K", "@K", Banka), 0, "a_id"))
                                                                 ' The movement found is selected and Button16 copies
                                                                 ' it; afterwards the live row must show a_yedekle 1.
                                                                 F.DGV1.GridView1.SelectAll()
                                                                 F.Button16.PerformClick()
                                                                 F.Close()
                                                                 Assert.Equal(1L, NULN(Oturum.Tablo(H, "@K", Banka), 0, "a_yedekle"))
                                                                 ' Replacing the KUL.tper and KUL.tfrm prefixes with
                                                                 ' KUL.yper and KUL.yfrm turns H into the same query
                                                                 ' on the backup period's tables. The copy must
                                                                 ' appear there once with its 45, and because the
                                                                 ' join on the bank code must also match there, the
                                                                 ' bank must have been copied with it.
                                                                 Dim Y As DataTable = Oturum.Tablo(H.Replace(KUL.tper, KUL.yper).Replace(KUL.tfrm, KUL.yfrm), "@K", Banka)
                                                                 Assert.Equal(1, Y.Rows.Count)
                                                                 Assert.Equal(45.0, NULD(Y, 0, "a_mebla"), 2)
                                                             End Sub)
                        End Sub)
    End Sub
End Class
