' Exercises small definition forms by typing into their boxes and clicking their buttons, then
' checking the form and the database rows through Oturum.Tablo. Many forms are opened from a named
' main-menu item through Ana_Menu_Testleri.Menuden_Ac; others are created with New or opened by
' clicking a menu item. Codes from Oturum.Kod, with a letter prefix, are reused inside names, so
' each query finds only that test's rows. For forms that open as dialogs, a callback is registered
' with Acilinca before the click that opens them. The callback stores values in local variables,
' and the asserts run after the dialog has closed. Row 0 of crm1 is read before its test and
' written back afterwards.
Imports eyaz.eyazdll4

''' <summary>The small definition windows of the main menu: a card kept by code (KOD_TANIM, as YAZAR), a list of names (AD_TANIM, as IS_NAKSEK)
''' and the program parameters (A_PRM).</summary>
Public Class Tanim_Testleri
    ''' <summary>Eser Sahipleri: a new author is saved, found again by its code with its name, and deleted.</summary>
    <Fact>
    Public Sub Yazar_karti_kaydedilir_bulunur_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("Y")
                            ' Menuden_Ac clicks the named menu item and returns the opened form
                            ' with its own type, so its controls can be reached directly.
                            Dim F As GALBEREX.YAZAR = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.YAZAR)("MenuItem78")
                            F.TextBox1.Text = KOD
                            ' B_BUL is called as a method here instead of through PerformClick;
                            ' the lookup runs before the name is typed, so the save acts on this
                            ' code.
                            F.B_BUL()
                            F.TextBox2.Text = "Yazar " & KOD
                            F.B_KAYIT.PerformClick()
                            ' The query checks both code and name, so a save that kept the code
                            ' but dropped the name would fail here.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "yazar WHERE a_kod = @KOD AND a_adi = @ADI", "@KOD", KOD, "@ADI", "Yazar " & KOD).Rows.Count)
                            F.TextBox1.Text = KOD
                            F.B_BUL()
                            Assert.Equal("Yazar " & KOD, F.TextBox2.Text)
                            ' After looking up a code that was just saved, the status box KKON
                            ' must read X_ESKI_KAYIT.
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            F.B_SIL.PerformClick()
                            ' Zero rows for the code after B_SIL shows the delete reached the
                            ' database.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "yazar WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Nakliye Şekli Tanımları: a name added is listed and kept in IS_NAKSEK; the selected name is deleted.</summary>
    <Fact>
    Public Sub Nakliye_sekli_eklenir_listelenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' IS_NAKSEK rows are found by a_adi alone, so the generated code is
                            ' put into the name to tell this test's row apart.
                            Dim AD As String = "Nakliye " & Oturum.Kod("N")
                            Dim F As GALBEREX.IS_NAKSEK = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.IS_NAKSEK)("MenuItem240")
                            F.TextBox1.Text = AD
                            F.B_KAYIT.PerformClick()
                            ' The list is read as strings; the saved name must appear in it right
                            ' after B_KAYIT, without reopening the form.
                            Assert.Contains(AD, F.ListBox1.Items.Cast(Of String)())
                            Assert.Equal(1, Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "IS_NAKSEK WHERE a_adi = @ADI", "@ADI", AD).Rows.Count)
                            ' Selecting the item by its value chooses what B_SIL deletes; both the
                            ' list and the table must lose it.
                            F.ListBox1.SelectedItem = AD
                            F.B_SIL.PerformClick()
                            Assert.DoesNotContain(AD, F.ListBox1.Items.Cast(Of String)())
                            Assert.Equal(0, Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "IS_NAKSEK WHERE a_adi = @ADI", "@ADI", AD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Marka / Model (MARMOD): a brand gets a model; renaming the brand carries its model along, deleting it removes both.</summary>
    <Fact>
    Public Sub Marka_modeliyle_degistirilir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("M")
                            ' Model is a function, so each call runs the query again. It returns
                            ' the brand stored in a_marka for this test's model, or no rows once
                            ' the model is gone.
                            Dim Model = Function() Oturum.Tablo("SELECT a_marka FROM " & KUL.tfrm & "model WHERE a_adi = @ADI", "@ADI", "Model " & KOD)
                            Dim F As GALBEREX.MARMOD = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MARMOD)("MenuItem236")
                            F.TextBox1.Text = "Marka " & KOD
                            ' Button1 adds the brand typed in TextBox1. Selecting it in ListBox1
                            ' makes it the brand to which Button7 adds the model typed in
                            ' TextBox2.
                            F.Button1.PerformClick()
                            F.ListBox1.SelectedValue = "Marka " & KOD
                            F.TextBox2.Text = "Model " & KOD
                            F.Button7.PerformClick()
                            ' ListBox2 shows the selected brand's models; the new brand has
                            ' exactly the one just added.
                            Assert.Equal(1, F.ListBox2.Items.Count)
                            F.TextBox1.Text = "Yeni " & KOD
                            ' Button4 renames the selected brand to the text now in TextBox1; the
                            ' model's a_marka must change from "Marka " & KOD to "Yeni " & KOD
                            ' with it.
                            F.Button4.PerformClick()
                            Assert.Equal("Yeni " & KOD, NULA(Model(), 0, "a_marka"))
                            F.ListBox1.SelectedValue = "Yeni " & KOD
                            ' Deleting the renamed brand must also remove its model; the two
                            ' queries below check the model and the brand rows.
                            F.Button2.PerformClick()
                            Assert.Equal(0, Model().Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "marka WHERE a_adi = @ADI", "@ADI", "Yeni " & KOD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Vergi Daireleri (VergiDairesi, the firm card's VD picker) lists the offices of VDKodlar.xml and hands the chosen one's code and name to the card.</summary>
    <Fact>
    Public Sub Secilen_vergi_dairesi_firma_kartina_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' the list is read from the program's folder, which under the test runner is the runner's
                            Dim VD As String = IO.Path.Combine(Application.StartupPath, "VDKodlar.xml")
                            ' The file is copied only when it is missing, so a copy already in the
                            ' startup folder is used as it stands; the asserts below depend on
                            ' that file's contents.
                            If Not IO.File.Exists(VD) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VDKodlar.xml"), VD)
                            Dim K As New GALBEREX.FIRMA
                            K.Show()
                            ' PerformClick does nothing on a button that cannot be selected, and a
                            ' button on a tab page that is not shown is not visible, so TabPage5
                            ' is brought to the front first.
                            K.TabControl1.SelectedTab = K.TabPage5
                            ' -1 stays if the dialog callback never ran; otherwise it holds the
                            ' grid's row count.
                            Dim Satir As Integer = -1
                            Arayuz.Acilinca(Of GALBEREX.VergiDairesi)(Sub(V)
                                                                          Satir = V.XG.GridView1.RowCount
                                                                          ' Row index 1, the second office, is selected and
                                                                          ' handed to the card with Button3.
                                                                          V.XG.X_Secili_Satir = 1
                                                                          V.Button3.PerformClick()
                                                                      End Sub)
                            K.VD.PerformClick()
                            ' The list must hold three offices, and the second one's code and name
                            ' must land in TextBox40 and TextBox35.
                            Assert.Equal(3, Satir)
                            Assert.Equal("034101", K.TextBox40.Text)
                            Assert.Equal("İstanbul Büyük Mükellefler Vergi Dairesi", K.TextBox35.Text)
                            ' DoEvents lets pending window messages from the closed dialog be
                            ' handled before the card is closed.
                            Application.DoEvents()
                            K.Close()
                        End Sub)
    End Sub

    ''' <summary>Takvim (takvimx, shown as a dialog by its menu item): a note saved on the chosen day is listed on that day and stored for the user; the selected note is deleted.</summary>
    <Fact>
    Public Sub Takvim_notu_kaydedilir_listelenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim NOTU As String = "Not " & Oturum.Kod("T")
                            ' Kayitli counts this note for the day three days ahead and the
                            ' current user. Val turns KUL.KOD into a number, so "12" gives 12 and
                            ' a non-numeric code gives 0.
                            Dim Kayitli = Function() Oturum.Tablo("SELECT a_id FROM tbl_user_not WHERE a_not = @NOT AND a_tarih = @TARIH AND a_userid = @USER", "@NOT", NOTU, "@TARIH", Date.Today.AddDays(3), "@USER", CLng(Val(KUL.KOD))).Rows.Count
                            ' The callback only records results; the asserts run after the dialog
                            ' has closed and the menu click has returned.
                            Dim Listede As Boolean = False, Saklanan As Integer = 0
                            Arayuz.Acilinca(Of GALBEREX.takvimx)(Sub(T)
                                                                     ' The note is saved for the day chosen on the
                                                                     ' calendar, the same day Kayitli queries.
                                                                     T.MonthCalendar1.SetDate(Date.Today.AddDays(3))
                                                                     T.TextBox1.Text = NOTU
                                                                     T.B_KAYIT.PerformClick()
                                                                     Listede = T.ListBox1.Items.Contains(NOTU)
                                                                     ' The count is taken between save and delete, so it
                                                                     ' shows the stored row; after B_SIL the same query
                                                                     ' must give 0.
                                                                     Saklanan = Kayitli()
                                                                     T.ListBox1.SelectedItem = NOTU
                                                                     T.B_SIL.PerformClick()
                                                                     T.B_CIK.PerformClick()
                                                                 End Sub)
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            ' The menu item shows the dialog; the callback registered above does
                            ' the work while it is open.
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem172").PerformClick()
                            Application.DoEvents()
                            Assert.True(Listede)
                            Assert.Equal(1, Saklanan)
                            Assert.Equal(0, Kayitli())
                        End Sub)
    End Sub

    ''' <summary>A shortcut defined in A_KISAYOL (its menu item) on slot 15 runs its menu item from the main window's fifteenth shortcut button.</summary>
    <Fact>
    Public Sub Kisayol_dugmesi_tanimlanan_menuyu_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            Dim K As GALBEREX.A_KISAYOL = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.A_KISAYOL)("MenuItem208")
                            ' Slot 15 is the slot whose main-window button, Button15, is clicked
                            ' below.
                            K.ComboBox1.SelectedItem = 15
                            ' The menu item's text is stripped of "&" access-key markers before
                            ' its index is looked up in ComboBox2. If it were not found, IndexOf
                            ' would give -1, and that clears the selection.
                            K.ComboBox2.SelectedIndex = K.ComboBox2.Items.IndexOf(A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem236").Text.Replace("&", ""))
                            K.B_KAYIT.PerformClick()
                            A.Button15.PerformClick()
                            ' Single throws unless exactly one MARMOD window is open, so the
                            ' shortcut must have opened it and no other test window may remain.
                            Dim M As GALBEREX.MARMOD = A.MdiChildren.OfType(Of GALBEREX.MARMOD)().Single()
                            M.Close()
                            ' B_SIL removes the shortcut just saved, so slot 15 does not stay
                            ' assigned after the test.
                            K.B_SIL.PerformClick()
                            K.Close()
                        End Sub)
    End Sub

    ''' <summary>Posta Kodu Tanımları (POSTAKODU): a new code is saved with its address, found again by its code, and deleted.</summary>
    <Fact>
    Public Sub Posta_kodu_kaydedilir_bulunur_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("P")
                            Dim F As GALBEREX.POSTAKODU = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.POSTAKODU)("MenuItem264")
                            F.TextBox1.Text = KOD
                            ' The code is looked up before the address is typed, so the save acts
                            ' on this code.
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Adres " & KOD
                            F.B_KAYIT.PerformClick()
                            ' An empty code box after saving shows the form was reset.
                            Assert.Equal("", F.TextBox1.Text)
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            ' After the second lookup, KKON must read X_ESKI_KAYIT and the saved
                            ' address must be back in TextBox2.
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            Assert.Equal("Adres " & KOD, F.TextBox2.Text)
                            F.B_SIL.PerformClick()
                            ' tbl_postakodu is queried by its name without the KUL.tfrm prefix.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM tbl_postakodu WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Özel Gün Tanımları (OZELGUN): after a record is found, a blank find gives a fresh code in new-record mode, so the save adds a row and leaves the found one.</summary>
    <Fact>
    Public Sub Ozel_gun_bos_kodla_bulununca_yeni_kayit_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("O")
                            Dim F As New GALBEREX.OZELGUN : F.Show()
                            ' This line creates the record under KOD; the next one loads it, so
                            ' the form is in the loaded state when the code is blanked.
                            F.TextBox1.Text = KOD : F.B_BUL.PerformClick() : F.TextBox2.Text = "Gün " & KOD : F.B_KAYIT.PerformClick()
                            F.TextBox1.Text = KOD : F.B_BUL.PerformClick()
                            ' A lookup with an empty code makes the form fill TextBox1 with a code
                            ' of its own, which is read back into YENI.
                            F.TextBox1.Text = "" : F.B_BUL.PerformClick()
                            Dim YENI As String = F.TextBox1.Text
                            F.TextBox2.Text = "Yeni " & KOD : F.B_KAYIT.PerformClick() : F.Close()
                            ' Both checks read a_adi through the same query: KOD must keep its
                            ' first name, and YENI must carry the new one.
                            Dim SQL As String = "SELECT a_adi FROM " & KUL.tfrm & "OZELGUNTAN WHERE a_kod = @KOD"
                            Assert.Equal("Gün " & KOD, NULA(Oturum.Tablo(SQL, "@KOD", KOD), 0, "a_adi"))
                            Assert.Equal("Yeni " & KOD, NULA(Oturum.Tablo(SQL, "@KOD", YENI), 0, "a_adi"))
                        End Sub)
    End Sub

    ''' <summary>Cari CRM Tanım (CRM_Tanim1, a dialog of its menu item): the saved campaign note, date, quantity and amount come back on the next opening.</summary>
    <Fact>
    Public Sub Crm_tanimi_kaydedilir_ve_geri_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            Dim Oge As ToolStripMenuItem = A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem253")
                            ' Row a_id 0 is copied before the test so it can be written back
                            ' afterwards; if it did not exist, the cleanup leaves it absent.
                            Dim ESKI As DataTable = Oturum.Tablo("SELECT a_id, a_adi, a_tarih, a_miktar, a_tutar FROM " & KUL.tfrm & "crm1 WHERE a_id = 0")
                            Dim NOTU As String = "Kampanya " & Oturum.Kod("R")
                            ' If the second callback never ran, Okunan stays Nothing and indexing
                            ' it in the asserts throws.
                            Dim Okunan As String() = Nothing
                            Arayuz.Acilinca(Of GALBEREX.CRM_Tanim1)(Sub(C)
                                                                        C.TextBox1.Text = NOTU
                                                                        ' The date and number fields are composite controls;
                                                                        ' the text goes into each one's inner TextBox1.
                                                                        C.Ttextbox1.TextBox1.Text = "01.03.2025"
                                                                        C.Tsayi1.TextBox1.Text = "5"
                                                                        C.Tsayi2.TextBox1.Text = "250.5"
                                                                        C.B_KAYIT.PerformClick()
                                                                        C.B_CIK.PerformClick()
                                                                    End Sub)
                            ' Each click opens the dialog and runs the callback registered just
                            ' before it; DoEvents handles pending messages before the next
                            ' opening.
                            Oge.PerformClick()
                            Application.DoEvents()
                            Arayuz.Acilinca(Of GALBEREX.CRM_Tanim1)(Sub(C)
                                                                        Okunan = {C.TextBox1.Text, C.Ttextbox1.TextBox1.Text, C.Tsayi1.TextBox1.Text, C.Tsayi2.TextBox1.Text}
                                                                        C.B_CIK.PerformClick()
                                                                    End Sub)
                            Oge.PerformClick()
                            Application.DoEvents()
                            ' The cleanup runs before the asserts, so a failing assertion does not
                            ' leave the test's values in crm1.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "crm1 WHERE a_id = 0")
                            If ESKI.Rows.Count > 0 Then
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "crm1 (a_id, a_adi, a_tarih, a_miktar, a_tutar) VALUES (0, @ADI, @TARIH, @MIKTAR, @TUTAR)",
                                    "@ADI", ESKI.Rows(0)("a_adi"), "@TARIH", ESKI.Rows(0)("a_tarih"), "@MIKTAR", ESKI.Rows(0)("a_miktar"), "@TUTAR", ESKI.Rows(0)("a_tutar"))
                            End If
                            Assert.Equal(NOTU, Okunan(0))
                            Assert.Equal("01.03.2025", Okunan(1))
                            ' Val compares the quantity and amount as numbers, so a displayed
                            ' "5.00" still equals 5.
                            Assert.Equal(5.0, Val(Okunan(2)))
                            Assert.Equal(250.5, Val(Okunan(3)))
                        End Sub)
    End Sub

    ''' <summary>Mesaj Şablon Tanımları: a template saved with a message type made in Mesaj Tip Tanımları is found by its code in the search window (MESAJSABLON_Y), loads back with its type and text, and is deleted.</summary>
    <Fact>
    Public Sub Mesaj_sablonu_tipiyle_kaydedilir_aramada_bulunur_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("MS")
                            Dim T As GALBEREX.MESAJTIP = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MESAJTIP)("MenuItem310")
                            ' A message type named "Tip " & KOD is created first, because the
                            ' template's type combo is set to that name below.
                            T.TextBox1.Text = KOD : T.B_BUL.PerformClick() : T.TextBox2.Text = "Tip " & KOD : T.B_KAYIT.PerformClick() : T.Close()
                            Dim F As GALBEREX.MESAJSABLON = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MESAJSABLON)("MenuItem311")
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Şablon " & KOD
                            F.ComboBox4.Text = "Tip " & KOD
                            F.TextBox4.Text = "Sayın [Müşteri Adı-Soyadı]"
                            F.B_KAYIT.PerformClick()
                            ' The search window's callback is registered before B_ARA opens it. It
                            ' fills TextBox1 with the code, makes the a_kod cell of row 0 current,
                            ' and picks it with XSEC.
                            Acilinca(Of GALBEREX.MESAJSABLON_Y)(Sub(Y)
                                                                    Y.ComboBox1.SelectedIndex = 0
                                                                    Y.TextBox1.Text = KOD
                                                                    Y.DGV1.X_SetCurrentCell(0, "a_kod")
                                                                    Y.XSEC.PerformClick()
                                                                End Sub)
                            F.B_ARA.PerformClick()
                            ' DoEvents lets the template load after the pick before its fields are
                            ' read.
                            Application.DoEvents()
                            Assert.Equal(KOD, F.TextBox1.Text)
                            Assert.Equal("Şablon " & KOD, F.TextBox2.Text)
                            Assert.Equal("Tip " & KOD, F.ComboBox4.Text)
                            Assert.Equal("Sayın [Müşteri Adı-Soyadı]", F.TextBox4.Text)
                            F.B_SIL.PerformClick()
                            ' Zero rows for the code after B_SIL shows the template was deleted
                            ' from the database.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "mesajsablon WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Mesaj Tip Tanımları: a loaded type whose code is cleared and looked up again gets the proposed code as a new record; the loaded one keeps its code.</summary>
    <Fact>
    Public Sub Mesaj_tipi_bos_kodla_yeni_kayit_olur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("MT")
                            Dim T As GALBEREX.MESAJTIP = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.MESAJTIP)("MenuItem310")
                            T.TextBox1.Text = KOD : T.B_BUL.PerformClick() : T.TextBox2.Text = "Tip " & KOD : T.B_KAYIT.PerformClick()
                            ' The type is loaded again, so the empty lookup on the next line
                            ' starts from a loaded record.
                            T.TextBox1.Text = KOD : T.B_BUL.PerformClick()
                            T.TextBox1.Text = "" : T.B_BUL.PerformClick()
                            ' The code the form proposed after the empty lookup becomes the key of
                            ' the second record.
                            Dim YENI As String = T.TextBox1.Text
                            T.TextBox2.Text = "Tip2 " & KOD : T.B_KAYIT.PerformClick()
                            T.Close()
                            ' One row under KOD shows the second save did not overwrite the loaded
                            ' record; the next query ties the proposed code to the new name.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "mesajtip WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "mesajtip WHERE a_kod = @KOD AND a_adi = @ADI", "@KOD", YENI, "@ADI", "Tip2 " & KOD).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>The program parameters (A_PRM) are saved with an empty row in the list: the row is not written, every other parameter is.</summary>
    <Fact>
    Public Sub Parametreler_bos_satirla_saklanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The message collection is taken before the save, so the success text
                            ' shown by Button3 can be looked for after the form closes.
                            Dim Sorular = Oturum.Mesajlar
                            Dim P As New GALBEREX.A_PRM
                            P.Show()
                            ' The count of parameters with a_userid -1 is taken before the save,
                            ' for comparison afterwards.
                            Dim Sayi As Long = NULN(Oturum.Tablo("SELECT COUNT(*) AS N FROM tbl_parametre WHERE a_userid = -1"), 0, "N")
                            ' the empty row stands first in the list
                            Dim T As DataTable = DirectCast(P.XGrid1.DataSource, DataTable)
                            ' InsertAt on the grid's bound DataTable adds the blank row in the
                            ' form only; nothing reaches the database until Button3 saves.
                            T.Rows.InsertAt(T.NewRow(), 0)
                            P.Button3.PerformClick()
                            P.Close()
                            Assert.Contains("Kayıt başarıyla saklandı", Sorular)
                            ' The same count before and after means the blank row added nothing
                            ' and no existing parameter was lost.
                            Assert.Equal(Sayi, NULN(Oturum.Tablo("SELECT COUNT(*) AS N FROM tbl_parametre WHERE a_userid = -1"), 0, "N"))
                        End Sub)
    End Sub
End Class
