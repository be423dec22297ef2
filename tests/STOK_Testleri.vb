' Drives the stock card form STOK, and the forms it opens, through their buttons and boxes.
' Results are then checked either in the database through Oturum.Tablo or in the grids and report
' windows the forms fill. Kart_Kaydet is the shared first step: it fills and saves a card and
' returns its row read back by code, which most tests keep for the a_id. Dialogs that a button
' opens are answered by handlers registered with Arayuz.Acilinca before the click. Report output
' is read from the newest FR_Goster among the main form's MDI children.
Imports eyaz.eyazdll4

''' <summary>The stock card (STOK): saved, found by its code, a second card with the same code refused, deleted.</summary>
Public Class STOK_Testleri
    ''' <summary>
    ''' Fills the four fields a card needs into whatever STOK form it is given and presses save. It
    ''' then reads the card back by code instead of trusting the form, so callers see what reached
    ''' the table: one row after a save, still the first card's row when the code already existed,
    ''' and no row if nothing was saved.
    ''' </summary>
    Friend Shared Function Kart_Kaydet(ByVal F As GALBEREX.STOK, ByVal KOD As String, ByVal AD As String) As DataTable
        F.TextBox1.Text = KOD
        F.TextBox2.Text = AD
        F.ComboBox1.Text = XL_MALZEME
        F.TextBox3.Text = "ADET"
        F.B_KAYIT.PerformClick()
        ' Table names are built by prefixing KUL.tfrm, as in every query here, while the code
        ' itself travels as the @KOD parameter.
        Return Oturum.Tablo("SELECT a_id, a_adi, a_birim FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", KOD)
    End Function

    <Fact>
    Public Sub Kart_kaydedilir_ve_koduyla_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Dim T As DataTable = Kart_Kaydet(F, KOD, "Deneme Vida " & KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal("ADET", NULA(T, 0, "a_birim"))
                            ' every warehouse gets its row for the new card
                            Assert.Equal(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "ambar").Rows.Count,
                                         Oturum.Tablo("SELECT a_ambid FROM " & KUL.tfrm & "stokdeg WHERE a_id = @ID", "@ID", CLng(NULN(T, 0, "a_id"))).Rows.Count)
                            F.Close()

                            ' A second, fresh STOK form is used, so the find starts with nothing
                            ' left over from the save.
                            Dim B As New GALBEREX.STOK
                            B.Show()
                            B.TextBox1.Text = KOD
                            B.B_BUL.PerformClick()
                            Assert.Equal("Deneme Vida " & KOD, B.TextBox2.Text)
                            ' KKON shows X_ESKI_KAYIT for a loaded existing card; after a delete,
                            ' Bulunan_kart_silinir expects X_YENI_KAYIT instead.
                            Assert.Equal(X_ESKI_KAYIT, B.KKON.Text)
                            ' K_ID holds the loaded card's id as text, so the saved a_id is
                            ' converted with CStr before comparing.
                            Assert.Equal(CStr(NULN(T, 0, "a_id")), B.K_ID.Text)
                            B.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Ayni_kodla_ikinci_kart_kaydedilmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Kart_Kaydet(F, KOD, "Birinci " & KOD)
                            ' B_YENI comes between the two saves, so the second save is for a new
                            ' card repeating the code. The read-back must then show one row that
                            ' still carries the first name: neither a duplicate nor an overwrite.
                            F.B_YENI.PerformClick()
                            Dim T As DataTable = Kart_Kaydet(F, KOD, "Ikinci " & KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal("Birinci " & KOD, NULA(T, 0, "a_adi"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Bulunan_kart_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            ' The id is taken before deleting, since afterwards the card can no
                            ' longer be found by code to get it for the stokdeg check.
                            Dim ID As Long = CLng(NULN(Kart_Kaydet(F, KOD, "Silinecek " & KOD), 0, "a_id"))
                            F.TextBox1.Text = KOD
                            ' Deleting works on a loaded card, so it is first found by its code.
                            F.B_BUL.PerformClick()
                            F.B_SIL.PerformClick()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", KOD).Rows.Count)
                            ' The card's per-warehouse stokdeg rows must go with it.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stokdeg WHERE a_id = @ID", "@ID", ID).Rows.Count)
                            Assert.Equal(X_YENI_KAYIT, F.KKON.Text)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Rapor" shows the found card in the card report; "Barkod Basım" hands its labels (the count typed) to the label report.</summary>
    <Fact>
    Public Sub Bulunan_kart_raporlanir_ve_barkodu_basilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Kart_Kaydet(F, KOD, "Raporlanan " & KOD)
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            ' B_RAPOR opens an FR_Goster whose report file is r_stokkart.frx and
                            ' whose data starts with the found card's row.
                            F.B_RAPOR.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_stokkart.frx", R.R_DOSYA)
                            Assert.Equal(KOD, NULA(R.R_VERI, 0, "a_kod"))
                            R.Close()
                            ' The label count box is on TabPage1, which is selected before the
                            ' count is typed.
                            F.TabControl1.SelectedTabPage = F.TabPage1
                            F.TextBox45.Text = "3"
                            F.B_BARKOD_BAS.PerformClick()
                            R = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("stok_bar_1.frx", R.R_DOSYA)
                            ' A count of 3 gives three data rows with the card's code; the filter
                            ' quotes KOD as a string literal.
                            Assert.Equal(3, R.R_VERI.Select("a_kod = '" & KOD & "'").Length)
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Liste" on the special prices tab lists the card's prices (STOK_FIYAT).</summary>
    <Fact>
    Public Sub Fiyat_listesi_karti_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Kart_Kaydet(F, KOD, "Fiyatli " & KOD)
                            ' B_LISTE is pressed with the special prices tab selected, and
                            ' STOK_FIYAT opens as another MDI child, taken as the last of its
                            ' type.
                            F.TabControl1.SelectedTabPage = F.TabPage3
                            F.B_LISTE.PerformClick()
                            Dim L As GALBEREX.STOK_FIYAT = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.STOK_FIYAT)().Last()
                            ' The list grid is bound to a DataTable, so its rows are read through
                            ' DataSource.
                            Dim DT As DataTable = CType(L.DGV1.DataSource, DataTable)
                            Assert.Equal(1, DT.Rows.Count)
                            Assert.Equal(KOD, NULA(DT, 0, "a_kod"))
                            L.Close()
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Beden_seti_secilir_ve_kartla_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            ' The size set is inserted directly with both a_kod and a_key set to
                            ' "B" plus the code, and the picker later searches for that same text.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokbeden (a_kod, a_adi, a_key) VALUES (@KOD, @ADI, @KOD)", "@KOD", "B" & KOD, "@ADI", "Beden " & KOD)
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Kart_Kaydet(F, KOD, "Bedenli " & KOD)
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.CheckBox14.Checked = True
                            ' The Stok_Beden handler is registered before SimpleButton8 opens the
                            ' picker. It takes the first search field, types the set code,
                            ' searches and selects it.
                            Arayuz.Acilinca(Of GALBEREX.Stok_Beden)(Sub(B)
                                                                      B.CB_Alanlar.SelectedIndex = 0
                                                                      B.Tm_Arama.Metin.Text = "B" & KOD
                                                                      B.B_BUL.PerformClick()
                                                                      B.B_SEC.PerformClick()
                                                                  End Sub)
                            F.TabControl1.SelectedTabPage = F.TabPage9
                            F.SimpleButton8.PerformClick()
                            Assert.Equal("Beden " & KOD, F.Label61.Text)
                            F.B_KAYIT.PerformClick()
                            ' The inner join on a_bedenid yields a row only when the saved card
                            ' points at the inserted set. a_beden must hold the set's name and
                            ' a_kulbeden must be 1.
                            Dim T As DataTable = Oturum.Tablo("SELECT s.a_beden, s.a_kulbeden FROM " & KUL.tfrm & "stok s INNER JOIN " & KUL.tfrm & "stokbeden b ON b.a_id = s.a_bedenid WHERE s.a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal("Beden " & KOD, NULA(T, 0, "a_beden"))
                            Assert.Equal(1.0, NULD(T, 0, "a_kulbeden"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Oznitelik_karta_baglanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            ' The attribute is inserted with only a name, which the dialog later
                            ' matches on.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stok_oznitelik (a_adi) VALUES (@ADI)", "@ADI", "Nitelik " & KOD)
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Kart_Kaydet(F, KOD, "Nitelikli " & KOD)
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            Arayuz.Acilinca(Of GALBEREX.STOK_Oznitelik)(Sub(O)
                                                                          For i As Integer = 0 To O.DGV1.RowCount - 1
                                                                              ' Every row's selection is set, not just the match:
                                                                              ' rows named "Nitelik " plus the code are selected
                                                                              ' and all others are cleared.
                                                                              O.DGV1.Rows(i).Selected = (O.DGV1.X_NULA(i, "a_adi") = "Nitelik " & KOD)
                                                                          Next
                                                                          O.SimpleButton1.PerformClick()
                                                                          O.Button3.PerformClick()
                                                                      End Sub)
                            F.TabControl1.SelectedTabPage = F.TabPage18
                            F.SimpleButton30.PerformClick()
                            ' The link is read from stok_oznitelikveri joined to stok_oznitelik on
                            ' a_nit_id, for the card id that Val and CLng take from K_ID's text.
                            Dim T As DataTable = Oturum.Tablo("SELECT n.a_adi FROM " & KUL.tfrm & "stok_oznitelikveri v INNER JOIN " & KUL.tfrm & "stok_oznitelik n ON n.a_id = v.a_nit_id WHERE v.a_stok_id = @ID", "@ID", CLng(Val(F.K_ID.Text)))
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal("Nitelik " & KOD, NULA(T, 0, "a_adi"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Ana_birim_stok_birimlerinden_secilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim BIRIM As String = "B" & Oturum.Kod("S")
                            ' The unit is inserted into stokbrm directly, with a name built from
                            ' "B" and a fresh code.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokbrm (a_adi) VALUES (@ADI)", "@ADI", BIRIM)
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Arayuz.Acilinca(Of GALBEREX.STOKBRM)(Sub(B)
                                                                   ' Setting SelectedItem to the string selects it only
                                                                   ' if ListBox1 holds the unit names as plain strings.
                                                                   B.ListBox1.SelectedItem = BIRIM
                                                                   B.B_SEC.PerformClick()
                                                               End Sub)
                            ' Button1 opens STOKBRM, and the chosen unit comes back into TextBox3,
                            ' the same box Kart_Kaydet fills with ADET.
                            F.Button1.PerformClick()
                            Assert.Equal(BIRIM, F.TextBox3.Text)
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Diger_dildeki_adi_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            ' A language is inserted only when tbl_diller is empty, so at least
                            ' one language exists before the names dialog opens.
                            If Oturum.Tablo("SELECT a_id FROM tbl_diller").Rows.Count = 0 Then
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_diller (a_id, a_adi) VALUES (1, N'English')")
                            End If
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Kart_Kaydet(F, KOD, "Dilli " & KOD)
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            Arayuz.Acilinca(Of GALBEREX.Stok_adlari)(Sub(A)
                                                                       ' Row 0 of the names grid gets the other-language
                                                                       ' name; the dialog then saves and closes.
                                                                       A.XGrid1.GridView1.SetRowCellValue(0, "a_stok", "Screw " & KOD)
                                                                       A.B_KAYIT.PerformClick()
                                                                       A.B_CIK.PerformClick()
                                                                   End Sub)
                            ' Control.OnClick is protected and a plain control has no
                            ' PerformClick, so L_Kod's click is raised through reflection. This is
                            ' what lets the Stok_adlari handler registered above run.
                            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.L_Kod, New Object() {EventArgs.Empty})
                            ' stok_adlari rows point at the card through a_stk_id.
                            Dim T As DataTable = Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "stok_adlari WHERE a_stk_id = @ID", "@ID", CLng(Val(F.K_ID.Text)))
                            Assert.Equal("Screw " & KOD, NULA(T, 0, "a_adi"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A stock type (Stok Türleri Tanıtma, STOKTUR) with its VAT rates: a new card that takes the type gets the rates and
    ''' is listed under the type in the stock list's group tree (STOK_Y).
    ''' </summary>
    <Fact>
    Public Sub Stok_turu_oranlariyla_yeni_karta_gelir_ve_grup_agacinda_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim TUR As String = "Tür " & Oturum.Kod("T"), KOD As String = Oturum.Kod("S")
                            Dim T As GALBEREX.STOKTUR = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.STOKTUR)("MenuItem130")
                            T.TextBox1.Text = TUR : T.TextBox2.Text = TUR
                            ' The rate boxes are all TextBoxes in Panel2 except the code and name
                            ' boxes. The first two in Controls order get 8 and 10, so these checks
                            ' depend on that order.
                            Dim Oranlar As List(Of TextBox) = T.Panel2.Controls.OfType(Of TextBox)().Where(Function(x) x IsNot T.TextBox1 AndAlso x IsNot T.TextBox2).ToList()
                            Oranlar(0).Text = "8" : Oranlar(1).Text = "10"
                            T.B_KAYIT.PerformClick()
                            T.Close()
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            ' Choosing the type by its exact text must copy its rates into
                            ' TextBox10 and TextBox11 before the card is saved.
                            F.ComboBox3.SelectedIndex = F.ComboBox3.FindStringExact(TUR)
                            Assert.Equal({"8", "10"}, {F.TextBox10.Text, F.TextBox11.Text})
                            ' The card is saved with the type still chosen, so it is stored under
                            ' that type.
                            Kart_Kaydet(F, KOD, "Kart " & KOD)
                            F.Close()
                            Dim Y As New GALBEREX.STOK_Y
                            Y.Show()
                            Y.Button1.PerformClick()
                            ' Button1 fills the tree; under the node keyed "0" exactly one child
                            ' must carry the type's text, or Single throws.
                            Y.TV1.SelectedNode = Y.TV1.Nodes("0").Nodes.Cast(Of TreeNode)().Single(Function(x) x.Text = TUR)
                            ' The grid's table is read after the node is selected and is still
                            ' usable after Y closes, so the checks run on it later.
                            Dim L As DataTable = Y.DGV1.DataSource
                            Y.Close()
                            Assert.Equal(1, L.Rows.Count)
                            Assert.Equal(KOD, NULA(L, 0, "a_kod"))
                        End Sub)
    End Sub

    ''' <summary>An additional barcode typed on a saved card is listed with it, refused on another card, and removed.</summary>
    <Fact>
    Public Sub Ek_barkod_eklenir_baska_kartta_reddedilir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim BARKOD As String = Oturum.Kod("9"), SQL As String = "SELECT a_sid FROM " & KUL.tfrm & "stoklot WHERE a_lotadi = @B"
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            ' The first card's id is kept as the one owner the barcode may have.
                            Dim ID As Long = CLng(NULN(Kart_Kaydet(F, Oturum.Kod("S"), "Ek Barkod"), 0, "a_id"))
                            F.TabControl1.SelectedTabPage = F.TabPage2
                            F.TextBox64.Text = BARKOD
                            ' Button31 adds the typed barcode to the card just saved, and DG3 then
                            ' lists it as its one row.
                            F.Button31.PerformClick()
                            Assert.Equal(1, F.DG3.RowCount)
                            F.B_YENI.PerformClick()
                            Kart_Kaydet(F, Oturum.Kod("S"), "Ek Barkod 2")
                            F.TabControl1.SelectedTabPage = F.TabPage2
                            F.TextBox64.Text = BARKOD
                            F.Button31.PerformClick()
                            ' Only the first card's id may appear: a refused add leaves one row,
                            ' while an accepted duplicate would add the second card's id.
                            Assert.Equal({ID}, Oturum.Tablo(SQL, "@B", BARKOD).Rows.Cast(Of DataRow)().Select(Function(x) CLng(x("a_sid"))).ToArray())
                            ' The first card's code was drawn inline, so it is looked up by id to
                            ' find the card again.
                            F.TextBox1.Text = NULA(Oturum.Tablo("SELECT a_kod FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", ID), 0, "a_kod")
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage2
                            ' Button32 removes the barcode from the found card; the empty stoklot
                            ' check runs after the form is closed.
                            F.Button32.PerformClick()
                            F.Close()
                            Assert.Equal(0, Oturum.Tablo(SQL, "@B", BARKOD).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>Kopyala on a card and Yapıştır on a new one with its own code: the new card is saved with the copied name, unit and price.</summary>
    <Fact>
    Public Sub Kopyalanan_kart_yeni_koduyla_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("S")
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            ' The price is typed before saving, so it belongs to the card that
                            ' gets copied and must come back as a_sfiyat "12.5".
                            F.TextBox16.Text = "12.5"
                            ' The copied card gets its own fresh code, keeping KOD free for the
                            ' pasted card.
                            Kart_Kaydet(F, Oturum.Kod("S"), "Kopya " & KOD)
                            F.TabControl1.SelectedTabPage = F.TabPage3
                            F.B_KOPYALA.PerformClick()
                            F.B_YENI.PerformClick()
                            ' The new code is typed before Yapıştır, and the checks show it
                            ' survives the paste while the name, unit and price come from the
                            ' copy.
                            F.TextBox1.Text = KOD
                            F.B_YAPISTIR.PerformClick()
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_adi, a_birim, a_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD)
                            Assert.Equal({"Kopya " & KOD, "ADET", "12.5"}, {NULA(T, 0, "a_adi"), NULA(T, 0, "a_birim"), NULA(T, 0, "a_sfiyat")})
                        End Sub)
    End Sub

    ''' <summary>The card's maximum and minimum (Uygula) go into its row of the warehouse selected in its warehouse list.</summary>
    <Fact>
    Public Sub Depo_seviyeleri_secili_depoya_uygulanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            Dim ID As Long = CLng(NULN(Kart_Kaydet(F, Oturum.Kod("S"), "Seviye"), 0, "a_id"))
                            ' The warehouse id is read from XGrid3's selected row right after
                            ' saving, and only that warehouse's stokdeg row is checked.
                            Dim DEPO As Long = F.XGrid3.X_NULN(F.XGrid3.X_Secili_Satir, "a_id")
                            F.TabControl1.SelectedTabPage = F.TabPage0
                            ' TextBox14 gets 20 and TextBox15 gets 3; the checks read them back as
                            ' a_maxstok 20 and a_minstok 3.
                            F.TextBox14.Text = "20" : F.TextBox15.Text = "3"
                            F.B_DIG_UYGULA.PerformClick()
                            F.Close()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_minstok, a_maxstok FROM " & KUL.tfrm & "stokdeg WHERE a_id = @ID AND a_ambid = @A", "@ID", ID, "@A", DEPO)
                            Assert.Equal({3.0, 20.0}, {NULD(T, 0, "a_minstok"), NULD(T, 0, "a_maxstok")})
                        End Sub)
    End Sub

    ''' <summary>The card's movement analysis (İşlemi Gerçekleştir): all entries list its stock in slip, all exits its stock out slip.</summary>
    <Fact>
    Public Sub Kartin_tum_giris_ve_cikislari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' One entry slip and one exit slip of the card are made through
                            ' Stok_Islem_Testleri, and each slip form is closed at once.
                            Stok_Islem_Testleri.Giris_Fisi(KOD).Close()
                            Stok_Islem_Testleri.Cikis_Fisi(KOD).Close()
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            ' The analysis runs once per option: LX_TUMGIRIS must list only the
                            ' entry slip and LX_TUMCIKIS only the exit slip, each as one row with
                            ' quantity "3".
                            For Each K In {New With {.Islem = LX_TUMGIRIS, .Evrak = "Stok Giriş Fişi"}, New With {.Islem = LX_TUMCIKIS, .Evrak = "Stok Çıkış Fişi"}}
                                ' The tab is selected again on each pass before the option and the
                                ' button are used.
                                F.TabControl1.SelectedTabPage = F.TabPage5
                                F.ComboBox15.Text = K.Islem
                                F.B_ISLEM_GERCEK.PerformClick()
                                Dim T As DataTable = F.DGV2.DataSource
                                Assert.Equal(1, T.Rows.Count)
                                Assert.Equal({K.Evrak, "3"}, {NULA(T, 0, "Evrak_Adi"), NULA(T, 0, "Miktar")})
                            Next
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>An alternative picked from the stock list (Ekle) is kept with the card and removed (Sil).</summary>
    <Fact>
    Public Sub Alternatif_stok_eklenir_ve_cikarilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10), ALT As String = Belge_Yardim.Stok_Ac(18, 10)
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage6
                            ' The STOK_Y handler is registered before Button24 opens the list, and
                            ' it searches for and picks ALT.
                            Arayuz.Acilinca(Of GALBEREX.STOK_Y)(Sub(S)
                                                                    S.TextBox1.Text = "Test Stok " & ALT
                                                                    S.XBUL.PerformClick()
                                                                    S.XSEC.PerformClick()
                                                                End Sub)
                            F.Button24.PerformClick()
                            Assert.Equal(ALT, F.DGV5.X_NULA(0, "a_kod"))
                            ' Button23 removes the alternative; the row count is taken before the
                            ' form closes and checked afterwards.
                            F.Button23.PerformClick()
                            Dim SAYI As Integer = F.DGV5.RowCount
                            F.Close()
                            Assert.Equal(0, SAYI)
                        End Sub)
    End Sub

    ''' <summary>The card's orders page (Listele) lists its open received order with what is left of it.</summary>
    <Fact>
    Public Sub Kartin_acik_siparisi_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Belge_Yardim.Stok_Ac(18, 10)
                            ' An order of type 33 for a new customer is made with the card, and
                            ' its a_kalan is expected to equal the 5 passed to Siparis_Ac.
                            Belge_Yardim.Siparis_Ac(33, Belge_Yardim.Cari_Ac(), KOD, 5, 10)
                            Dim F As New GALBEREX.STOK
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage19
                            ' SimpleButton25 on TabPage19 lists the card's orders into XGrid7,
                            ' whose DataTable is read before the form closes.
                            F.SimpleButton25.PerformClick()
                            Dim T As DataTable = F.XGrid7.DataSource
                            F.Close()
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(5.0, NULD(T, 0, "a_kalan"))
                        End Sub)
    End Sub

    ''' <summary>The stock search titles (A_STOK_BUL): loading the standard set again with "Yenileri" adds no title twice.</summary>
    <Fact>
    Public Sub Standart_arama_basliklari_bir_kez_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.A_STOK_BUL
                            F.Show()
                            F.RadioButton1.Checked = True
                            ' RadioButton1 chooses the standard set, which is loaded twice; the
                            ' second load must not add an existing title, so Kodu appears once for
                            ' module STOK.
                            F.Button1.PerformClick()
                            F.Button1.PerformClick()
                            F.Close()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_sira FROM tbl_arasira WHERE a_modul = N'STOK' AND a_baslik = N'Kodu'").Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>Sized cards (STOK_BOYGIR): an existing card loaded with a quantity and price gets the price as its line's unit price.</summary>
    <Fact>
    Public Sub Olculu_kart_fiyatiyla_yuklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Stok_Ac(20, 10)
                            Dim F As New GALBEREX.STOK_BOYGIR
                            F.Show()
                            ' The grid's columns are loaded before the card. The card goes in by
                            ' its a_id, looked up by code and narrowed with CInt, together with 2
                            ' and 50, and becomes the last row of VERI.
                            F.Grid_Kolon_Yukle()
                            F.Grid_Stok_Yukle(CInt(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id")), 2, 50)
                            Dim Son As DataRow = F.VERI.Rows(F.VERI.Rows.Count - 1)
                            ' Both values are compared as text: the code and the 50 passed as the
                            ' line's unit price hbrmfiyat.
                            Assert.Equal({KOD, "50"}, {Son("a_kod").ToString, Son("hbrmfiyat").ToString})
                            F.Close()
                        End Sub)
    End Sub
End Class
