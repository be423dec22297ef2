' Drives forms of the program as a user would, then checks what they wrote or showed. Each test
' runs its body through Arayuz.Calistir and opens a session with Oturum.Ac. It seeds rows straight
' into the firm (KUL.tfrm) and period (KUL.tper) tables through Veritabani.Calistir on B_SQL. It
' then opens a form with Menuden_Ac, fills its controls and presses its buttons with PerformClick.
' Results are read back with Oturum.Tablo, from a grid's bound DataTable, or from R_VERI of the
' last FR_Goster among the main window's children. Codes come from Oturum.Kod or Belge_Yardim, and
' Cari_Id turns a customer code into its id.
Imports eyaz.eyazdll4

''' <summary>
''' Jobs that nothing opened before: each form is opened from the main window's menu item, as a user clicks it,
''' and does its work; and the report and document buttons whose handlers were joined.
''' </summary>
Public Class Ana_Menu_Testleri
    ' Rows a test writes straight into a document table take a_id -1 (or one far above the rest), apart from the
    ' documents that the forms number in other tests.

    ''' <summary>Clicks the main menu item as the user does; gives the form it opened inside the main window.</summary>
    Friend Shared Function Menuden_Ac(Of T As Form)(ByVal Oge As String) As T
        ' The main window is the one held in genel.F_ANA, and the opened form is looked for among
        ' its MDI children.
        Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
        ' First throws when none of the items Menu_Ogeleri gives for the main menu has that name,
        ' so a renamed item fails right here.
        Dim M As ToolStripMenuItem = A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = Oge)
        ' A disabled ToolStripMenuItem ignores PerformClick, so checking Enabled first turns a
        ' disabled item into a plain failure instead of an error at the Last call below.
        Assert.True(M.Enabled)
        M.PerformClick()
        ' Takes the last form of type T in MdiChildren, which is the one the click opened because
        ' the tests close every form they open; Last throws if the click opened none inside the
        ' main window.
        Return A.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>
    ''' Reads a card's a_id from the firm's cari table by its code; the tests pass codes they have
    ''' just created, so one row comes back.
    ''' </summary>
    Private Shared Function Cari_Id(ByVal KOD As String) As Long
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
    End Function

    <Fact>
    Public Sub Cari_birlestirme_hareketleri_ve_bakiyeyi_hedef_cariye_tasir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KAYNAK As String = Belge_Yardim.Cari_Ac(), HEDEF As String = Belge_Yardim.Cari_Ac()
                            Dim KID As Long = Cari_Id(KAYNAK), HID As Long = Cari_Id(HEDEF)
                            ' Writes a type-24 entry of 250 for the source card. Its a_id is the
                            ' highest type-24 id plus 100000, and COALESCE makes that 100000 when
                            ' no type-24 row exists; with a highest id of 37 the row gets 100037.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_cari_id, a_mebla, a_gc, a_yer) SELECT 24, COALESCE(MAX(a_id), 0) + 100000, @C, 250, N'G', N'CARI' FROM " & KUL.tper & "nakitgc WHERE a_tur = 24", "@C", KID)
                            Dim F As GALBEREX.CARI_BIRLES = Menuden_Ac(Of GALBEREX.CARI_BIRLES)("MenuItem325")
                            ' The caption check confirms that MenuItem325 opens the customer merge
                            ' screen.
                            Assert.Equal("Cari Hesap Birleştirme İşlemi", F.Text)
                            F.TextBox1.Text = KAYNAK : Olay_Yardim.Birak(F.TextBox1)
                            F.TextBox3.Text = HEDEF : Olay_Yardim.Birak(F.TextBox3)
                            ' Button3 runs the merge from the card typed in TextBox1 into the one
                            ' typed in TextBox3.
                            F.Button3.PerformClick()
                            ' After the merge, no cash movement still points at the source id, and
                            ' the target, a card created just above, holds only the moved 250
                            ' entry.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C", "@C", KID).Rows.Count)
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C", "@C", HID).Rows.Count)
                            ' The target's a_bbakiye must equal 250, because the moved entry is
                            ' the only movement the target has.
                            Assert.Equal(250.0, NULD(Oturum.Tablo("SELECT a_bbakiye FROM " & KUL.tfrm & "cari WHERE a_id = @C", "@C", HID), 0, "a_bbakiye"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Banka_raporu_secilen_bankanin_hareketini_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("B")
                            ' COALESCE(MAX(a_id), 0) + 1 gives 1 on an empty bank table and one
                            ' past the highest id otherwise; the unique code serves as both code
                            ' and name.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "banka", "@KOD", KOD)
                            Dim BID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
                            ' A type-25 entry of 75 dated today carries the bank code as its
                            ' document number, so the report line can be picked out from other
                            ' tests' rows.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_banka_id, a_mebla, a_gc, a_tarih, a_belgeno) VALUES (25, -1, @B, 75, N'G', @T, @KOD)", "@B", BID, "@T", Date.Today, "@KOD", KOD)
                            Dim F As GALBEREX.rapor_banka = Menuden_Ac(Of GALBEREX.rapor_banka)("MenuItem338")
                            ' Listele is called directly and returns the report's table, so no
                            ' print window is opened.
                            Dim DT As DataTable = F.Listele()
                            ' Single fails on no row and on several, so exactly one line with this
                            ' document number must come back; its Giris column must hold the 75.
                            Dim Satir As DataRow = DT.Rows.Cast(Of DataRow)().Single(Function(r) r("Belge_No").ToString = KOD)
                            Assert.Equal(75.0, CDbl(Satir("Giris")))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Isletme_defteri_departmani_kaydi_ve_sira_numarasi_ana_menuden()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("D")
                            ' A department is saved first under the new code, which is then typed
                            ' into the ledger form's TextBox8 and TextBox6 below.
                            Dim D As GALBEREX.ID_DEPAR = Menuden_Ac(Of GALBEREX.ID_DEPAR)("MenuItem107")
                            D.TextBox1.Text = KOD : D.TextBox2.Text = "Departman " & KOD
                            D.B_KAYIT.PerformClick()
                            D.Close()
                            Dim F As GALBEREX.IDEF_ISLEM = Menuden_Ac(Of GALBEREX.IDEF_ISLEM)("MenuItem110")
                            ' The caption confirms that MenuItem110 opens the income/expense
                            ' ledger entry form.
                            Assert.Equal("Defter Gelir/Gider Kaydı", F.Text)
                            F.Button3.PerformClick()
                            F.TextBox8.Text = KOD
                            F.TextBox5.Text = Date.Today.ToString("dd.MM.yyyy")
                            F.TextBox6.Text = KOD
                            ' Of the boxes filled here, only TextBox6 is passed to Birak after its
                            ' text is set; the others are only given text.
                            Birak(F.TextBox6)
                            F.TextBox16.Text = "100"
                            ' Button9 saves the entry of 100; exactly one idefter row with the
                            ' code as a_belge and a_tutar 100 must follow.
                            F.Button9.PerformClick()
                            Dim I As DataTable = Oturum.Tablo("SELECT a_id, a_tutar FROM " & KUL.tper & "idefter WHERE a_belge = @B", "@B", KOD)
                            Assert.Equal(1, I.Rows.Count)
                            Assert.Equal(100.0, NULD(I, 0, "a_tutar"))
                            F.Close()
                            Dim S As GALBEREX.ID_SIRAVER = Menuden_Ac(Of GALBEREX.ID_SIRAVER)("MenuItem120")
                            ' B_SIRA renumbers the ledger entries, which rewrites the a_kod read
                            ' back below.
                            S.B_SIRA.PerformClick()
                            ' The renumbered code must survive a Val round trip: "12" stays "12",
                            ' while a padded "0000000012" becomes "12" and fails the comparison.
                            Dim Sira As String = NULA(Oturum.Tablo("SELECT a_kod FROM " & KUL.tper & "idefter WHERE a_belge = @B", "@B", KOD), 0, "a_kod")
                            ' saved under the form's ten-digit number, renumbered without it
                            Assert.Equal(CStr(Val(Sira)), Sira)
                            S.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Muhasebe_fis_turu_ana_menuden_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("M")
                            Dim F As GALBEREX.MUHFIS_TUR = Menuden_Ac(Of GALBEREX.MUHFIS_TUR)("MenuItem314")
                            F.TextBox1.Text = KOD : F.TextBox2.Text = "Virman Fişi " & KOD
                            ' Saving with B_KAYIT must put the voucher type into the period's
                            ' maxid table with a_tur MUHFIS and the typed code and name.
                            F.B_KAYIT.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_tur, a_adi FROM " & KUL.tper & "maxid WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal("MUHFIS", NULA(T, 0, "a_tur"))
                            Assert.Equal("Virman Fişi " & KOD, NULA(T, 0, "a_adi"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Kdv_beyannameleri_listesi_kayitli_beyannameyi_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' A type KDV 1 declaration for year 1999, period 7 is written straight
                            ' into kdvbeyan; the list only has to contain it.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "kdvbeyan (a_yil, a_donem, a_tur) VALUES (1999, 7, N'KDV 1')")
                            Dim F As GALBEREX.KDVB_YRD = Menuden_Ac(Of GALBEREX.KDVB_YRD)("MenuItem368")
                            ' The list is read from DGV1's bound DataTable right after the form
                            ' opens, with no button pressed.
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            ' a_yil and a_donem are read through Val(x & ""), so a null cell
                            ' counts as 0 and cannot match.
                            Assert.Contains(L.Rows.Cast(Of DataRow)(), Function(R) Val(R("a_yil") & "") = 1999 And Val(R("a_donem") & "") = 7)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cari_hizli_bilgi_degisikligi_secilen_carinin_turunu_toplu_degistirir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Cari_Ac()
                            ' A customer type named T plus the code is written to cariht, which
                            ' gives ComboBox3 an item that no other row shares.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "cariht (a_adi) VALUES (@K)", "@K", "T" & KOD)
                            Dim F As GALBEREX.CARI_BILGI = Menuden_Ac(Of GALBEREX.CARI_BILGI)("MenuItem229")
                            F.CB_Cari.SelectedIndex = 0
                            ' The same code at both ends of the customer range makes Button1 list
                            ' only this card, so the grid must hold exactly one row.
                            F.HL_Cari1.T_Kod.Text = KOD : F.HL_Cari2.T_Kod.Text = KOD
                            F.Button1.PerformClick()
                            Assert.Equal(1, F.XGrid1.Rows.Count)
                            ' The one row is selected and the second tab opened before the new
                            ' type is chosen and applied with Button4.
                            F.XGrid1.Rows(0).Selected = True
                            F.TabControl1.SelectedTab = F.TabPage2
                            F.ComboBox3.SelectedItem = "T" & KOD
                            F.Button4.PerformClick()
                            ' The chosen type name must land in the card's a_htur column.
                            Assert.Equal("T" & KOD, NULA(Oturum.Tablo("SELECT a_htur FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_htur"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cari_hiyerarsi_grubu_ana_menuden_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ADI As String = Oturum.Kod("G")
                            Dim F As GALBEREX.Cari_Gruplari = Menuden_Ac(Of GALBEREX.Cari_Gruplari)("MenuItem322")
                            F.TextBox1.Text = ADI
                            F.Button1.PerformClick()
                            ' The new group is expected once in cari_g1, with a_bid equal to its
                            ' own a_id.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_id, a_bid FROM " & KUL.tfrm & "cari_g1 WHERE a_adi = @A", "@A", ADI)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(NULN(T, 0, "a_id"), NULN(T, 0, "a_bid"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Cari Grupları: a group with a subgroup is not deleted; once its subgroup is deleted, it is.</summary>
    <Fact>
    Public Sub Alt_grubu_olan_cari_grubu_silinmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ADI As String = Oturum.Kod("G")
                            Dim F As GALBEREX.Cari_Gruplari = Menuden_Ac(Of GALBEREX.Cari_Gruplari)("MenuItem322")
                            F.TextBox1.Text = ADI
                            F.Button1.PerformClick()
                            ' Sec makes the a_adi cell of the one row named ADI current; Single
                            ' throws if the grid holds none or several such rows, and ADI is
                            ' unique to this test.
                            Dim Sec = Sub(G As eyaz.XGrid) G.X_SetCurrentCell(Enumerable.Range(0, G.Rows.Count).Single(Function(i) G.X_NULA(i, "a_adi") = ADI), "a_adi")
                            Sec(F.DGV1)
                            F.TextBox2.Text = ADI
                            ' The same name typed in TextBox2 and saved with Button6 becomes a
                            ' subgroup row in cari_g2 for the group just selected.
                            F.Button6.PerformClick()
                            Dim Kalan = Function(Tablo As String) Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & Tablo & " WHERE a_adi = @A", "@A", ADI).Rows.Count
                            Assert.Equal(1, Kalan("cari_g2"))
                            ' Button2 on a group that has a subgroup must leave the group in
                            ' cari_g1 and show the refusal message.
                            F.Button2.PerformClick()
                            Assert.Equal(1, Kalan("cari_g1"))
                            Assert.Contains("Alt Kaydı Olan Bir Kayıt Silinemez.", Oturum.Mesajlar)
                            ' Once the subgroup is deleted through DGV2 and Button5, the group is
                            ' selected again in DGV1, and the same delete now removes it.
                            Sec(F.DGV2)
                            F.Button5.PerformClick()
                            Assert.Equal(0, Kalan("cari_g2"))
                            Sec(F.DGV1)
                            F.Button2.PerformClick()
                            Assert.Equal(0, Kalan("cari_g1"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Rapor_verisi_tablo_gorunumunde_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' A two-row table is handed to the report window as its data: C1 with
                            ' 120 and C2 with 80 in a_kalantop.
                            Dim VERI As New DataTable("VERI")
                            VERI.Columns.Add("cari_kod", GetType(String)) : VERI.Columns.Add("a_kalantop", GetType(Double))
                            VERI.Rows.Add("C1", 120.0) : VERI.Rows.Add("C2", 80.0)
                            ' The report window gets the table through R_VERI and is made an MDI
                            ' child of the main window, where the table view it opens is then
                            ' looked for.
                            Dim R As New GALBEREX.FR_Goster With {.R_TUR = "DATA", .R_DOSYA = "r_tahliste.frx", .R_VERI = VERI, .MdiParent = GALBEREX.genel.F_ANA}
                            R.Show()
                            ' B_TABLO opens the data as an FR_VeriTablo; its grid must hold both
                            ' rows, with 80 in the second.
                            R.B_TABLO.PerformClick()
                            Dim T As GALBEREX.FR_VeriTablo = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_VeriTablo)().Last()
                            Assert.Equal(2, T.XGrid1.RowCount)
                            Assert.Equal(80.0, T.XGrid1.X_NULD(1, "a_kalantop"))
                            T.Close() : R.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Tahsilat_listesi_carinin_odenmemis_borcunu_listeler_ve_rapora_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Cari_Ac()
                            ' the customer's credit note of 300 due ten days ago, and a debit note of 180 that pays part of it
                            For Each V As Object() In {New Object() {23, "C", 300}, New Object() {24, "G", 180}}
                                ' Each note's a_id is the highest id of its own type plus 100000.
                                ' Both a_tarih and a_vtarih are set ten days back, so the debt is
                                ' ten days overdue.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_cari_id, a_mebla, a_gc, a_yer, a_belgeno, a_tarih, a_vtarih) SELECT @TUR, COALESCE(MAX(a_id), 0) + 100000, @C, @M, @GC, N'CARI', N'T1', @T, @T FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR",
                                    "@TUR", V(0), "@C", Cari_Id(KOD), "@M", V(2), "@GC", V(1), "@T", Date.Today.AddDays(-10))
                            Next
                            Dim F As GALBEREX.rapor_tahliste = Menuden_Ac(Of GALBEREX.rapor_tahliste)("MenuItem186")
                            F.TextBox1.Text = KOD
                            ' Listing the customer gives one row: the 300 owed less the 180 paid
                            ' leaves 120 in a_kalantop, with 180 in a_odenetop.
                            F.Button1.PerformClick()
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            Assert.Equal(1, L.Rows.Count)
                            Assert.Equal(120.0, NULD(L, 0, "a_kalantop"))
                            Assert.Equal(180.0, NULD(L, 0, "a_odenetop"))
                            ' The report box offers six choices; the detailed one is chosen by the
                            ' text Sozlukde_Bul returns for L_LISAN rather than by a literal.
                            Assert.Equal(6, F.ComboBox5.Items.Count)
                            F.ComboBox5.Text = Sozlukde_Bul("Detaylı", L_LISAN)
                            ' Button3 sends the list to FR_Goster. Its R_VERI row for the customer
                            ' must carry the remaining 120 and a gecgun of 10, the days since the
                            ' due date ten days back.
                            F.Button3.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Dim Satir As DataRow = R.R_VERI.Rows.Cast(Of DataRow)().Single(Function(x) x("cari_kod").ToString = KOD)
                            Assert.Equal(120.0, CDbl(Satir("a_kalantop")))
                            Assert.Equal(10.0, CDbl(Satir("gecgun")))
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Two debts of one customer, due a year and a month apart in the past: the weekly report gives the customer one row holding
    ''' both, with their average overdue days; a purchase stored with no due date is listed in day mode.</summary>
    <Fact>
    Public Sub Tahsilat_listesi_haftalik_raporda_cariyi_tek_satirda_toplar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Cari_Ac()
                            ' V1 is a year before today and V2 a month before V1, so both debts
                            ' are overdue.
                            Dim V1 As Date = Date.Today.AddYears(-1), V2 As Date = V1.AddMonths(-1)
                            For Each V As Object() In {New Object() {300, V1}, New Object() {200, V2}}
                                ' Both rows take the highest type-23 id plus 100000, and the
                                ' second insert sees the first: with no earlier type-23 rows they
                                ' get 100000 and then 200000.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_cari_id, a_mebla, a_gc, a_yer, a_belgeno, a_tarih, a_vtarih) SELECT 23, COALESCE(MAX(a_id), 0) + 100000, @C, @M, N'C', N'CARI', N'T1', @T, @T FROM " & KUL.tper & "nakitgc WHERE a_tur = 23",
                                    "@C", Cari_Id(KOD), "@M", V(0), "@T", V(1))
                            Next
                            Dim F As GALBEREX.rapor_tahliste = Menuden_Ac(Of GALBEREX.rapor_tahliste)("MenuItem186")
                            F.TextBox1.Text = KOD
                            F.Button1.PerformClick()
                            F.ComboBox5.Text = Sozlukde_Bul("Haftalık", L_LISAN)
                            ' Weekly mode is chosen by its text and printed; Single then requires
                            ' the customer to come back as one row.
                            F.Button3.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Dim Satir As DataRow = R.R_VERI.Rows.Cast(Of DataRow)().Single(Function(x) x("a_kod").ToString = KOD)
                            ' The two debts add up to 500 overdue, and with nothing paid all 500
                            ' are still open.
                            Assert.Equal(500.0, CDbl(Satir("a_gectuttop")))
                            Assert.Equal(500.0, CDbl(Satir("a_geckalantop")))
                            ' a_gecgun is the mean of the two overdue day counts measured to
                            ' TTAR.TARIH: for 365 and 396 days it is (365 + 396) / 2 = 380.5.
                            Assert.Equal((DateDiff(DateInterval.Day, V1, CDate(TTAR.TARIH)) + DateDiff(DateInterval.Day, V2, CDate(TTAR.TARIH))) / 2, CDbl(Satir("a_gecgun")))
                            R.Close()
                            Dim KOD2 As String = Belge_Yardim.Cari_Ac()
                            ' A purchase header of 90, five days old, is written for a second
                            ' customer with no due date given; its a_tur and a_id are both -1.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhmas (a_tur, a_id, a_gc, a_ka, a_cari_id, a_bno, a_tarih, a_tuttop) VALUES (-1, -1, N'G', N'A', @C, N'T2', @T, 90)",
                                "@C", Cari_Id(KOD2), "@T", Date.Today.AddDays(-5))
                            F.TextBox1.Text = KOD2
                            F.Button1.PerformClick()
                            ' Listing the second customer with Button1 must show the whole 90 as
                            ' open in the grid.
                            Assert.Equal(90.0, NULD(CType(F.DGV1.DataSource, DataTable), 0, "a_kalantop"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Grafik_raporunda_bul_stoklari_depo_miktarlariyla_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim SID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
                            ' The card's a_tur is set to XL_MALZEME, and 7 units are then written
                            ' for it in depot 1 of stokdeg.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_tur = @TUR WHERE a_id = @ID", "@TUR", XL_MALZEME, "@ID", SID)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_kalan) VALUES (@ID, 1, 7)", "@ID", SID)
                            Dim F As GALBEREX.Rapor_Grafik = Menuden_Ac(Of GALBEREX.Rapor_Grafik)("MenuItem364")
                            F.TabControl1.SelectedTab = F.TabPage11
                            ' The search runs from TabPage11 with SimpleButton6 and fills DGV1.
                            F.SimpleButton6.PerformClick()
                            Dim DT As DataTable = CType(F.DGV1.DataSource, DataTable)
                            Dim Satir As DataRow = DT.Rows.Cast(Of DataRow)().Single(Function(r) r("a_kod").ToString = KOD)
                            ' Depot columns have names starting with depo, and the one wanted has
                            ' a grid caption starting with "1 "; the space keeps depots 10 or 11
                            ' from matching, and Single requires exactly one such column.
                            Dim Depo As DataColumn = DT.Columns.Cast(Of DataColumn)().Single(Function(c) c.ColumnName.StartsWith("depo") AndAlso F.DGV1.GridView1.Columns(c.ColumnName).Caption.StartsWith("1 "))
                            Assert.Equal(7.0, CDbl(Satir(Depo)))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A customer's notes show once when the customer is chosen on a sales invoice, not again when the box is left unchanged.</summary>
    <Fact>
    Public Sub Belgede_cari_secilince_notlari_bir_kez_gosterilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Cari_Ac()
                            ' The note is written straight into the card's a_ack column.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_ack = N'Vadesi geçmiş borcu var' WHERE a_kod = @KOD", "@KOD", KOD)
                            Dim Gosterilen As New List(Of String)
                            Dim F As GALBEREX.FATURA_SAT = Menuden_Ac(Of GALBEREX.FATURA_SAT)("MenuItem17")
                            F.TextBox19.Text = KOD
                            ' The handler given to Acilinca records the note a Cari_Ack window
                            ' shows and closes that window with B_CIK, so the test does not wait
                            ' on it.
                            Arayuz.Acilinca(Of GALBEREX.Cari_Ack)(Sub(N)
                                                                      Gosterilen.Add(N.TextBox1.Text)
                                                                      N.B_CIK.PerformClick()
                                                                  End Sub)
                            ' The box is left twice with the same code; only the first time may
                            ' show the note, so exactly one note text is expected.
                            Olay_Yardim.Birak(F.TextBox19)
                            Olay_Yardim.Birak(F.TextBox19)
                            Assert.Equal({"Vadesi geçmiş borcu var"}, Gosterilen.ToArray)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Hizli_alis_irsaliyesinde_ek_not_kaydedilmemis_belgeye_girilemez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As GALBEREX.IRSALIYE_ALISB = Menuden_Ac(Of GALBEREX.IRSALIYE_ALISB)("MenuItem256")
                            ' Button20 on the freshly opened, unsaved receipt must refuse with the
                            ' message asking for the document to be saved first.
                            F.Button20.PerformClick()
                            Assert.Contains("Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", Oturum.Mesajlar)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Musteri_gorusmeleri_bugunku_gorusmeyi_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Cari_Ac()
                            ' The call note is dated now so that today's listing includes it; a_id
                            ' is a fixed 1, so the row is found afterwards by its unique text.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "cari_telgor (a_id, a_cari_id, a_kul_id, a_not, a_tarih) VALUES (1, @C, 1, @NOT, @T)",
                                "@C", Cari_Id(KOD), "@NOT", "Fiyat soruldu " & KOD, "@T", Date.Now)
                            Dim F As GALBEREX.rapor_cari_gorusme = Menuden_Ac(Of GALBEREX.rapor_cari_gorusme)("MenuItem360")
                            F.Button2.PerformClick()
                            Dim DT As DataTable = CType(F.XGrid2.DataSource, DataTable)
                            ' Button2 fills XGrid2, and the note text must appear exactly once in
                            ' its NOTU column.
                            Assert.Equal(1, DT.Rows.Cast(Of DataRow)().Count(Function(r) r("NOTU").ToString = "Fiyat soruldu " & KOD))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Banka_kredi_raporu_kredinin_bilgilerini_rapora_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "banka", "@KOD", KOD)
                            Dim BID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
                            ' The credit row reuses the new bank's id as both a_id and a_bid, with
                            ' a credit amount of 12000.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "bnk_kredimas (a_id, a_bid, a_tarih, a_kreditutari) VALUES (@ID, @B, @T, 12000)", "@ID", BID, "@B", BID, "@T", Date.Today)
                            Dim F As GALBEREX.rapor_bankaKrd = Menuden_Ac(Of GALBEREX.rapor_bankaKrd)("MenuItem339")
                            ' BTN_Yazdir opens FR_Goster, whose R_VERI row for the bank code must
                            ' carry the 12000.
                            F.BTN_Yazdir.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Dim Satir As DataRow = R.R_VERI.Rows.Cast(Of DataRow)().Single(Function(x) x("a_kod").ToString = KOD)
                            Assert.Equal(12000.0, CDbl(Satir("a_kreditutari")))
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Stok_boyut_tanimi_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AD As String = Oturum.Kod("Boy")
                            Dim F As GALBEREX.Stokboyoz = Menuden_Ac(Of GALBEREX.Stokboyoz)("MenuItem321")
                            F.TextBox1.Text = AD
                            ' Button1 saves the size definition, after which exactly one stokboyut
                            ' row with that name must exist.
                            F.Button1.PerformClick()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stokboyut WHERE a_adi = @AD", "@AD", AD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Siparis_sorgulama_stogun_acik_alinan_siparisini_kalaniyla_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim SKOD As String = Belge_Yardim.Stok_Ac(18, 10), CKOD As String = Belge_Yardim.Cari_Ac()
                            Dim SID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", SKOD), 0, "a_id"))
                            ' An order line of type 33 for 5 units with 2 closed leaves 3 open,
                            ' which the kalan column must show.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_stok_id, a_cari_id, a_mik, a_kapamik, a_tarih) VALUES (33, -1, 1, @S, @C, 5, 2, @T)",
                                "@S", SID, "@C", Cari_Id(CKOD), "@T", Date.Today)
                            Dim F As GALBEREX.SIPARIS_BUL = Menuden_Ac(Of GALBEREX.SIPARIS_BUL)("MenuItem352")
                            F.HL_LISTE3.T_Kod.Text = SKOD
                            Olay_Yardim.Birak(F.HL_LISTE3.T_Kod)
                            ' With the stock picked in HL_LISTE3, Button2 must put the customer's
                            ' order into DG2 and leave DG1 empty.
                            F.Button2.PerformClick()
                            Dim DT As DataTable = CType(F.DG2.DataSource, DataTable)
                            Assert.Equal(1, DT.Rows.Count)
                            Assert.Equal(CKOD, DT.Rows(0)("ckod").ToString)
                            Assert.Equal(3.0, CDbl(DT.Rows(0)("kalan")))
                            Assert.Equal(0, CType(F.DG1.DataSource, DataTable).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Puan_raporu_carinin_kalan_puanini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Cari_Ac()
                            ' A points row dated today with a_kpuan 50 and a_hpuan 20: the
                            ' report's Gpuan for the customer must be 30, the first less the
                            ' second.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "puancari (a_cid, a_kpuan, a_hpuan, a_fattar) VALUES (@C, 50, 20, @T)", "@C", Cari_Id(KOD), "@T", Date.Today)
                            Dim F As GALBEREX.rapor_puan = Menuden_Ac(Of GALBEREX.rapor_puan)("MenuItem308")
                            ' The report is chosen by its name, and both date bounds are set to
                            ' TTAR.TARIH before Button1 prints it.
                            F.C_RAPORLAR.Text = "Cari Puan Durumu"
                            F.ALTAR1.TextBox1.Text = TTAR.TARIH
                            F.ALTAR2.TextBox1.Text = TTAR.TARIH
                            F.Button1.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            ' The row is found by the name the test expects the new card to have,
                            ' Test Cari followed by its code.
                            Dim Satir As DataRow = R.R_VERI.Rows.Cast(Of DataRow)().Single(Function(x) x("a_adi").ToString = "Test Cari " & KOD)
                            Assert.Equal(30.0, CDbl(Satir("Gpuan")))
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Toplu_cari_hareket_sorgusu_carinin_aldigi_stogu_miktariyla_bulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim SKOD As String = Belge_Yardim.Stok_Ac(18, 10), CKOD As String = Belge_Yardim.Cari_Ac()
                            Dim SID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", SKOD), 0, "a_id"))
                            ' A type-10 movement of 4 units in depot 1, dated today, ties the new
                            ' stock to the new customer.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhdet (a_tur, a_id, a_sira, a_stok_id, a_cari_id, a_ambar_id, a_mik, a_tarih) VALUES (10, -1, 1, @S, @C, 1, 4, @T)",
                                "@S", SID, "@C", Cari_Id(CKOD), "@T", Date.Today)
                            Dim F As GALBEREX.Rapor_Cari_Stok = Menuden_Ac(Of GALBEREX.Rapor_Cari_Stok)("MenuItem350")
                            F.TabControl1.SelectedTab = F.TabPage2
                            F.HL_LISTE1.T_Kod.Text = CKOD
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            ' The customer search on TabPage2 runs with SimpleButton1 and must
                            ' list just this stock, with 4 in Miktar.
                            F.SimpleButton1.PerformClick()
                            Dim DT As DataTable = CType(F.XGrid2.DataSource, DataTable)
                            Assert.Equal(1, DT.Rows.Count)
                            Assert.Equal(SKOD, DT.Rows(0)("a_kod").ToString)
                            Assert.Equal(4.0, CDbl(DT.Rows(0)("Miktar")))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Otomatik sipariş (Rapor_Cari_Stok): a customer whose selected stocks are all unknown gets no order after a customer that got one.</summary>
    <Fact>
    Public Sub Otomatik_sipariste_satirsiz_cariye_siparis_acilmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim SKOD As String = Belge_Yardim.Stok_Ac(18, 10), C1 As String = Belge_Yardim.Cari_Ac(), C2 As String = Belge_Yardim.Cari_Ac()
                            Dim F As GALBEREX.Rapor_Cari_Stok = Menuden_Ac(Of GALBEREX.Rapor_Cari_Stok)("MenuItem350")
                            ' XGrid4 is given its own table of customer/stock pairs; the second
                            ' pair names a stock code that no card has.
                            Dim T As New DataTable
                            T.Columns.Add("CKod", GetType(String)) : T.Columns.Add("SKod", GetType(String))
                            T.Rows.Add(C1, SKOD) : T.Rows.Add(C2, "YOK" & SKOD)
                            F.XGrid4.DataSource = T
                            ' Both rows are selected, so SimpleButton8 handles the customer with a
                            ' real stock and then the one without.
                            F.XGrid4.Rows(0).Selected = True : F.XGrid4.Rows(1).Selected = True
                            F.SimpleButton8.PerformClick()
                            F.Close()
                            ' The first customer must get one type-33 order, and the second, whose
                            ' only stock is unknown, must get none.
                            Dim SQL As String = "SELECT a_id FROM " & KUL.tper & "sipmas WHERE a_tur = 33 AND a_cari_id = @C"
                            Assert.Equal(1, Oturum.Tablo(SQL, "@C", Cari_Id(C1)).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo(SQL, "@C", Cari_Id(C2)).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Departman_personeli_secilen_departmanin_personelini_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            ' The next ids for department and personnel come from MAX(a_id) + 1,
                            ' which is 1 on an empty table; dep_per then links the two.
                            Dim DID As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tfrm & "departman"), 0, "N"))
                            Dim PID As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tfrm & "personel"), 0, "N"))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "departman (a_id, a_adi, a_subeid) VALUES (@ID, @AD, 1)", "@ID", DID, "@AD", "Departman " & KOD)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi) VALUES (@ID, @KOD, @KOD)", "@ID", PID, "@KOD", KOD)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "dep_per (a_depid, a_perid) VALUES (@D, @P)", "@D", DID, "@P", PID)
                            Dim F As GALBEREX.Depar_Personel = Menuden_Ac(Of GALBEREX.Depar_Personel)("MenuItem270")
                            ' ComboBox1 takes 1, the a_subeid the department was written with,
                            ' before ComboBox2 takes the department; the grid is read without any
                            ' button being pressed.
                            F.ComboBox1.SelectedValue = 1
                            F.ComboBox2.SelectedValue = CInt(DID)
                            Dim DT As DataTable = CType(F.DGV1.DataSource, DataTable)
                            ' Comparing whole arrays means the new department must list this one
                            ' person and nobody else.
                            Assert.Equal({KOD}, DT.Rows.Cast(Of DataRow)().Select(Function(r) r("a_kod").ToString).ToArray)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Calisma_suresi_plani_personel_icin_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("V")
                            Dim PID As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tfrm & "personel"), 0, "N"))
                            ' The personnel is written with a_statu Aktif, and PersonelComb then
                            ' selects it by its id.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) VALUES (@ID, @KOD, @KOD, N'Aktif')", "@ID", PID, "@KOD", KOD)
                            Dim F As GALBEREX.PuantajVardiya = Menuden_Ac(Of GALBEREX.PuantajVardiya)("MenuItem268")
                            F.B_EKLE.PerformClick()
                            F.TmKod.Metin.Text = KOD
                            F.TmAdi.Metin.Text = "Plan " & KOD
                            F.PersonelComb.SelectedValue = CInt(PID)
                            ' B_EKLE starts a new plan, and btnBaslikKaydet saves its header,
                            ' which must carry the chosen personnel id.
                            F.btnBaslikKaydet.PerformClick()
                            Dim DT As DataTable = Oturum.Tablo("SELECT a_personelid FROM " & KUL.tfrm & "personelvardiyamas WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(PID, CLng(NULN(DT, 0, "a_personelid")))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Calisma_suresi_plani_aktif_personel_yokken_acilir_ve_firma_geneli_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' a firm with no active personnel: the rows of other tests are set aside for this test
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "personel SET a_statu = N'Bekle' WHERE a_statu = N'Aktif'")
                            Try
                                Dim KOD As String = Oturum.Kod("V")
                                Dim F As GALBEREX.PuantajVardiya = Menuden_Ac(Of GALBEREX.PuantajVardiya)("MenuItem268")
                                ' With no active personnel in the firm, the type box must open at
                                ' index 0.
                                Assert.Equal(0, F.turSecComb.SelectedIndex)
                                F.B_EKLE.PerformClick()
                                F.TmKod.Metin.Text = KOD
                                F.TmAdi.Metin.Text = "Plan " & KOD
                                ' Index 2 saves the plan with neither a personnel nor a group, so
                                ' both ids must come back null.
                                F.turSecComb.SelectedIndex = 2
                                F.btnBaslikKaydet.PerformClick()
                                Dim DT As DataTable = Oturum.Tablo("SELECT a_personelid, a_grupid FROM " & KUL.tfrm & "personelvardiyamas WHERE a_kod = @KOD", "@KOD", KOD)
                                Assert.Equal(1, DT.Rows.Count)
                                Assert.True(IsDBNull(DT.Rows(0)("a_personelid")) AndAlso IsDBNull(DT.Rows(0)("a_grupid")))
                                F.Close()
                            Finally
                                ' The Finally puts every row set to Bekle back to Aktif even when
                                ' an assertion fails, so later tests see their personnel again.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "personel SET a_statu = N'Aktif' WHERE a_statu = N'Bekle'")
                            End Try
                        End Sub)
    End Sub

    <Fact>
    Public Sub Hizmetler_dizayn_programini_oturumun_degerleriyle_baslatir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' the program runs in its own folder: ccon.ini is written there and the outside programs lie there
                            Dim Klasor As String = Environment.CurrentDirectory
                            ' The old directory is restored in Finally whatever happens inside the
                            ' Try.
                            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
                            Try
                                ' A hizmet.txt left by an earlier run is removed first;
                                ' File.Delete does nothing when the file is absent.
                                IO.File.Delete("hizmet.txt")
                                Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                                A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem247").PerformClick()
                                Dim Satirlar As String() = {}
                                Dim Son As Date = Date.Now.AddSeconds(60)
                                ' Polls every 200 ms for up to 60 seconds until the file has 11
                                ' lines; an IOException while the file is still being written is
                                ' ignored, and the read is retried.
                                Do While Satirlar.Length < 11 AndAlso Date.Now < Son
                                    Threading.Thread.Sleep(200)
                                    Try
                                        If IO.File.Exists("hizmet.txt") Then Satirlar = IO.File.ReadAllLines("hizmet.txt")
                                    Catch ex As IO.IOException
                                    End Try
                                Loop
                                Assert.Equal(11, Satirlar.Length)
                                ' The second line is a process id, and that process is ended
                                ' before the check so it does not outlive the test.
                                Process.GetProcessById(CInt(Satirlar(1))).Kill()
                                ' The lines other than index 1 must match in order: the program
                                ' name, SQL_TUR, the user code, the firm and both table prefixes,
                                ' three zeros, and the ccon.ini line holding B_SQL with its double
                                ' quotes turned into single ones.
                                Assert.Equal({"DIZAYN.exe", SQL_TUR, KUL.KOD, KUL.FIRMA, KUL.tfrm, KUL.tper, "0", "0", "0", "ccon.ini: " & B_SQL.Replace("""", "'")}, Satirlar.Where(Function(x, i) i <> 1))
                            Finally
                                Environment.CurrentDirectory = Klasor
                            End Try
                        End Sub)
    End Sub

    <Fact>
    Public Sub Hesap_plani_karti_hesabin_seviyesini_kodundan_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("H") & ".01.001.01"
                            Dim F As GALBEREX.HPLAN = Menuden_Ac(Of GALBEREX.HPLAN)("MenuItem87")
                            F.TextBox1.Text = KOD : F.TextBox2.Text = "Detay " & KOD
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_seviye FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(3, CInt(NULN(T, 0, "a_seviye")))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Calisma_suresi_planinin_gunu_tatil_yapilip_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("V")
                            Dim F As GALBEREX.PuantajVardiya = Menuden_Ac(Of GALBEREX.PuantajVardiya)("MenuItem268")
                            F.B_EKLE.PerformClick()
                            F.TmKod.Metin.Text = KOD
                            F.TmAdi.Metin.Text = "Plan " & KOD
                            F.turSecComb.SelectedIndex = 2
                            F.btnBaslikKaydet.PerformClick()
                            Dim Gun As Date = Date.Today.AddHours(8)
                            ' Row 0 of the day grid gets 08:00 to 17:00 today and is marked as a
                            ' holiday before B_KAYIT saves the plan.
                            F.tarihGrid.GridView1.SetRowCellValue(0, "a_bassaat", Gun)
                            F.tarihGrid.GridView1.SetRowCellValue(0, "a_bitsaat", Gun.AddHours(9))
                            F.tarihGrid.GridView1.SetRowCellValue(0, "a_tatil", True)
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' The detail row is found through its plan's code; a_tatil must come
                            ' back as 1 and the overtime factor a_mesaikatsayi as 1.
                            Dim DT As DataTable = Oturum.Tablo("SELECT D.a_tatil, D.a_mesaikatsayi FROM " & KUL.tfrm & "personelvardiyadet D INNER JOIN " & KUL.tfrm & "personelvardiyamas M ON M.a_id = D.a_vardiyaid WHERE M.a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(1.0, NULD(DT, 0, "a_tatil"))
                            Assert.Equal(1.0, NULD(DT, 0, "a_mesaikatsayi"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Pdks_tanimlari_cihazin_kullanici_adiyla_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As GALBEREX.PDKStanim = Menuden_Ac(Of GALBEREX.PDKStanim)("MenuItem269")
                            F.TmDataSource.Metin.Text = "127.0.0.1" : F.TmCatalog.Metin.Text = "pdks"
                            F.TmUserID.Metin.Text = "u" : F.TmPassword.Metin.Text = "p"
                            ' The device connection settings typed into the Metin boxes are saved
                            ' with btnKaydetPpdks.
                            F.btnKaydetPpdks.PerformClick()
                            F.Close()
                            ' The whole perkonpdks table is expected to hold a single row, with u
                            ' as its user id.
                            Dim DT As DataTable = Oturum.Tablo("SELECT a_userid FROM " & KUL.tfrm & "perkonpdks")
                            Assert.Equal(1, DT.Rows.Count)
                            Assert.Equal("u", NULA(DT, 0, "a_userid"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Pdks_giris_cikis_bul_girisi_olmayan_gunu_kirmiziyla_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("D")
                            Dim PID As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & KUL.tfrm & "personel"), 0, "N"))
                            ' The personnel is Aktif and has the code as its a_pdks value, and no
                            ' punch in or out is written for it.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu, a_pdks) VALUES (@ID, @KOD, @KOD, N'Aktif', @KOD)", "@ID", PID, "@KOD", KOD)
                            Dim F As GALBEREX.PDKS_IO = Menuden_Ac(Of GALBEREX.PDKS_IO)("MenuItem246")
                            ' The personnel id goes into the lookup box's Tag, not its text,
                            ' before Button2 searches.
                            F.HL_LISTE1.T_Kod.Tag = PID
                            F.Button2.PerformClick()
                            F.TabControl1.SelectedTab = F.TabPage5
                            ' DoEvents lets pending window messages run after the tab switch,
                            ' before the grid's cells are read.
                            Application.DoEvents()
                            ' the day's row is styled as the grid formats its cell: no punch in or out paints it red
                            Dim Renk As System.Drawing.Color
                            ' Reading FormattedValue raises CellFormatting for that cell, and the
                            ' handler keeps the back colour the grid's formatting chose.
                            AddHandler F.DGV1.GridControl1.Izgara.CellFormatting, Sub(s, e) Renk = e.CellStyle.BackColor
                            Assert.NotNull(F.DGV1.GridControl1.Izgara.Rows(0).Cells(0).FormattedValue)
                            Assert.Equal(System.Drawing.Color.Red, Renk)
                            F.Close()
                        End Sub)
    End Sub
End Class
