' Drives the program's definition cards and documents the way a user would, inside
' Arayuz.Calistir, and then reads back what they wrote with parameterized queries through
' Oturum.Tablo. Each test first calls Oturum.Ac and, where it creates a card, takes a code from
' Oturum.Kod and filters its queries on that code, so the assertions look only at rows carrying
' that code. Most cards are saved with the same sequence: type the code, click B_BUL, fill the
' name, click B_KAYIT. Rows the forms do not write themselves are put straight into tables with
' Global.SqlServer.Veritabani.Calistir on B_SQL. Messages the forms show are checked through
' Oturum.Mesajlar.
Imports eyaz.eyazdll4

''' <summary>
''' Cards and documents whose columns and seed rows the schema (src/Veritabani) must hold as the program writes and
''' reads them: the definition cards' first save, depot, bank, OTV and special day types stored by name, movement states in use, payment types beside the system's
''' own, the trial balance by account class, the cheque slip search and the
''' document locks.
''' </summary>
Public Class Sema_Testleri

    ''' <summary>
    ''' Three cards are saved in turn under one code, and each stored type is compared with what was
    ''' picked on the form.
    ''' </summary>
    <Fact>
    Public Sub Depo_bankasi_ve_otv_turu_adiyla_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kod As String = Oturum.Kod("T")
                            Dim A As New GALBEREX.AMBAR
                            A.Show()
                            A.TextBox1.Text = Kod
                            A.B_BUL.PerformClick()
                            A.TextBox2.Text = "Depo " & Kod
                            ' The depot type is chosen by list position 1, and the stored a_tip
                            ' must then equal XL_DEPOREZERV, so this test ties that position of
                            ' CDEPO to that constant.
                            A.CDEPO.SelectedIndex = 1
                            A.B_KAYIT.PerformClick()
                            A.Close()
                            Assert.Equal(XL_DEPOREZERV, NULA(Oturum.Tablo("SELECT a_tip FROM " & KUL.tfrm & "ambar WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_tip"))

                            Dim B As New GALBEREX.BANKA
                            B.Show()
                            B.TextBox1.Text = Kod
                            B.B_BUL.PerformClick()
                            B.TextBox2.Text = "Banka " & Kod
                            B.ComboBox1.SelectedIndex = 1
                            B.B_KAYIT.PerformClick()
                            ' This check runs before Close: after the save the combo must still
                            ' show LX_BANKAKREDI, and the banka row's a_tur must hold that same
                            ' value.
                            Assert.Equal(LX_BANKAKREDI, B.ComboBox1.Text)
                            B.Close()
                            Assert.Equal(LX_BANKAKREDI, NULA(Oturum.Tablo("SELECT a_tur FROM " & KUL.tfrm & "banka WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_tur"))

                            Dim O As New GALBEREX.OTV
                            O.Show()
                            O.TextBox1.Text = Kod
                            O.B_BUL.PerformClick()
                            O.TextBox2.Text = "ÖTV " & Kod
                            ' The OTV type is set by its text rather than by index, with 10 as the
                            ' rate in TextBox3; a_tur must keep the word "Oran" itself.
                            O.ComboBox1.Text = "Oran"
                            O.TextBox3.Text = "10"
                            O.B_KAYIT.PerformClick()
                            O.Close()
                            Assert.Equal("Oran", NULA(Oturum.Tablo("SELECT a_tur FROM " & KUL.tfrm & "otv WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_tur"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Carinin_ozel_gunu_tipinin_adiyla_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kod As String = Oturum.Kod("G")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            ' On this card S_Ekle is clicked before the code is typed and looked
                            ' up with B_BUL.
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = Kod
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Cari " & Kod
                            ' The grid row's four cells are today's date, "Doğum", an empty cell
                            ' and "Doğum Günü"; the test expects the last of these in a_tip.
                            F.tbl_ozelgun.Rows.Add(Date.Today, "Doğum", "", "Doğum Günü")
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' The special day is found through its owner, with ozelgun.a_mus_id
                            ' joined to the card's a_id, so a count of exactly one means a single
                            ' day was written for this card, with no duplicate.
                            Dim G As DataTable = Oturum.Tablo("SELECT g.a_tip FROM " & KUL.tfrm & "ozelgun g JOIN " & KUL.tfrm & "cari c ON c.a_id = g.a_mus_id WHERE c.a_kod = @KOD", "@KOD", Kod)
                            Assert.Equal(1, G.Rows.Count)
                            Assert.Equal("Doğum Günü", NULA(G, 0, "a_tip"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Tanim_kartlari_yeni_veritabaninda_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kod As String = Oturum.Kod("N")
                            ' MESAJTIP, MESAJSABLON and OZELGUN each go through the shared show,
                            ' code, B_BUL, name, B_KAYIT and close sequence on one line, all under
                            ' the same code.
                            Dim F2 As New GALBEREX.MESAJTIP : F2.Show() : F2.TextBox1.Text = Kod : F2.B_BUL.PerformClick() : F2.TextBox2.Text = "Tür " & Kod : F2.B_KAYIT.PerformClick() : F2.Close()
                            Dim F3 As New GALBEREX.MESAJSABLON : F3.Show() : F3.TextBox1.Text = Kod : F3.B_BUL.PerformClick() : F3.TextBox2.Text = "Tür " & Kod : F3.B_KAYIT.PerformClick() : F3.Close()
                            Dim F4 As New GALBEREX.OZELGUN : F4.Show() : F4.TextBox1.Text = Kod : F4.B_BUL.PerformClick() : F4.TextBox2.Text = "Tür " & Kod : F4.B_KAYIT.PerformClick() : F4.Close()
                            ' The OZELGUN card's rows are looked up in ozelguntan, which is a
                            ' different table from the ozelgun table used for a customer's own
                            ' days in the test above.
                            For Each T As String In {"mesajtip", "mesajsablon", "ozelguntan"}
                                Assert.Equal(1, Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & T & " WHERE a_kod = @KOD", "@KOD", Kod).Rows.Count)
                            Next
                        End Sub)
    End Sub

    <Fact>
    Public Sub Hareket_satirinda_kullanilan_durum_silinemez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kod As String = Oturum.Kod("H")
                            Dim F As New GALBEREX.HAREKETTUR
                            F.Show()
                            F.TextBox1.Text = Kod
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Durum " & Kod
                            ' The state is saved first so that the movement line inserted below
                            ' can name it.
                            F.B_KAYIT.PerformClick()
                            ' a stock receipt line in that state, as the slip writes its line's state name
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkgdet (a_tur, a_id, a_sira, a_durum) VALUES (6, -1, 1, @D)", "@D", "Durum " & Kod)
                            ' The card is looked up again by code before B_SIL, so the delete
                            ' targets the saved record.
                            F.TextBox1.Text = Kod
                            F.B_BUL.PerformClick()
                            F.B_SIL.PerformClick()
                            F.Close()
                            ' The refusal shows in two places: the message collected in
                            ' Oturum.Mesajlar, and the harekettur row that is still there under
                            ' its code.
                            Assert.Contains("Kullanımda olan bir kaydı silemezsiniz.", Oturum.Mesajlar)
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "harekettur WHERE a_kod = @KOD", "@KOD", Kod).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Yeni_odeme_turu_sistemin_turlerinden_ayri_numara_alir_ve_duzeltilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kod As String = Oturum.Kod("O")
                            Dim F As New GALBEREX.ODETUR
                            F.Show()
                            F.TextBox1.Text = Kod
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Tür " & Kod
                            ' After the first save the same code is looked up again with B_BUL, so
                            ' the second B_KAYIT is expected to change the name of that type.
                            F.B_KAYIT.PerformClick()
                            F.TextBox1.Text = Kod
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Düzeltilen " & Kod
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            ' No message may contain "Sistem Tarafından", and a_adi must carry the
                            ' edited name, so the edit has to go through as an ordinary save.
                            Assert.DoesNotContain(Oturum.Mesajlar, Function(M) M.Contains("Sistem Tarafından"))
                            Assert.Equal("Düzeltilen " & Kod, NULA(Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "odetur WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_adi"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Mizan_hesap_sinifi_duzeyinde_satir_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.rapor_muhasebe
                            ' The report form is made a child of GALBEREX.genel.F_ANA before it is
                            ' shown and its combos are set.
                            F.MdiParent = GALBEREX.genel.F_ANA
                            F.Show()
                            F.ComboBox4.Text = "Tarih Arası Mizan"
                            ' "Tarih Arası Mizan" picks the report in ComboBox4, ComboBox5 is
                            ' given the value -2, and Button1 builds the report.
                            F.ComboBox5.SelectedValue = -2
                            F.Button1.PerformClick()
                            F.Close()
                            ' The result opens in its own FR_Goster window, and the most recently
                            ' opened one is taken. R_VERI is read before that window closes, and
                            ' nine rows are expected at the class level.
                            Dim R As GALBEREX.FR_Goster = Application.OpenForms.OfType(Of GALBEREX.FR_Goster).Last
                            Dim Siniflar As DataTable = R.R_VERI
                            R.Close()
                            Assert.Equal(9, Siniflar.Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cek_bordrosu_aramada_turuyle_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Cari_Ac supplies the customer code, and the slip is saved with only
                            ' TextBox3 filled.
                            Dim Cari As String = Cari_Ac()
                            Dim B As New GALBEREX.CSBORDRO
                            B.Show()
                            B.TextBox3.Text = Cari
                            B.B_KAYIT.PerformClick()
                            B.Close()
                            Dim F As New GALBEREX.CSBORDRO_Y
                            F.Show()
                            ' The search field "Cari Kodu" is matched "Eşit" on the code. DGV1's
                            ' DataSource is cast to a DataTable before Close, and it must hold
                            ' just this one slip, with "ÇG" in isltur.
                            F.ComboBox1.Text = "Cari Kodu"
                            F.ComboBox4.Text = "Eşit"
                            F.TextBox1.Text = Cari
                            F.XBUL.PerformClick()
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            F.Close()
                            Assert.Equal(1, L.Rows.Count)
                            Assert.Equal("ÇG", NULA(L, 0, "isltur"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Evrak_kilidi_pencere_yeniden_acilinca_korunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.Islem_Kilitle
                            F.Show()
                            ' Row 0's a_tarih is set through the grid view, and Button7 saves it.
                            F.DGV1.GridView1.SetRowCellValue(0, "a_tarih", Date.Today)
                            F.Button7.PerformClick()
                            F.Close()
                            ' A second Islem_Kilitle is opened and closed before the query, so
                            ' loading the window again must leave the stored lock in place: row
                            ' a_id 1 must still hold a_onay 1.
                            Dim G As New GALBEREX.Islem_Kilitle
                            G.Show()
                            G.Close()
                            Dim K As DataTable = Oturum.Tablo("SELECT a_onay FROM " & KUL.tfrm & "evrak_kesin WHERE a_id = 1")
                            Assert.Equal(1, K.Rows.Count)
                            Assert.Equal(1.0, NULD(K, 0, "a_onay"))
                        End Sub)
    End Sub
End Class
