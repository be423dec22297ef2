' Drives the GALBEREX stock forms as a user would, inside Arayuz.Calistir after Oturum.Ac, by
' filling boxes and clicking buttons, then checks what they wrote by querying tables under the
' KUL.tfrm and KUL.tper prefixes. Stok_Id and Depo read ids. Giris_Fisi and Cikis_Fisi save a
' one-line slip and hand back the form still open. Rapor runs one rapor_stok report and returns
' the data given to the newest FR_Goster. Count tests predict the next count id as the highest
' stsaymas id plus one, so each assumes no other count is saved in between.
Imports eyaz.eyazdll4

''' <summary>
''' Stock jobs: the stock count's depot box, the stock in/out slips' line amounts and removing a line,
''' the stock report kinds (special card list, count report, minimum stocks' code range, stock statement)
''' and the barcode label.
''' </summary>
Public Class Stok_Islem_Testleri
    ''' <summary>
    ''' Reads a_id from the first row of the card whose code is KOD. The tests use it to reach the
    ''' card's stkhdet lines and its stokdeg rows.
    ''' </summary>
    Private Shared Function Stok_Id(ByVal KOD As String) As Long
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD), 0, "a_id"))
    End Function

    ''' <summary>
    ''' Tests take row 0, so the depot they use is the one with the lowest id. Its a_kod is what the
    ''' count form's depot box is given.
    ''' </summary>
    Private Shared Function Depo() As DataTable
        Return Oturum.Tablo("SELECT a_id, a_kod FROM " & KUL.tfrm & "ambar ORDER BY a_id")
    End Function

    ''' <summary>The report of the kind chosen in rapor_stok for the code range KOD1..KOD2, as FR_Goster got it.</summary>
    Private Shared Function Rapor(ByVal Tur As String, ByVal KOD1 As String, ByVal KOD2 As String) As DataTable
        ' The report form is shown first, so the values set below land on a live form and Button1
        ' runs the report as a click would.
        Dim F As New GALBEREX.rapor_stok
        F.Show()
        ' ComboBox4 is set by its text, which is Tur passed through Sozlukde_Bul with L_LISAN. The
        ' kind names the tests give must therefore match the kinds the form lists.
        F.ComboBox4.Text = Sozlukde_Bul(Tur, L_LISAN)
        F.TextBox2.Text = KOD1
        F.TextBox3.Text = KOD2
        F.Button1.PerformClick()
        ' Running the report opens an FR_Goster window as an MDI child of F_ANA. Last picks the
        ' newest one, which is the one this click opened.
        Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
        Dim VERI As DataTable = R.R_VERI
        ' R_VERI is read before the viewer closes. The viewer is closed before the report form, so
        ' no window is left for the next Last lookup.
        R.Close()
        F.Close()
        Return VERI
    End Function

    <Fact>
    Public Sub Sayim_fisi_secilen_depoyla_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim D As DataTable = Depo()
                            ' The count the form is about to save is expected under the highest
                            ' stsaymas id plus one. If the highest id is 41, the test types 42 and
                            ' then looks up row 42.
                            Dim NO As Long = CLng(NULN(Oturum.Tablo("SELECT MAX(a_id) AS M FROM " & KUL.tper & "stsaymas"), 0, "M")) + 1
                            Dim F As New GALBEREX.STOK_SAYIM
                            F.Show()
                            ' Page 1 is the count's entry page. The number box and the depot box
                            ' are filled there directly instead of through Ekle.
                            F.TabControl1.SelectedIndex = 1
                            F.TextBox3.Text = NO
                            F.HL_LISTE1.T_Kod.Text = NULA(D, 0, "a_kod")
                            ' Birak fires the box's leave handling, so the form looks up the depot
                            ' by the typed code before Button7 saves the count header.
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            F.Button7.PerformClick()
                            ' Exactly one header must carry the typed number. Its a_depo_id must
                            ' be the id of the same depot row whose code was typed.
                            Dim M As DataTable = Oturum.Tablo("SELECT a_depo_id FROM " & KUL.tper & "stsaymas WHERE a_id = @ID", "@ID", NO)
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(NULN(D, 0, "a_id"), NULN(M, 0, "a_depo_id"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Sayim_onayi_farki_stoka_yazar_iptali_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim D As DataTable = Depo()
                            ' A fresh card is used, so the 5 counted below is also the whole
                            ' difference between counted and on hand.
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim NO As Long = CLng(NULN(Oturum.Tablo("SELECT MAX(a_id) AS M FROM " & KUL.tper & "stsaymas"), 0, "M")) + 1
                            Dim F As New GALBEREX.STOK_SAYIM
                            F.Show()
                            F.TabControl1.SelectedIndex = 1
                            F.TextBox3.Text = NO
                            F.HL_LISTE1.T_Kod.Text = NULA(D, 0, "a_kod")
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            F.Button7.PerformClick()
                            ' 5 counted of a stock with none on hand (its a_selo is empty)
                            F.TextBox6.Text = KOD
                            ' Leaving the stock box makes the form load the card before the
                            ' quantity is typed.
                            Olay_Yardim.Birak(F.TextBox6)
                            F.TextBox7.Text = "5"
                            ' Enter in TextBox8 is what takes the line with the 5 typed in
                            ' TextBox7. The last test in this class sends the same key with
                            ' TextBox7 empty.
                            Olay_Yardim.Enter_Bas(F.TextBox8)
                            Dim SQL As String = "SELECT a_kalan FROM " & KUL.tfrm & "stok WHERE a_kod = @K"
                            ' Button1 approves the count. After it, the card's a_kalan must read 5
                            ' (none on hand plus 5 counted) and the header's a_kesin must be 1.
                            F.Button1.PerformClick()
                            Assert.Equal(5.0, NULD(Oturum.Tablo(SQL, "@K", KOD), 0, "a_kalan"), 2)
                            Assert.Equal(1L, NULN(Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stsaymas WHERE a_id = @ID", "@ID", NO), 0, "a_kesin"))
                            ' Once approved, Button1's caption turns to XL_ONAYIPTAL, so a second
                            ' click on the same button cancels the approval.
                            Assert.Equal(XL_ONAYIPTAL, F.Button1.Text)
                            F.Button1.PerformClick()
                            ' Cancelling must bring a_kalan back to 0 and leave no stkhdet line
                            ' for the card. The approval's movement is therefore removed, not
                            ' offset by a reverse line.
                            Assert.Equal(0.0, NULD(Oturum.Tablo(SQL, "@K", KOD), 0, "a_kalan"), 2)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", Stok_Id(KOD)).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Ekle opens a new numbered count on the İşlem page; Kapat lists it again. Düzelt shuts the list page and locks the
    ''' count; Kapat opens the page and frees the count.
    ''' </summary>
    <Fact>
    Public Sub Sayim_ekle_ve_kapat_listeye_doner()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim D As DataTable = Depo()
                            Dim NO As Long = CLng(NULN(Oturum.Tablo("SELECT MAX(a_id) AS M FROM " & KUL.tper & "stsaymas"), 0, "M")) + 1
                            Dim F As New GALBEREX.STOK_SAYIM
                            F.Show()
                            ' Button3 (Ekle) must switch to page 1 and prefill the number box with
                            ' the predicted next id.
                            F.Button3.PerformClick()
                            Assert.Equal(1, F.TabControl1.SelectedIndex)
                            Assert.Equal(CStr(NO), F.TextBox3.Text)
                            F.HL_LISTE1.T_Kod.Text = NULA(D, 0, "a_kod")
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            ' After Button7 saves the header, Button8 (Kapat) must return to the
                            ' list page and enable the number box again.
                            F.Button7.PerformClick()
                            F.Button8.PerformClick()
                            Assert.Equal(0, F.TabControl1.SelectedIndex)
                            Assert.True(F.TextBox3.Enabled)
                            ' Listing with the saved number in TextBox1 must give exactly one row,
                            ' the count just saved.
                            F.TextBox1.Text = NO
                            F.Button2.PerformClick()
                            Assert.Equal(1, F.DGV1.Rows.Count)
                            ' Button4 (Düzelt) opens the listed count. The list page is disabled,
                            ' and a kilit row with a_form SAYIM and the count's id is written.
                            F.Button4.PerformClick()
                            Assert.False(F.TabControl1.TabPages(0).Enabled)
                            Dim KILIT As String = "SELECT a_id FROM " & KUL.tfrm & "kilit WHERE a_form = N'SAYIM' AND a_id = @ID"
                            Assert.Equal(1, Oturum.Tablo(KILIT, "@ID", NO).Rows.Count)
                            ' Kapat on an opened count must both re-enable the list page and
                            ' delete that kilit row, so the lock does not outlive the editing.
                            F.Button8.PerformClick()
                            Assert.True(F.TabControl1.TabPages(0).Enabled)
                            Assert.Equal(0, F.TabControl1.SelectedIndex)
                            Assert.Equal(0, Oturum.Tablo(KILIT, "@ID", NO).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A line typed into a new stock in slip: quantity 3 at the unit price 7.5 typed over the card's.</summary>
    Friend Shared Function Giris_Fisi(ByVal KOD As String) As GALBEREX.STOK_ISLEM_G
        Dim G As New GALBEREX.STOK_ISLEM_G
        G.Show()
        ' Button3 starts a new slip. ComboBox2 then takes the slip kind; the same value 6 is what
        ' the list tests filter by and what the stkhmas check expects in a_tur.
        G.Button3.PerformClick()
        G.ComboBox2.SelectedValue = 6
        G.TextBox6.Text = KOD
        ' Leaving the code box loads the card, which fills the line's fields before the quantity
        ' is typed.
        Olay_Yardim.Birak(G.TextBox6)
        G.TextBox10.Text = "3"
        Olay_Yardim.Enter_Bas(G.TextBox10)
        ' The price is typed only after Enter in the quantity box, so it lands after the card's
        ' own price has been filled in. The line amount becomes 3 × 7.5 = 22.5.
        G.TextBox15.Text = "7.5"
        ' SimpleButton6 saves the slip. The form is returned open so callers can read its number
        ' from TextBox7 and its id from K_ID.
        G.SimpleButton6.PerformClick()
        Return G
    End Function

    ''' <summary>The same line typed into a new stock out slip.</summary>
    Friend Shared Function Cikis_Fisi(ByVal KOD As String) As GALBEREX.STOK_ISLEM_C
        Dim C As New GALBEREX.STOK_ISLEM_C
        C.Show()
        ' Unlike the in slip, the out slip form is switched to page 1 before Button3. ComboBox2
        ' takes value 1, which the out slip list test filters by.
        C.TabControl1.SelectedIndex = 1
        C.Button3.PerformClick()
        C.ComboBox2.SelectedValue = 1
        C.TextBox6.Text = KOD
        Olay_Yardim.Birak(C.TextBox6)
        C.TextBox10.Text = "3"
        Olay_Yardim.Enter_Bas(C.TextBox10)
        C.TextBox15.Text = "7.5"
        ' This form saves with SimpleButton5, not SimpleButton6 as on the in slip form.
        C.SimpleButton5.PerformClick()
        Return C
    End Function

    <Fact>
    Public Sub Giris_fisi_satiri_yazilan_fiyatla_tutarlanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Giris_Fisi(KOD).Close()
                            Dim D As DataTable = Oturum.Tablo("SELECT a_brmfiy, a_tutar FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", Stok_Id(KOD))
                            Assert.Equal(1, D.Rows.Count)
                            ' One stkhdet line must hold the typed unit price 7.5 and the amount 3
                            ' × 7.5 = 22.5.
                            Assert.Equal(7.5, NULD(D, 0, "a_brmfiy"), 2)
                            Assert.Equal(22.5, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Cikis_fisi_satiri_yazilan_fiyatla_tutarlanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim C As GALBEREX.STOK_ISLEM_C = Cikis_Fisi(KOD)
                            C.Close()
                            Dim D As DataTable = Oturum.Tablo("SELECT a_gc, a_tutar FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", Stok_Id(KOD))
                            Assert.Equal(1, D.Rows.Count)
                            ' The out slip line is marked C in a_gc and carries the same 22.5
                            ' amount.
                            Assert.Equal("C", NULA(D, 0, "a_gc"))
                            Assert.Equal(22.5, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Listeden_acilan_giris_fisinden_satir_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim G As GALBEREX.STOK_ISLEM_G = Giris_Fisi(KOD)
                            ' TextBox7 holds the saved slip's number. Button8 leaves for the list
                            ' page, where ComboBox1 value 6 and that number narrow the list to
                            ' this slip.
                            Dim ISLEM As String = G.TextBox7.Text
                            G.Button8.PerformClick()
                            G.ComboBox1.SelectedValue = 6
                            G.TextBox4.Text = ISLEM
                            G.Button2.PerformClick()
                            ' The first row's cell is made current, so Button4 opens that row's
                            ' slip.
                            G.DGV1.CurrentCell = G.DGV1.Rows(0).Cells("a_kod")
                            G.Button4.PerformClick()
                            ' The reopened slip must show its one line and offer Button13, which
                            ' removes it. After the form closes, the card must have no stkhdet
                            ' line left.
                            Assert.Equal(1, G.DG2.RowCount)
                            Assert.True(G.Button13.Visible)
                            G.Button13.PerformClick()
                            G.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", Stok_Id(KOD)).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Listeden_acilan_cikis_fisi_satirlariyla_gelir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim C As GALBEREX.STOK_ISLEM_C = Cikis_Fisi(Belge_Yardim.Stok_Ac(18, 10))
                            ' The slip id in K_ID is kept to prove that the list reopens the very
                            ' same slip.
                            Dim ISLEM As String = C.TextBox7.Text, ID As String = C.K_ID.Text
                            C.Button8.PerformClick()
                            C.ComboBox1.SelectedValue = 1
                            C.TextBox4.Text = ISLEM
                            C.Button2.PerformClick()
                            Assert.Equal(1, C.DGV1.RowCount)
                            C.DGV1.CurrentCell = C.DGV1.Rows(0).Cells("a_kod")
                            C.Button4.PerformClick()
                            Assert.Equal(ID, C.K_ID.Text)
                            Assert.Equal(1, C.DG2.RowCount)
                            ' The stut column of the reopened line must give back the saved amount
                            ' 3 × 7.5 = 22.5.
                            Assert.Equal(22.5, C.DG2.X_NULD(0, "stut"), 2)
                            C.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Listeden_secilen_giris_fisi_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim G As GALBEREX.STOK_ISLEM_G = Giris_Fisi(KOD)
                            ' Val turns K_ID's text into the header id that is checked in stkhmas
                            ' below.
                            Dim ISLEM As String = G.TextBox7.Text, ID As Long = Val(G.K_ID.Text)
                            G.Button8.PerformClick()
                            G.ComboBox1.SelectedValue = 6
                            G.TextBox4.Text = ISLEM
                            G.Button2.PerformClick()
                            G.DGV1.CurrentCell = G.DGV1.Rows(0).Cells("a_kod")
                            ' Button5 deletes the slip chosen on the list page without opening it.
                            G.Button5.PerformClick()
                            G.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", Stok_Id(KOD)).Rows.Count)
                            ' Both the lines and the header row with a_gc G, a_tur 6 and this id
                            ' must be gone.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhmas WHERE a_gc = 'G' AND a_tur = 6 AND a_id = @ID", "@ID", ID).Rows.Count)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Stok_ekstresi_araliktaki_hareketleri_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Giris_Fisi(KOD).Close()
                            ' The statement for the range KOD..KOD must list the single movement
                            ' from the in slip, with 3 entered.
                            Dim VERI As DataTable = Rapor("Stok Ekstra Raporu", KOD, KOD)
                            Assert.Equal(1, VERI.Rows.Count)
                            Assert.Equal(3.0, NULD(VERI, 0, "a_giren"), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Minimum_altindaki_stoklar_kod_araligina_uyar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim D As Long = NULN(Depo(), 0, "a_id")
                            Dim KOD1 As String = Belge_Yardim.Stok_Ac(18, 10), KOD2 As String = Belge_Yardim.Stok_Ac(18, 10)
                            For Each K As String In {KOD1, KOD2}
                                ' Each card gets a stokdeg row in the lowest-id depot with 1 on
                                ' hand against a minimum of 5, so both cards are below their
                                ' minimum.
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_kalan, a_minstok, a_maxstok) VALUES (@S, @D, 1, 5, 0)", "@S", Stok_Id(K), "@D", D)
                            Next
                            ' The range KOD1..KOD1 must leave out KOD2, although KOD2 is also
                            ' below its minimum. This proves the code range filters the report.
                            Dim VERI As DataTable = Rapor("Minimum  Altındaki Stoklar", KOD1, KOD1)
                            Assert.Equal(1, VERI.Rows.Count)
                            Assert.Equal(KOD1, NULA(VERI, 0, "a_kod"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Stok_kart_listesi_ozel_araliktaki_kartlari_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD1 As String = Belge_Yardim.Stok_Ac(18, 10), KOD2 As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' Two cards exist, but the range covers only KOD1, so the list must
                            ' hold that card alone.
                            Dim VERI As DataTable = Rapor("Stok Kart Listesi Özel", KOD1, KOD1)
                            Assert.Equal(1, VERI.Rows.Count)
                            Assert.Equal(KOD1, NULA(VERI, 0, "a_kod"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Stok_sayim_raporu_sayim_satirlarini_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim NO As Long = CLng(NULN(Oturum.Tablo("SELECT MAX(a_id) AS M FROM " & KUL.tper & "stsaymas"), 0, "M")) + 1
                            ' The count header and its one line are written straight into stsaymas
                            ' and stsaydet: 2 on hand, 5 counted, and a difference of 5 − 2 = 3.
                            ' a_bno takes the card's code.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stsaymas (a_id, a_bno, a_depo_id, a_tarih, a_tutar, a_kesin) VALUES (@ID, @BNO, @D, @T, 0, 0)",
                                "@ID", NO, "@BNO", KOD, "@D", NULN(Depo(), 0, "a_id"), "@T", Date.Today)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stsaydet (a_id, a_sira, a_stok_id, a_mevcut, a_sayilan, a_miktar) VALUES (@ID, 1, @S, 2, 5, 3)",
                                "@ID", NO, "@S", Stok_Id(KOD))
                            ' The report runs with an empty code range and may return lines of
                            ' other counts too, so the row is picked out by the card's code.
                            Dim VERI As DataTable = Rapor("Stok Sayım Raporu", "", "")
                            Dim R As DataRow() = VERI.Select("a_kod = '" & KOD & "'")
                            Assert.Equal(1, R.Length)
                            ' The counted quantity 5 must come through in a_sayilan.
                            Assert.Equal(5.0, CDbl(R(0)("a_sayilan")), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Barkod_etiketi_yaziciya_gider()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Klasor As String = AppDomain.CurrentDomain.BaseDirectory
                            Dim Eski As String = Environment.CurrentDirectory
                            ' The label output is looked for as etiket_yazici.txt in the program
                            ' folder, so the current directory is set there while the label
                            ' prints. Any old file is deleted first so it cannot satisfy the
                            ' check.
                            Environment.CurrentDirectory = Klasor
                            Dim Yazici As String = IO.Path.Combine(Klasor, "etiket_yazici.txt")
                            If IO.File.Exists(Yazici) Then IO.File.Delete(Yazici)
                            ' A fresh code from Oturum.Kod is printed, so finding it in the file
                            ' ties the file to this run.
                            Dim KOD As String = Oturum.Kod("8")
                            Dim B As New GALBEREX.barkod1
                            B.Show()
                            B.TextBox5.Text = KOD
                            B.Button1.PerformClick()
                            B.Close()
                            ' The earlier current directory is restored before waiting.
                            Environment.CurrentDirectory = Eski
                            Dim Son As Date = Now.AddSeconds(10)
                            ' The file may be written after the click returns, so the loop polls
                            ' every 100 ms for up to 10 seconds until the file holds the code. If
                            ' the file never appears, the read below throws; if it appears without
                            ' the code, the Contains check fails.
                            While Now < Son AndAlso Not (IO.File.Exists(Yazici) AndAlso IO.File.ReadAllText(Yazici).Contains(KOD))
                                Threading.Thread.Sleep(100)
                            End While
                            Dim Etiket As String = IO.File.ReadAllText(Yazici)
                            Assert.Contains(KOD, Etiket)
                            Assert.Contains("Parti No : 001", Etiket)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A count of a depot that holds 4 of a stock (moved in by a transfer): Sayılmayanları Bul lists the stock, Fişe Aktar
    ''' writes it to the count as 0 counted, and the approval takes the 4 out of the depot.
    ''' </summary>
    <Fact>
    Public Sub Sayilmayan_stok_sayima_aktarilir_onayla_sifirlanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Two new depots are opened: Cikis is the source of the transfer and
                            ' DEPO the counted one, so DEPO holds only what this test moves into
                            ' it.
                            Dim Cikis As Long = Depo_Trans_Testleri.Depo_Ac(), DEPO As Long = Depo_Trans_Testleri.Depo_Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim T As New GALBEREX.DEPO_TRANS
                            T.Show()
                            T.Button3.PerformClick()
                            Depo_Trans_Testleri.Sec(T.CDEPO, Cikis)
                            Depo_Trans_Testleri.Sec(T.GDEPO, DEPO)
                            ' Row 0 of the transfer grid gets the card and quantity 4. Saving the
                            ' transfer puts 4 of the card in DEPO.
                            Belge_Yardim.Hucre_Yaz(T.XDG2, 0, "skod", KOD)
                            Belge_Yardim.Hucre_Yaz(T.XDG2, 0, "sbrmmik", 4)
                            T.BFis_Kaydet.PerformClick()
                            T.Close()
                            Dim NO As Long = CLng(NULN(Oturum.Tablo("SELECT MAX(a_id) AS M FROM " & KUL.tper & "stsaymas"), 0, "M")) + 1
                            Dim F As New GALBEREX.STOK_SAYIM
                            F.Show()
                            F.TabControl1.SelectedIndex = 1
                            F.TextBox3.Text = NO
                            ' VT_BILGI looks up DEPO's a_kod in ambar by its a_id, and the count
                            ' form's depot box takes that code.
                            F.HL_LISTE1.T_Kod.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", DEPO)
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            F.Button7.PerformClick()
                            ' In order: Button16 lists the uncounted stocks, Button19 moves them
                            ' onto the count as 0 counted, and Button1 approves.
                            F.Button16.PerformClick()
                            F.Button19.PerformClick()
                            F.Button1.PerformClick()
                            F.Close()
                            Dim L As DataTable = Oturum.Tablo("SELECT a_mevcut, a_sayilan, a_miktar FROM " & KUL.tper & "stsaydet WHERE a_id = @ID", "@ID", NO)
                            Assert.Equal(1, L.Rows.Count)
                            ' The line must hold 4 on hand, 0 counted and a difference of 0 − 4 =
                            ' −4. The approval must leave 0 of the card in DEPO's stokdeg row.
                            Assert.Equal({4.0, 0.0, -4.0}, {NULD(L, 0, "a_mevcut"), NULD(L, 0, "a_sayilan"), NULD(L, 0, "a_miktar")})
                            Assert.Equal(0.0, NULD(Oturum.Tablo("SELECT a_kalan FROM " & KUL.tfrm & "stokdeg WHERE a_id = @S AND a_ambid = @D", "@S", Stok_Id(KOD), "@D", DEPO), 0, "a_kalan"))
                        End Sub)
    End Sub

    ''' <summary>
    ''' The count's Sanal Kayıt writes each stock on hand in the depot as 0 counted: 4 at the purchase price 10 is -4
    ''' short, an amount of -40.
    ''' </summary>
    <Fact>
    Public Sub Sanal_kayit_tutari_farkla_ayni_isaretlidir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cikis As Long = Depo_Trans_Testleri.Depo_Ac(), DEPO As Long = Depo_Trans_Testleri.Depo_Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' a_reftip as the stock card saves it; Sanal Kayıt leaves out stocks without one
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_reftip = N'' WHERE a_kod = @K", "@K", KOD)
                            Dim T As New GALBEREX.DEPO_TRANS
                            T.Show()
                            T.Button3.PerformClick()
                            Depo_Trans_Testleri.Sec(T.CDEPO, Cikis)
                            Depo_Trans_Testleri.Sec(T.GDEPO, DEPO)
                            Belge_Yardim.Hucre_Yaz(T.XDG2, 0, "skod", KOD)
                            Belge_Yardim.Hucre_Yaz(T.XDG2, 0, "sbrmmik", 4)
                            T.BFis_Kaydet.PerformClick()
                            T.Close()
                            Dim NO As Long = CLng(NULN(Oturum.Tablo("SELECT MAX(a_id) AS M FROM " & KUL.tper & "stsaymas"), 0, "M")) + 1
                            Dim F As New GALBEREX.STOK_SAYIM
                            F.Show()
                            F.TabControl1.SelectedIndex = 1
                            F.TextBox3.Text = NO
                            F.HL_LISTE1.T_Kod.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", DEPO)
                            Olay_Yardim.Birak(F.HL_LISTE1.T_Kod)
                            F.Button7.PerformClick()
                            ' Button15 is Sanal Kayıt. No approval follows, so only the written
                            ' line is checked.
                            F.Button15.PerformClick()
                            F.Close()
                            Dim L As DataTable = Oturum.Tablo("SELECT a_miktar, a_tutar FROM " & KUL.tper & "stsaydet WHERE a_id = @ID", "@ID", NO)
                            Assert.Equal(1, L.Rows.Count)
                            ' The difference and the amount share a sign: −4 × 10 = −40.
                            Assert.Equal({-4.0, -40.0}, {NULD(L, 0, "a_miktar"), NULD(L, 0, "a_tutar")})
                        End Sub)
    End Sub

    ''' <summary>A key in the price box of a cleared count, whose quantity box is empty, is taken like any other.</summary>
    <Fact>
    Public Sub Sayimda_bos_miktarla_fiyat_tusu_kabul_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.STOK_SAYIM
                            F.Show()
                            ' A new form shows no saved count, and TextBox7 is emptied before
                            ' Enter is pressed in TextBox8.
                            F.TextBox7.Text = ""
                            Olay_Yardim.Enter_Bas(F.TextBox8)
                            ' Messages are collected in Oturum.Mesajlar. The key must reach the
                            ' unsaved-document warning rather than stop on the empty quantity.
                            Assert.Contains("Belge henüz kaydedilmemiş", String.Join("|", Oturum.Mesajlar))
                            F.Close()
                        End Sub)
    End Sub
End Class
