' Drives the shift-plan, attendance, bonus-report and PDKS import windows through their controls
' and checks the rows they leave with SQL on the KUL.tfrm and KUL.tper tables. Each test runs in
' Arayuz.Calistir after Oturum.Ac. Data a window needs, such as active personnel, stock groups and
' sales rows, is inserted directly with MAX+1 ids and keyed by the code from Oturum.Kod. A window
' opened by another is handled either by an Arayuz.Acilinca handler registered before the click
' that opens it, or by finding it afterwards among the main window's MDI children.
Imports eyaz.eyazdll4

''' <summary>The attendance windows of the personnel: shift plans (PuantajVardiya), the attendance list (p_puantaj) and the sales bonus report (R_PersonelPrim).</summary>
Public Class Puantaj_Testleri

    ''' <summary>A new plan for the whole firm makes a row for each day; Sunday marked a holiday (a day with no times) is saved by Kaydet; Sil on the list deletes the plan and its days.</summary>
    <Fact>
    Public Sub Vardiya_plani_gunleri_olusur_tatil_gunu_saatsiz_kaydedilir_ve_gunleriyle_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("V")
                            Dim F As GALBEREX.PuantajVardiya = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PuantajVardiya)("MenuItem268")
                            F.B_EKLE.PerformClick()
                            F.TmKod.Metin.Text = KOD
                            F.TmAdi.Metin.Text = "Vardiya " & KOD
                            ' The same scope index is used in both plan tests before the dates are
                            ' set.
                            F.turSecComb.SelectedIndex = 2
                            ' Monday 7 to Sunday 13 December 2026
                            F.TbTarih1.Deger_Ata("07.12.2026")
                            F.TbTarih2.Deger_Ata("13.12.2026")
                            ' Saving the header builds one row per day of the span, so seven days
                            ' give 7 rows.
                            F.btnBaslikKaydet.PerformClick()
                            Assert.Equal(7, F.tarihGrid.GridView1.RowCount)
                            ' The span starts on a Monday, so index 6 is the Sunday, the only day
                            ' the query below expects with a_tatil = 1.
                            F.topluGunSec.SelectedIndex = 6
                            F.btnTatilEkle.PerformClick()
                            F.B_KAYIT.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT D.a_tarih, D.a_tatil FROM " & KUL.tfrm & "personelvardiyadet AS D INNER JOIN " & KUL.tfrm & "personelvardiyamas AS M ON M.a_id = D.a_vardiyaid WHERE M.a_kod = @KOD AND D.a_tatil = 1", "@KOD", KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(New Date(2026, 12, 13), CDate(T.Rows(0)("a_tarih")))
                            ' Sil on the list takes the plan away with its days
                            F.B_CIK2.PerformClick()
                            ' The list is searched by the plan's code, so row 0 is this plan. Its
                            ' id is read before Sil because the row is gone afterwards.
                            F.ComboBox1.SelectedIndex = 0 : F.ComboBox4.SelectedIndex = 1 : F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.DGV1.X_Secili_Satir = 0
                            Dim VID As Long = CLng(F.DGV1.X_NULN(0, "a_id"))
                            F.B_SIL.PerformClick()
                            ' Both the plan's header and all its day rows must be gone.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "personelvardiyamas WHERE a_id = @V", "@V", VID).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "personelvardiyadet WHERE a_vardiyaid = @V", "@V", VID).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A plan's first day given its shift times, spread to the days below (Değeri Yay on each time column) and saved by Kaydet, gives every day those times.</summary>
    <Fact>
    Public Sub Vardiya_saatleri_alt_gunlere_yayilir_ve_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("V")
                            Dim F As GALBEREX.PuantajVardiya = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PuantajVardiya)("MenuItem268")
                            F.B_EKLE.PerformClick()
                            F.TmKod.Metin.Text = KOD
                            F.TmAdi.Metin.Text = "Vardiya " & KOD
                            F.turSecComb.SelectedIndex = 2
                            F.TbTarih1.Deger_Ata("07.12.2026")
                            F.TbTarih2.Deger_Ata("09.12.2026")
                            F.btnBaslikKaydet.PerformClick()
                            ' Row 0 is focused so that Değeri Yay copies from the first day's
                            ' values.
                            F.tarihGrid.GridView1.FocusedRowHandle = 0
                            F.tarihGrid.GridView1.SetRowCellValue(0, "a_bassaat", New Date(2026, 12, 7, 8, 0, 0))
                            F.tarihGrid.GridView1.SetRowCellValue(0, "a_bitsaat", New Date(2026, 12, 7, 17, 30, 0))
                            ' One spread command per time column: the first for the start time,
                            ' the second for the end time.
                            F.DeğeriYayToolStripMenuItem.PerformClick()
                            F.DeğeriYayToolStripMenuItem1.PerformClick()
                            F.B_KAYIT.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT D.a_bassaat, D.a_bitsaat FROM " & KUL.tfrm & "personelvardiyadet AS D INNER JOIN " & KUL.tfrm & "personelvardiyamas AS M ON M.a_id = D.a_vardiyaid WHERE M.a_kod = @KOD", "@KOD", KOD)
                            ' Three days in the span give three rows, and each row must hold
                            ' 08:00-17:30. Only hours and minutes are compared, so the date part
                            ' of the stored times does not matter.
                            Assert.Equal(3, T.Rows.Count)
                            For Each R As DataRow In T.Rows
                                Assert.Equal("08:00-17:30", CDate(R("a_bassaat")).ToString("HH:mm") & "-" & CDate(R("a_bitsaat")).ToString("HH:mm"))
                            Next
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>The attendance list (Puantaj) gives each active person 26 normal and 4 holiday days.</summary>
    <Fact>
    Public Sub Puantaj_aktif_personeli_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            ' The person is inserted directly as active; Button2 then lists the
                            ' attendance.
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", KOD, "@S", XL_Aktif)
                            Dim F As GALBEREX.p_puantaj = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.p_puantaj)("MenuItem183")
                            F.Button2.PerformClick()
                            Dim R As DataRow = CType(F.DG2.DataSource, DataTable).Select("skod = '" & KOD & "'").Single()
                            ' The listed person must get 26 normal and 4 holiday days.
                            Assert.Equal(26.0, CDbl(R("sc_normal")))
                            Assert.Equal(4.0, CDbl(R("sc_tatil")))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>The bonus report (Prim, from the personnel card) takes the person's percentage of a stock group's sales less its returns.</summary>
    <Fact>
    Public Sub Prim_raporu_grup_satisinin_yuzdesini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P"), STK As String = Belge_Yardim.Stok_Ac(20, 10)
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", KOD, "@S", XL_Aktif)
                            ' The person's id is read back; it selects the person in the report
                            ' and names the report's percentage column.
                            Dim PID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
                            Dim GID As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS y FROM " & KUL.tfrm & "stoktur"), 0, "y"))
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "stoktur (a_id, a_adi) VALUES (@G, @KOD)", "@G", GID, "@KOD", KOD)
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "stoktur1 (a_id, a_gid, a_adi) VALUES (1, @G, @ALT)", "@G", GID, "@ALT", KOD & "A")
                            ' The stock is tied to the group and subgroup by their names, not
                            ' their ids; the person gets 5 percent on that group and subgroup 1.
                            Oturum.Tablo("UPDATE " & KUL.tfrm & "stok SET a_grup1 = @KOD, a_grup2 = @ALT WHERE a_kod = @S", "@KOD", KOD, "@ALT", KOD & "A", "@S", STK)
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel_stokgrup (a_personel_id, a_grup_id, a_grup1_id, a_yuzde) VALUES (@P, @G, 1, 5)", "@P", PID, "@G", GID)
                            ' a retail sale of 1000 and its return of 150 today
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "stkhdet (a_tur, a_id, a_stok_id, a_ambar_id, a_tarih, a_tutar) SELECT T.a_tur, -1, S.a_id, (SELECT MIN(a_id) FROM " & KUL.tfrm & "ambar), @T, T.a_tutar FROM " & KUL.tfrm & "stok AS S, (SELECT 10 AS a_tur, 1000 AS a_tutar UNION ALL SELECT 12, 150) AS T WHERE S.a_kod = @S", "@T", Date.Today, "@S", STK)
                            Dim K As New GALBEREX.PERSONEL
                            K.Show()
                            K.TabControl1.SelectedTab = K.TabPage7
                            ' SimpleButton10 opens the report as an MDI child of the main window.
                            ' The card can be closed, and the report is taken as the last
                            ' R_PersonelPrim among the main window's children.
                            K.SimpleButton10.PerformClick()
                            K.Close()
                            Dim F As GALBEREX.R_PersonelPrim = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.R_PersonelPrim)().Last()
                            ' The person choice is cleared and only this person is selected, so
                            ' the report has a single Per_ column to check.
                            F.CbMs_Personel.X_Temizle()
                            F.CbMs_Personel.X_Sec(PID)
                            F.Button1.PerformClick()
                            Dim R As DataRow = CType(F.XGrid1.DataSource, DataTable).Select("a_grup1 = '" & KOD & "'").Single()
                            ' The base is the sale less the return, 1000 - 150 = 850, and 5
                            ' percent of 850 gives 42.5 in the column Per_ plus the person's id;
                            ' both are compared to 2 decimals.
                            Assert.Equal(850.0, CDbl(R("Matrah")), 2)
                            Assert.Equal(42.5, CDbl(R("Per_" & PID)), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Dışarıdan veri (PDKS_VERI, from PDKS Giriş Çıkış): the rows read from a sheet are saved by Aktar as the card's entry and exit punches (AKTARIM), which the attendance queries read.</summary>
    <Fact>
    Public Sub Pdks_disaridan_veri_giris_cikis_saatleri_aktarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("D")
                            Dim F As GALBEREX.PDKS_IO = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PDKS_IO)("MenuItem246")
                            ' The handler is registered before SimpleButton1 opens PDKS_VERI, and
                            ' it replaces the read sheet with a table built here.
                            Arayuz.Acilinca(Of GALBEREX.PDKS_VERI)(Sub(V)
                                                                       Dim X_TABLO As New DataTable
                                                                       For Each Ad As String In {"a_kod", "a_adi", "a_girsaat", "a_ciksaat"}
                                                                           X_TABLO.Columns.Add(Ad, GetType(String))
                                                                       Next
                                                                       X_TABLO.Columns.Add("a_id", GetType(Integer))
                                                                       X_TABLO.Columns.Add("a_tarih", GetType(Date))
                                                                       ' The first day has an entry and an exit. The second
                                                                       ' has only an entry, with a one-digit hour and an
                                                                       ' empty exit.
                                                                       X_TABLO.Rows.Add(KOD, KOD, "08:30", "17:15", 1, New Date(2026, 12, 7))
                                                                       X_TABLO.Rows.Add(KOD, KOD, "8:30", "", 1, New Date(2026, 12, 8))
                                                                       V.DG1.DataSource = X_TABLO
                                                                       ' Both buttons are clicked, in this order, inside
                                                                       ' the handler while the window is open.
                                                                       V.BFis_Kaydet.PerformClick()
                                                                       V.Button6.PerformClick()
                                                                   End Sub)
                            F.SimpleButton1.PerformClick()
                            Application.DoEvents()
                            F.Close()
                            ' The imported punches are read for the code, ordered by time. Three
                            ' rows are expected: two from the first day and one from the second,
                            ' so the empty exit adds none.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_tarih, a_xsaat, a_xdakika FROM " & KUL.tfrm & "eyaz_gircik WHERE a_ip = N'AKTARIM' AND a_user = @KOD ORDER BY a_saat", "@KOD", KOD)
                            Assert.Equal(3, T.Rows.Count)
                            Assert.Equal(New Date(2026, 12, 7), CDate(T.Rows(0)("a_tarih")))
                            ' "08:30" is stored as hour 8, minute 30, and "17:15" as hour 17,
                            ' minute 15.
                            Assert.Equal({8.0, 30.0, 17.0, 15.0}, {NULD(T, 0, "a_xsaat"), NULD(T, 0, "a_xdakika"), NULD(T, 1, "a_xsaat"), NULD(T, 1, "a_xdakika")})
                            ' a one-digit hour, which the check accepts, keeps its own minute
                            Assert.Equal({8.0, 30.0}, {NULD(T, 2, "a_xsaat"), NULD(T, 2, "a_xdakika")})
                        End Sub)
    End Sub
End Class
