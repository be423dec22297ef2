' Drives the personnel windows as a user would, by setting their controls and clicking their
' buttons, then checks the tables behind them with SQL built on the KUL.tfrm and KUL.tper
' prefixes. Each test runs inside Arayuz.Calistir, calls Oturum.Ac before anything else, and keys
' every row it inserts or looks up by the code from Oturum.Kod, so its queries pick out its own
' rows. Maas_Ode and Yeni_Kart are the shared setup paths. Maas_Ode pays a wage through Personel
' Ödemeleri and hands back the open window. Yeni_Kart saves and reloads a card so the tab tests
' start from a found record with its id in K_ID.
Imports eyaz.eyazdll4

''' <summary>The personnel card (PERSONEL): a new card saved by Kaydet is found again by its code through Bul.</summary>
Public Class PERSONEL_Testleri

    ''' <summary>Personel Ödemeleri from the main menu: Ekle lists the personnel; the person KOD is paid a wage (31) of Tutar by OdeTur (1 cash box, 2 bank) from the cash box or bank coded KOD.</summary>
    Private Shared Function Maas_Ode(ByVal KOD As String, ByVal Tutar As Double, ByVal OdeTur As Integer) As GALBEREX.PERSONEL_ISLEM
        ' The window is opened through its main-menu item, as a user would open it, and Button3 is
        ' the Ekle that fills DGV1 with the personnel.
        Dim P As GALBEREX.PERSONEL_ISLEM = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PERSONEL_ISLEM)("MenuItem103")
        P.Button3.PerformClick()
        Dim DT As DataTable = CType(P.DGV1.DataSource, DataTable)
        ' Select returns an array of rows rather than a live view, so rows can be removed from DT
        ' while looping. Removing every other person leaves the person KOD as row 0, the row the
        ' cells below are written to; if KOD is not listed, there is no row 0.
        For Each R As DataRow In DT.Select("a_per_kod <> '" & KOD & "'")
            DT.Rows.Remove(R)
        Next
        ' Row 0 gets the wage type, the amount, the payment kind and the box or bank code. The
        ' code is KOD itself because the callers create their cash box or bank under the person's
        ' own code.
        Belge_Yardim.Hucre_Yaz(P.DGV1, 0, "a_tur", 31)
        Belge_Yardim.Hucre_Yaz(P.DGV1, 0, "a_tutar", Tutar)
        Belge_Yardim.Hucre_Yaz(P.DGV1, 0, "a_ode_tur", OdeTur)
        Belge_Yardim.Hucre_Yaz(P.DGV1, 0, "a_kb_kod", KOD)
        ' B_EKLE saves the slip. P is returned still open because callers read the new slip's id
        ' from P.KKON.Tag and go on to the list through B_CIKIS.
        P.B_EKLE.PerformClick()
        Return P
    End Function

    <Fact>
    Public Sub Kart_kaydedilir_ve_koduyla_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As New GALBEREX.PERSONEL
                            F.Show()
                            F.TextBox1.Text = KOD
                            ' Bul on a code not yet used must leave the form in new-record mode,
                            ' which shows the code is free before the card is filled.
                            F.B_BUL.PerformClick()
                            Assert.Equal(X_YENI_KAYIT, F.KKON.Text)
                            F.TextBox2.Text = "Personel " & KOD
                            F.TextBox30.Text = "17500"
                            ' Checks that TextBox30 has a caption: a non-empty label in the same
                            ' container, to its left, whose top is no more than 4 pixels from the
                            ' box's top. For a box at Left 200, Top 100, a label at Left 120, Top
                            ' 103 passes, but one at Top 105 does not.
                            Assert.True(F.TextBox30.Parent.Controls.OfType(Of Label).Any(Function(L) L.Text <> "" AndAlso L.Left < F.TextBox30.Left AndAlso Math.Abs(L.Top - F.TextBox30.Top) <= 4))
                            ' The option chosen here must survive the save and the reload; it is
                            ' checked again on the second form.
                            F.RadioButton2.Checked = True
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' The row is read straight from the table and exactly one must exist;
                            ' its a_id is what the reloaded card must show in K_ID.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_id, a_maas, a_saathesapyontem FROM " & KUL.tfrm & "personel WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(1, T.Rows.Count)

                            ' A second, fresh form, so every value asserted below comes from the
                            ' database and not from controls left filled on F.
                            Dim B As New GALBEREX.PERSONEL
                            B.Show()
                            B.TextBox1.Text = KOD
                            B.B_BUL.PerformClick()
                            ' After saving, Bul on the same code must find an existing record
                            ' rather than start a new one.
                            Assert.Equal(X_ESKI_KAYIT, B.KKON.Text)
                            Assert.Equal(CStr(NULN(T, 0, "a_id")), B.K_ID.Text)
                            Assert.Equal("Personel " & KOD, B.TextBox2.Text)
                            Assert.Equal("17500", B.TextBox30.Text)
                            Assert.True(B.RadioButton2.Checked)
                            B.Close()
                        End Sub)
    End Sub

    ''' <summary>A wage paid from the cash box (Personel Ödemeleri) is the box's outgoing row of its own number, and the slip reopens with its box.</summary>
    <Fact>
    Public Sub Kasadan_odeme_kasa_cikisi_olur_ve_kasasiyla_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As New GALBEREX.PERSONEL
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Personel " & KOD
                            ' The card is saved through the form with only code and name, so the
                            ' payment below has a person to find.
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' a cash box of its own: another test may have closed box 1 up to today
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "kasa (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "kasa", "@KOD", KOD)
                            ' The new box's id is read back by its code; the payment rows and the
                            ' reopened slip are matched against it.
                            Dim KID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "kasa WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
                            Dim P As GALBEREX.PERSONEL_ISLEM = Maas_Ode(KOD, 500.0, 1)
                            ' N is the person's payment row and K each row that points back to it
                            ' through a_yertur and a_yerid. Only rows on this test's own box are
                            ' kept, so rows on other boxes cannot be counted.
                            Dim K As DataTable = Oturum.Tablo("SELECT K.a_tur, K.a_gc FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tper & "nakitgc AS K ON K.a_yertur = N.a_tur AND K.a_yerid = N.a_id " &
                                                             "INNER JOIN " & KUL.tfrm & "personel AS PR ON N.a_personel_id = PR.a_id WHERE PR.a_kod = @KOD AND K.a_kasa_id = @K", "@KOD", KOD, "@K", KID)
                            ' Exactly one row of the box must point at the payment, with the type
                            ' and direction asserted next.
                            Assert.Equal(1, K.Rows.Count)
                            Assert.Equal(30L, CLng(NULN(K, 0, "a_tur")))
                            Assert.Equal("C", NULA(K, 0, "a_gc"))
                            ' B_CIKIS leaves the slip for the list in XGrid1. The saved slip's row
                            ' is found by the id left in KKON.Tag and selected before Button4
                            ' reopens it.
                            P.B_CIKIS.PerformClick()
                            Dim L As DataTable = CType(P.XGrid1.DataSource, DataTable)
                            P.XGrid1.X_Secili_Satir = L.Rows.IndexOf(L.Select("a_id = " & Val(P.KKON.Tag))(0))
                            P.Button4.PerformClick()
                            ' The reopened slip's row 0 must carry this box's id, so the slip is
                            ' loaded with its own box and not a default one.
                            Assert.Equal(KID, CLng(P.DGV1.X_NULN(0, "a_kb_id")))
                            Assert.Equal("G", P.DGV1.X_NULA(0, "a_gc"))
                            P.Close()
                        End Sub)
    End Sub

    ''' <summary>A wage paid from a bank moves the bank's balance; deleting the slip from the list (Sil) takes the payment, its bank row and the balance back.</summary>
    <Fact>
    Public Sub Bankadan_odeme_silinince_banka_bakiyesi_geri_alinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            ' The person is inserted directly as active with a MAX+1 id, skipping
                            ' the card form. COALESCE makes the id 1 on an empty table.
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", KOD, "@S", XL_Aktif)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "banka", "@KOD", KOD)
                            ' A delegate, so that each call reads the balance again after the step
                            ' before it.
                            Dim Banka As Func(Of DataTable) = Function() Oturum.Tablo("SELECT a_abakiye FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", KOD)
                            Dim P As GALBEREX.PERSONEL_ISLEM = Maas_Ode(KOD, 400.0, 2)
                            ' The bank was inserted with no balance, and paying 400 from it must
                            ' bring a_abakiye to exactly 400.
                            Assert.Equal(400.0, NULD(Banka(), 0, "a_abakiye"))
                            ' The slip id is kept before leaving the slip; it selects the list row
                            ' and checks the slip header after the delete.
                            Dim FID As Long = CLng(Val(P.KKON.Tag))
                            P.B_CIKIS.PerformClick()
                            Dim L As DataTable = CType(P.XGrid1.DataSource, DataTable)
                            P.XGrid1.X_Secili_Satir = L.Rows.IndexOf(L.Select("a_id = " & FID)(0))
                            ' Button5 is the list's Sil on the selected slip.
                            P.Button5.PerformClick()
                            ' After Sil, the balance must be back from 400 to 0, no payment row
                            ' may remain for the person, and the header row with id FID must be
                            ' gone.
                            Assert.Equal(0.0, NULD(Banka(), 0, "a_abakiye"))
                            Assert.Equal(0, Oturum.Tablo("SELECT N.a_id FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tfrm & "personel AS PR ON N.a_personel_id = PR.a_id WHERE PR.a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "personelgc_mas WHERE a_id = @F", "@F", FID).Rows.Count)
                            P.Close()
                        End Sub)
    End Sub

    ''' <summary>A bank wage slip opened again from the list (Düzelt) with a new amount and saved again replaces its payment: one payment of the new amount, and the bank's balance moves by it alone.</summary>
    <Fact>
    Public Sub Bankadan_odeme_duzeltilince_yeni_tutarla_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", KOD, "@S", XL_Aktif)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD FROM " & KUL.tfrm & "banka", "@KOD", KOD)
                            ' Same setup as the delete case: an active person and a bank of its
                            ' own, then a 400 wage from the bank.
                            Dim P As GALBEREX.PERSONEL_ISLEM = Maas_Ode(KOD, 400.0, 2)
                            Dim FID As Long = CLng(Val(P.KKON.Tag))
                            P.B_CIKIS.PerformClick()
                            Dim L As DataTable = CType(P.XGrid1.DataSource, DataTable)
                            P.XGrid1.X_Secili_Satir = L.Rows.IndexOf(L.Select("a_id = " & FID)(0))
                            ' Button4 reopens the selected slip for editing, and the amount in its
                            ' row 0 is changed before saving again with B_EKLE.
                            P.Button4.PerformClick()
                            Belge_Yardim.Hucre_Yaz(P.DGV1, 0, "a_tutar", 300.0)
                            P.B_EKLE.PerformClick()
                            ' If the old payment had stayed beside the new one, the balance would
                            ' read 700 (400 + 300) and two payment rows would be listed. The
                            ' asserts want 300 and a single row of 300.
                            Assert.Equal(300.0, NULD(Oturum.Tablo("SELECT a_abakiye FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_abakiye"))
                            Dim N As DataTable = Oturum.Tablo("SELECT N.a_mebla FROM " & KUL.tper & "nakitgc AS N INNER JOIN " & KUL.tfrm & "personel AS PR ON N.a_personel_id = PR.a_id WHERE PR.a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(1, N.Rows.Count)
                            Assert.Equal(300.0, NULD(N, 0, "a_mebla"))
                            P.Close()
                        End Sub)
    End Sub

    ''' <summary>The personnel card opened from its menu item with a new card of KOD saved and found again.</summary>
    Private Shared Function Yeni_Kart(ByVal KOD As String) As GALBEREX.PERSONEL
        ' The first Bul puts the form in new-record mode for the code, and the name is filled
        ' before B_KAYIT saves.
        Dim F As GALBEREX.PERSONEL = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PERSONEL)("MenuItem32")
        F.TextBox1.Text = KOD
        F.B_BUL.PerformClick()
        F.TextBox2.Text = "Personel " & KOD
        F.B_KAYIT.PerformClick()
        ' Bul is run again after saving so that the form holds the stored record, including its id
        ' in K_ID, which the tab tests use to query their rows.
        F.TextBox1.Text = KOD
        F.B_BUL.PerformClick()
        Return F
    End Function

    ''' <summary>İzinler on the personnel card: two leaves added are listed; Sil takes away the focused one, by its own id, and keeps the other.</summary>
    <Fact>
    Public Sub Izin_eklenir_ve_secilen_izin_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As GALBEREX.PERSONEL = Yeni_Kart(KOD)
                            ' TabPage6 holds the leaves (İzinler).
                            F.TabControl1.SelectedTab = F.TabPage6
                            ' Two leaves with different descriptions, so the one removed and the
                            ' one kept can be told apart afterwards.
                            For Each Izin As String() In {New String() {"01.03.2026", "05.03.2026", "Yıllık"}, New String() {"10.03.2026", "12.03.2026", "Mazeret"}}
                                F.TB_BasTarih.TextBox1.Text = Izin(0) : F.TB_BitTarih.TextBox1.Text = Izin(1) : F.TM_ACK.Text = Izin(2)
                                F.SimpleButton7.PerformClick()
                            Next
                            ' The start date is set back to the first leave's start before
                            ' SimpleButton5 lists, and both leaves must come back.
                            F.TB_BasTarih.TextBox1.Text = "01.03.2026"
                            F.SimpleButton5.PerformClick()
                            Dim L As DataTable = CType(F.XGrid1.DataSource, DataTable)
                            Assert.Equal(2, L.Rows.Count)
                            ' The Yıllık row is focused by its own position in the bound table.
                            ' Sil must then remove that row's id, so Mazeret is the only
                            ' description left in the table and the grid holds one row.
                            F.XGrid1.GridView1.FocusedRowHandle = L.Rows.IndexOf(L.Select("a_ack = 'Yıllık'")(0))
                            F.SimpleButton6.PerformClick()
                            Dim Kalan As DataTable = Oturum.Tablo("SELECT a_ack FROM " & KUL.tfrm & "personelizinleri WHERE a_perid = @P", "@P", CLng(Val(F.K_ID.Text)))
                            Assert.Equal({"Mazeret"}, Kalan.Rows.Cast(Of DataRow)().Select(Function(R) R("a_ack").ToString).ToArray)
                            Assert.Equal(1, CType(F.XGrid1.DataSource, DataTable).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Prim Yüzdeleri on the personnel card: a stock group's percentage added is listed with its group names; changed in the list it is saved; Sil takes the chosen row away.</summary>
    <Fact>
    Public Sub Stok_grubu_prim_yuzdesi_eklenir_degistirilir_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            ' The new group's id is MAX+1 read first and inserted by a separate
                            ' statement. A subgroup with id 1 is then added under it, named with
                            ' the code plus "A".
                            Dim GID As Integer = CInt(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS y FROM " & KUL.tfrm & "stoktur"), 0, "y"))
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "stoktur (a_id, a_adi) VALUES (@G, @KOD)", "@G", GID, "@KOD", KOD)
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "stoktur1 (a_id, a_gid, a_adi) VALUES (1, @G, @ALT)", "@G", GID, "@ALT", KOD & "A")
                            Dim F As GALBEREX.PERSONEL = Yeni_Kart(KOD)
                            ' TabPage7 holds the bonus percentages per stock group (Prim
                            ' Yüzdeleri).
                            F.TabControl1.SelectedTab = F.TabPage7
                            ' The group is chosen by its id, given 5 percent, and added with
                            ' SimpleButton8.
                            F.ComboBox8.SelectedValue = GID
                            F.TNsayi1.TextBox1.Text = "5"
                            F.SimpleButton8.PerformClick()
                            Dim Yuzde = Function() Oturum.Tablo("SELECT a_yuzde FROM " & KUL.tfrm & "personel_stokgrup WHERE a_personel_id = @P", "@P", CLng(Val(F.K_ID.Text)))
                            ' Single throws unless exactly one row is listed. Its a_adi1 must show
                            ' the subgroup's name, so the list joins the group names.
                            Dim R As DataRow = CType(F.XGrid2.DataSource, DataTable).Rows.Cast(Of DataRow)().Single()
                            Assert.Equal(KOD & "A", R("a_adi1").ToString)
                            Assert.Equal(5.0, NULD(Yuzde(), 0, "a_yuzde"))
                            ' Writing 7 into the grid cell must reach the table with no button
                            ' pressed; the next read must return 7.
                            Belge_Yardim.Hucre_Yaz(F.XGrid2, 0, "a_yuzde", 7)
                            Assert.Equal(7.0, NULD(Yuzde(), 0, "a_yuzde"))
                            ' Row 0 is selected and SimpleButton9 deletes it, leaving no
                            ' percentage for the person.
                            F.XGrid2.GridView1.SelectRow(0)
                            F.SimpleButton9.PerformClick()
                            Assert.Empty(Yuzde().Rows)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Giriş / çıkış saatleri on the personnel card: a day's hours entered by hand are listed as a hand entry; Sil takes the focused one away.</summary>
    <Fact>
    Public Sub Elle_giris_cikis_saati_eklenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As GALBEREX.PERSONEL = Yeni_Kart(KOD)
                            ' TabPage5 holds the entry and exit hours.
                            F.TabControl1.SelectedTab = F.TabPage5
                            ' A day with an entry and an exit time is typed in, and SimpleButton2
                            ' adds it.
                            F.TbGirTar.TextBox1.Text = "02.03.2026" : F.TbSaat1.TextBox1.Text = "08:30" : F.TbSaat2.TextBox1.Text = "17:15"
                            F.SimpleButton2.PerformClick()
                            Dim R As DataRow = CType(F.DGV2.DataSource, DataTable).Rows.Cast(Of DataRow)().Single()
                            Assert.Equal(New Date(2026, 3, 2), CDate(R("a_tarih")))
                            ' Only the time of day of a_ciksaat is compared, so the date part it
                            ' is stored with does not matter; a_ellegiris "1" marks the hand
                            ' entry.
                            Assert.Equal(New TimeSpan(17, 15, 0), CDate(R("a_ciksaat")).TimeOfDay)
                            Assert.Equal("1", R("a_ellegiris").ToString)
                            ' Row 0 is focused before SimpleButton3, and afterwards no row may
                            ' remain for the person's id.
                            F.DGV2.GridView1.FocusedRowHandle = 0
                            F.SimpleButton3.PerformClick()
                            Assert.Empty(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "personelgiriscikis WHERE a_userid = @P", "@P", CLng(Val(F.K_ID.Text))).Rows)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Personel Ödemeleri's Ekle shows each active person's accruals (perhak) less the payments as the balance due, marked (A).</summary>
    <Fact>
    Public Sub Odeme_listesi_hakedis_bakiyesini_gosterir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, @S FROM " & KUL.tfrm & "personel", "@KOD", KOD, "@S", XL_Aktif)
                            ' Two accruals of 1000 and 250 dated today are inserted in one
                            ' statement by joining the person with a two-row derived table. With
                            ' no payments, the balance due is 1000 + 250 = 1250.
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "perhak (a_tur, a_id, a_pid, a_tarih, a_tutar) SELECT 1, 0, P.a_id, @T, T.a_tutar FROM " & KUL.tfrm & "personel AS P, (SELECT 1000 AS a_tutar UNION ALL SELECT 250) AS T WHERE P.a_kod = @KOD", "@T", Date.Today, "@KOD", KOD)
                            Dim P As GALBEREX.PERSONEL_ISLEM = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.PERSONEL_ISLEM)("MenuItem103")
                            P.Button3.PerformClick()
                            Dim R As DataRow = CType(P.DGV1.DataSource, DataTable).Select("a_per_kod = '" & KOD & "'").Single()
                            ' The expected text is built with the same Format pattern, so the
                            ' culture's separators match; it is followed by " (A)".
                            Assert.Equal(Format(1250.0, "##,###.#0") & " (A)", CStr(R("a_hakedis")))
                            P.Close()
                        End Sub)
    End Sub
End Class
