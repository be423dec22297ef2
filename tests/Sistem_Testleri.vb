' Opens main menu windows inside Arayuz.Calistir and drives each one through its controls to check
' that it opens and does its job. Most tests open the window through Ana_Menu_Testleri.Menuden_Ac
' with a menu item name, or attach it to GALBEREX.genel.F_ANA as an MDI child. They then check the
' outcome in the database with Oturum.Tablo, in the window's data source, or in the messages
' gathered in Oturum.Mesajlar. Rows a test inserts carry a fresh code from Oturum.Kod, and some
' tests use id -1 to keep them apart from existing data.
Imports eyaz.eyazdll4

''' <summary>
''' Windows of the main menu that failed to open or to do their job under Mono: the rights screen (A_YETKI) and
''' the quick menu (A_MENU) beside a maximized child, the attendance sheet (PUANTAJ), report windows whose
''' file the program names (rapor_cek, rapor_muhdef, rapor_idefter, rapor_masraf, Rapor_CekSenetDurum), the
''' stock look-up (STOK_Y) with a criteria box left empty and the price form's movement button (FIYAT_DUZELT)
''' with no stock listed.
''' </summary>
Public Class Sistem_Testleri

    <Fact>
    Public Sub Yetki_ve_hizli_menu_buyutulmus_pencere_yaninda_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim U As New GALBEREX.ULKE
                            U.MdiParent = GALBEREX.genel.F_ANA
                            ' A maximized child must already be open when the rights and menu
                            ' windows appear.
                            U.Show()
                            U.WindowState = FormWindowState.Maximized
                            ' Pumps messages so the maximize takes effect before the next window
                            ' opens.
                            Application.DoEvents()
                            Dim Y As New GALBEREX.A_YETKI
                            Y.MdiParent = GALBEREX.genel.F_ANA
                            Y.Show()
                            ' A filled list shows that the window loaded its data beside the
                            ' maximized child.
                            Assert.True(Y.CheckedListBox1.Items.Count > 0)
                            Y.Close()
                            Dim M As New GALBEREX.A_MENU
                            M.MdiParent = GALBEREX.genel.F_ANA
                            M.Show()
                            Assert.True(M.ComboBox1.Items.Count > 0)
                            M.Close()
                            U.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Puantaj_penceresi_hatasiz_acilir()
        Arayuz.Calistir(Sub()
                            ' what the window's own events throw while it shows and is activated
                            Dim Hatalar As New List(Of Exception)
                            ' Collects exceptions raised by UI events, which would otherwise not
                            ' reach the test thread.
                            Dim Kaydet As Threading.ThreadExceptionEventHandler = Sub(o, ev) Hatalar.Add(ev.Exception)
                            AddHandler Application.ThreadException, Kaydet
                            Try
                                Oturum.Ac()
                                Dim U As New GALBEREX.ULKE
                                U.MdiParent = GALBEREX.genel.F_ANA
                                U.Show()
                                Dim P As New GALBEREX.PUANTAJ
                                P.MdiParent = GALBEREX.genel.F_ANA
                                P.Show()
                                ' Switching activation away and back fires PUANTAJ's activation
                                ' events a second time.
                                U.Activate()
                                P.Activate()
                                ' Lets queued events run, so their exceptions arrive through
                                ' ThreadException before the window closes.
                                Application.DoEvents()
                                P.Close()
                                U.Close()
                            Finally
                                ' Removed in Finally so the handler cannot outlive this test, even
                                ' when an earlier step throws.
                                RemoveHandler Application.ThreadException, Kaydet
                            End Try
                            ' Checked after unsubscribing, so the list no longer changes.
                            Assert.Empty(Hatalar)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Rapor_pencereleri_rapor_dosyasini_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' All five forms are typed as SECIMLI_RAPOR, so one loop reaches their
                            ' shared button.
                            For Each F As GALBEREX.SECIMLI_RAPOR In New GALBEREX.SECIMLI_RAPOR() {New GALBEREX.rapor_cek, New GALBEREX.rapor_muhdef,
                                                                                                 New GALBEREX.rapor_idefter, New GALBEREX.rapor_masraf, New GALBEREX.Rapor_CekSenetDurum}
                                F.MdiParent = GALBEREX.genel.F_ANA
                                F.Show()
                                ' Yazdır, the button the report forms share
                                CType(GetType(GALBEREX.SECIMLI_RAPOR).GetProperty("B_YAZDIR", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F), DevExpress.XtraEditors.SimpleButton).PerformClick()
                                F.Close()
                            Next
                            ' ToList copies the viewer forms first, because closing them changes
                            ' OpenForms during the loop.
                            For Each F As Form In Application.OpenForms.OfType(Of GALBEREX.FR_Goster).ToList
                                F.Close()
                            Next
                            ' Fails if any message reports a report file that could not be opened.
                            Assert.DoesNotContain(Oturum.Mesajlar, Function(M) M.Contains("Rapor dosyası açılamadı"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Stok_arama_bos_kriter_kutusuyla_calisir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F As New GALBEREX.STOK_Y
                            F.Show()
                            ' FindStringExact returns -1 when the item is missing, which leaves
                            ' the combo with nothing selected.
                            F.ComboBox1.SelectedIndex = F.ComboBox1.FindStringExact("Kodu")
                            F.ComboBox4.SelectedIndex = F.ComboBox4.FindStringExact("Eşit")
                            ' -1 leaves the criteria box empty, the case under test.
                            F.ComboBox2.SelectedIndex = -1
                            F.TextBox1.Text = Stok
                            F.XBUL.PerformClick()
                            ' The result table is taken before Close, and the rows are checked
                            ' afterwards.
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            F.Close()
                            Assert.NotEmpty(L.Rows)
                            ' Every row found must carry exactly the searched code, since the
                            ' search used "Eşit".
                            Assert.All(L.Rows.Cast(Of DataRow), Sub(R) Assert.Equal(Stok, NULA(R, 0, "a_kod")))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Fiyat_duzeltmede_stok_secilmeden_hareket_istenince_uyarir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FIYAT_DUZELT
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            ' The grid must be empty, so no stock is selected when the button is
                            ' pressed.
                            Assert.Equal(0, F.XGrid1.X_RowCount)
                            F.Button49.PerformClick()
                            F.Close()
                            Assert.Contains("Hareketleri Gösterilecek Stok Seçilmemiş", Oturum.Mesajlar)
                        End Sub)
    End Sub

    ''' <summary>Meslek Tanımları (TANIM): a card saved and deleted is written to the firm's record log, and Kayıt Log (A_KAYLOG) lists it as deleted.</summary>
    <Fact>
    Public Sub Silinen_meslek_karti_kayit_logunda_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("M")
                            Dim F As GALBEREX.TANIM = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.TANIM)("MenuItem23")
                            F.TextBox1.Text = KOD
                            ' A search for the new code finds no card, so the save that follows
                            ' creates one.
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Meslek " & KOD
                            F.B_KAYIT.PerformClick()
                            ' Exactly one card exists after saving and none after deleting.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "meslek WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.B_SIL.PerformClick()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "meslek WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            F.Close()

                            Dim L As GALBEREX.A_KAYLOG = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.A_KAYLOG)("MenuItem206")
                            L.Button1.PerformClick()
                            ' Single fails unless exactly one listed row carries the code.
                            Dim Satir As DataRow = CType(L.XGrid1.DataSource, DataTable).Rows.Cast(Of DataRow)().Single(Function(R) R("a_kod").ToString = KOD)
                            Assert.Equal("Silindi", Satir("a_islem").ToString)
                            Assert.Equal("Meslek Kartı", Satir("a_sistem").ToString)
                            Assert.Equal("ADMIN", Satir("ukod").ToString)
                            L.Close()
                        End Sub)
    End Sub

    ''' <summary>Dışarıya Veri Transferi (SQL_DB) writes a table into a data store file; emptied, the table is filled again from the file by Dışarıdan Veri Transferi (SQL_DB_IC).</summary>
    <Fact>
    Public Sub Tablo_dosyaya_verilip_dosyadan_geri_alinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("V")
                            ' The firm's own meslek table is exported and restored in full.
                            Dim Tablo As String = KUL.tfrm & "meslek"
                            Dim Dosya As String = IO.Path.Combine(IO.Path.GetTempPath(), KOD & ".vam")
                            ' The name holds a comma and single quotes, so the round trip through
                            ' the file has to keep both.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & Tablo & " (a_id, a_kod, a_adi) VALUES (-1, @KOD, @ADI)", "@KOD", KOD, "@ADI", "Ad, 'tırnak' " & KOD)
                            ' The count is taken after the insert, so the restored table must hold
                            ' the test row too.
                            Dim Adet As Integer = Oturum.Tablo("SELECT a_id FROM " & Tablo).Rows.Count
                            Dim F As GALBEREX.SQL_DB = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.SQL_DB)("MenuItem177")
                            F.ComboBox1.SelectedValue = Tablo
                            F.TextBox1.Text = Dosya
                            F.Button1.PerformClick()
                            F.Close()
                            ' Empties the whole table, so every row after the import comes from
                            ' the file.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & Tablo)
                            Dim G As GALBEREX.SQL_DB_IC = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.SQL_DB_IC)("MenuItem179")
                            G.TextBox1.Text = Dosya
                            G.Button1.PerformClick()
                            G.Close()
                            ' The temporary file is removed once it has been read back.
                            IO.File.Delete(Dosya)
                            Assert.Equal(Adet, Oturum.Tablo("SELECT a_id FROM " & Tablo).Rows.Count)
                            Assert.Equal("Ad, 'tırnak' " & KOD, NULA(Oturum.Tablo("SELECT a_adi FROM " & Tablo & " WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_adi"))
                        End Sub)
    End Sub

    ''' <summary>Bağlı Kullanıcılar (A_TINFO) lists the sign-in that GIRIS records (Giris_Cikis "G") as still connected, and after the exit ("C") as disconnected.</summary>
    <Fact>
    Public Sub Oturum_girisi_ve_cikisi_bagli_kullanicilarda_gorunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Records a sign-in for the current session, whose process id KUL.TPID
                            ' then holds.
                            GALBEREX.genel.Giris_Cikis("G")
                            Dim PID As String = KUL.TPID
                            Dim F As GALBEREX.A_TINFO = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.A_TINFO)("MenuItem218")
                            ' Reads DGV1's data source again on each call, so it counts rows for
                            ' this process after every refresh.
                            Dim Bagli = Function() CType(F.DGV1.DataSource, DataTable).Rows.Cast(Of DataRow)().Count(Function(R) R("a_pid").ToString = PID)
                            Assert.Equal(1, Bagli())
                            GALBEREX.genel.Giris_Cikis("C")
                            ' After the exit record, a refresh with the default filter lists no
                            ' row for this process.
                            F.Button11.PerformClick()
                            Assert.Equal(0, Bagli())
                            ' The third filter entry brings the exited session back into the list.
                            F.ComboBox1.SelectedIndex = 2
                            F.Button11.PerformClick()
                            Assert.Equal(1, Bagli())
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Kısayol Tanımları (A_KISAYOL): a menu item put on shortcut 15 is opened by the main window's fifteenth shortcut button; Sil empties the slot.</summary>
    <Fact>
    Public Sub Kisayol_dugmesi_secilen_menuyu_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As GALBEREX.A_KISAYOL = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.A_KISAYOL)("MenuItem208")
                            ' Index 14 is shortcut 15, since the combo counts from 0.
                            F.ComboBox1.SelectedIndex = 14
                            ' IndexOf returns -1 if the menu name is missing, and then the save
                            ' has nothing valid to store.
                            F.ComboBox2.SelectedIndex = F.ComboBox2.Items.IndexOf("Meslek Tanımları")
                            F.B_KAYIT.PerformClick()
                            ' Saved shortcuts are listed as "number - menu name".
                            Assert.Contains("15 - Meslek Tanımları", F.ListBox1.Items.Cast(Of Object).Select(Function(x) x.ToString))
                            GALBEREX.genel.F_ANA.Button15.PerformClick()
                            ' Single fails unless the button opened exactly one TANIM child.
                            Dim T As GALBEREX.TANIM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.TANIM)().Single()
                            ' The opened TANIM works on the firm's meslek table, so it is the
                            ' Meslek Tanımları card.
                            Assert.Equal(KUL.tfrm & "meslek", T.TABLO)
                            T.Close()
                            ' After Sil, the slot's entry is gone from the list.
                            F.B_SIL.PerformClick()
                            Assert.DoesNotContain("15 - Meslek Tanımları", F.ListBox1.Items.Cast(Of Object).Select(Function(x) x.ToString))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Kayıt Adetleri (A_KAYADET): a cash collection voucher (29) of today counts once more under its type.</summary>
    <Fact>
    Public Sub Kayit_adetleri_bugunku_kasa_fisini_sayar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Adds up a_max over every row whose a_id is 29, the cash collection
                            ' voucher type.
                            Dim Adet = Function(K As GALBEREX.A_KAYADET) CType(K.DG1.DataSource, DataTable).Rows.Cast(Of DataRow)().Where(Function(R) CInt(R("a_id")) = 29).Sum(Function(R) CDbl(R("a_max")))
                            ' Both start at -1; if the callback never runs, -1 + 1 = 0 is not -1
                            ' and the last check fails.
                            Dim Once As Double = -1, Sonra As Double = -1
                            ' Registered before the menu item opens A_KAYADET; the callback then
                            ' works on the open window.
                            Arayuz.Acilinca(Of GALBEREX.A_KAYADET)(Sub(K)
                                                                        K.Button3.PerformClick()
                                                                        Once = Adet(K)
                                                                        ' Inserts today's type 29 voucher with id -1 between
                                                                        ' the two counts, then deletes it after the second
                                                                        ' one.
                                                                        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_tarih) VALUES (29, -1, @TARIH)", "@TARIH", Date.Today)
                                                                        K.Button3.PerformClick()
                                                                        Sonra = Adet(K)
                                                                        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "nakitgc WHERE a_tur = 29 AND a_id = -1")
                                                                        ' Button1 is the callback's last step on the window.
                                                                        K.Button1.PerformClick()
                                                                    End Sub)
                            ' Finds MenuItem204 among all the main menu's items and clicks it,
                            ' which opens the window and triggers the callback.
                            GALBEREX.genel.F_ANA.Menu_Ogeleri(GALBEREX.genel.F_ANA.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem204").PerformClick()
                            ' Lets the window's work finish before the counts are compared.
                            Application.DoEvents()
                            ' Example: 7 vouchers of type 29 before and 8 after.
                            Assert.Equal(Once + 1, Sonra)
                        End Sub)
    End Sub

    ''' <summary>Stok Arama Sırası (A_STOK_BUL, from the firm card): "Barkod" moved first and saved heads the stock look-up's search fields; the standard order loaded again restores it.</summary>
    <Fact>
    Public Sub Stok_arama_sirasi_kaydedilip_stok_aramada_kullanilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim K As GALBEREX.FIRMA = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.FIRMA)("MenuItem93")
                            ' Button6 of the firm card opens A_STOK_BUL, which is then taken as
                            ' the only open one.
                            K.Button6.PerformClick()
                            Dim F As GALBEREX.A_STOK_BUL = Application.OpenForms.OfType(Of GALBEREX.A_STOK_BUL)().Single()
                            ' a_sira 0 puts Barkod ahead of every other field.
                            CType(F.DGV1.DataSource, DataTable).Select("a_baslik = 'Barkod'")(0)("a_sira") = 0
                            F.Button3.PerformClick()
                            Dim S As New GALBEREX.STOK_Y
                            S.Show()
                            ' Item 1, not item 0, is expected to be Barkod.
                            Assert.Equal("Barkod", S.ComboBox1.Items(1))
                            S.Close()
                            ' RadioButton2 with Button1 loads the standard order again, in which
                            ' Adı heads the list.
                            F.RadioButton2.Checked = True
                            F.Button1.PerformClick()
                            Assert.Equal("Adı", CType(F.DGV1.DataSource, DataTable).Rows(0)("a_baslik"))
                            F.Close()
                            K.Close()
                        End Sub)
    End Sub

    ''' <summary>Belge Numaraları (A_FISMAX): a counter's last number changed in the list is saved into the period's counter table.</summary>
    <Fact>
    Public Sub Belge_sayaci_degistirilip_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            ' A counter row keyed by the fresh code, so exactly one grid row
                            ' matches it; it starts at 5.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "maxid (a_tur, a_id, a_adi, a_max) VALUES (@KOD, -1, @KOD, 5)", "@KOD", KOD)
                            Dim F As GALBEREX.A_FISMAX = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.A_FISMAX)("MenuItem189")
                            Dim R As DataGridViewRow = F.DGV1.Rows.Cast(Of DataGridViewRow)().Single(Function(x) x.Cells("a_tur").Value.ToString = KOD)
                            ' The new last number is written into the grid cell, and B_KAYIT
                            ' stores it.
                            R.Cells("a_max").Value = 42
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Assert.Equal(42.0, NULN(Oturum.Tablo("SELECT a_max FROM " & KUL.tper & "maxid WHERE a_tur = @KOD", "@KOD", KOD), 0, "a_max"))
                        End Sub)
    End Sub

    ''' <summary>İş Ajandası (Ajanda): a note a document leaves (Ajanda_Kayit) for a day of the coming month is listed, and Sil takes it away.</summary>
    <Fact>
    Public Sub Ajanda_belgenin_notunu_listeler_ve_siler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Not_ As String = "Tahsil " & Oturum.Kod("A")
                            ' The note is dated five days ahead, formatted dd.MM.yyyy.
                            GALBEREX.AjandaIslem.Ajanda_Kayit(Date.Today.AddDays(5).ToString("dd.MM.yyyy"), 1, Not_, 24, -1)
                            Dim F As GALBEREX.Ajanda = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.Ajanda)("MenuItem257")
                            ' Reads the grid again on each call; FindIndex gives -1 once the note
                            ' is gone.
                            Dim Satir = Function() CType(F.XGrid1.DataSource, DataTable).Rows.Cast(Of DataRow)().ToList.FindIndex(Function(R) R("a_not").ToString = Not_)
                            Assert.NotEqual(-1, Satir())
                            ' Selects the note's row, so Sil deletes that note.
                            F.XGrid1.X_Secili_Satir = Satir()
                            F.B_SIL.PerformClick()
                            Assert.Equal(-1, Satir())
                            F.Close()
                        End Sub)
    End Sub
End Class
