' Exercises the customer card window (CARI) and the windows reached from it, each test inside
' Arayuz.Calistir with a customer code of its own from Oturum.Kod. A card is saved through Kaydet,
' which finds the name-keyed row after saving, or is made directly with Oturum.Cari_Ac or
' Belge_Yardim.Cari_Ac; rows a test needs but does not type are inserted with Veritabani.Calistir.
' Windows the card opens modally are armed with Acilinca or Listeden_Sec before the click, and
' windows it opens as MDI children are taken as the last of their type in F_ANA.MdiChildren.
' Results are checked in the database, in grids' DataSource tables or in a report's R_VERI.
Imports eyaz.eyazdll4

''' <summary>The customer card (CARI): saved and found by its code; an opening debt enters the balance; a found card is corrected.</summary>
Public Class CARI_Testleri
    ''' <summary>
    ''' Follows the new-card path: S_Ekle, the code typed and searched with B_BUL, then the name and
    ''' the opening debt (as text, "0" by default) typed, then B_KAYIT. The saved row is looked up
    ''' by a_adi, so callers pass a name holding the fresh code to get exactly one row; the window
    ''' is left on the saved card.
    ''' </summary>
    Private Shared Function Kaydet(ByVal F As GALBEREX.CARI, ByVal KOD As String, ByVal AD As String, Optional ByVal DEVIR_BORC As String = "0") As DataTable
        F.S_Ekle.PerformClick()
        F.TextBox1.Text = KOD
        F.B_BUL.PerformClick()
        F.TextBox2.Text = AD
        F.Tsayi1.TextBox1.Text = DEVIR_BORC
        F.B_KAYIT.PerformClick()
        Return Oturum.Tablo("SELECT a_id, a_kod, a_bakiye, a_bbakiye FROM " & KUL.tfrm & "cari WHERE a_adi = @AD", "@AD", AD)
    End Function

    <Fact>
    Public Sub Kart_kaydedilir_ve_koduyla_bulunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Dim T As DataTable = Kaydet(F, KOD, "Deneme Ltd " & KOD)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(KOD, NULA(T, 0, "a_kod"))
                            F.Close()

                            ' A second, fresh window finds the card by its code alone: the name,
                            ' the X_ESKI_KAYIT state and K_ID must all come from the saved row.
                            Dim B As New GALBEREX.CARI
                            B.Show()
                            B.S_Ekle.PerformClick()
                            B.TextBox1.Text = KOD
                            B.B_BUL.PerformClick()
                            Assert.Equal("Deneme Ltd " & KOD, B.TextBox2.Text)
                            Assert.Equal(X_ESKI_KAYIT, B.KKON.Text)
                            ' K_ID shows the id as text, so the row's a_id is converted with CStr
                            ' before the comparison.
                            Assert.Equal(CStr(NULN(T, 0, "a_id")), B.K_ID.Text)
                            B.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Devir_borcu_bakiyeye_girer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            ' An opening debt of 150 must go to a_bbakiye and, as the query below
                            ' checks, to exactly one type-24 nakitgc row of 150 on this card.
                            Dim T As DataTable = Kaydet(F, KOD, "Devirli " & KOD, "150")
                            Assert.Equal(150.0, NULD(T, 0, "a_bbakiye"))
                            Dim ID As Long = CLng(NULN(T, 0, "a_id"))
                            Dim H As DataTable = Oturum.Tablo("SELECT a_mebla, a_gc FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 24", "@ID", ID)
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(150.0, NULD(H, 0, "a_mebla"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Bulunan_kart_duzeltilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            ' Kaydet leaves the window on the saved card (KKON shows
                            ' X_ESKI_KAYIT), so the next B_KAYIT must update row ID instead of
                            ' adding a card; the new name is checked through that id.
                            Dim ID As Long = CLng(NULN(Kaydet(F, KOD, "Eski Ad " & KOD), 0, "a_id"))
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            F.TextBox2.Text = "Yeni Ad " & KOD
                            F.B_KAYIT.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_adi FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", ID)
                            Assert.Equal("Yeni Ad " & KOD, NULA(T, 0, "a_adi"))
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Kartin_hareketi_yazdirilir_ve_fisi_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            ' An opening debt of 80 is the card's only movement, so the statement
                            ' list, the report and the reopened voucher are all checked against
                            ' it.
                            Kaydet(F, KOD, "Hareketli " & KOD, "80")
                            F.TabControl1.SelectedTabPage = F.TabPage9
                            ' CheckBox11 is cleared before Button14 lists the movements; the list
                            ' must then hold exactly one row.
                            F.CheckBox11.Checked = False
                            F.Button14.PerformClick()
                            Assert.Equal(1, F.DGV1.RowCount)
                            F.Button17.PerformClick()
                            ' The report window Button17 opens is the last FR_Goster among the
                            ' main window's MDI children; its report file must be r_cariek.frx and
                            ' its first row's Borc 80.
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_cariek.frx", R.R_DOSYA)
                            Assert.Equal(80.0, NULD(R.R_VERI, 0, "Borc"), 2)
                            ' Button15 opens the movement's voucher in CARI_ISLEM, which must show
                            ' it as an existing record.
                            F.Button15.PerformClick()
                            Dim D As GALBEREX.CARI_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.CARI_ISLEM)().Last()
                            Assert.Equal(X_ESKI_KAYIT, D.KKON.Text)
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>Satılan / Alınan Bul lists the stocks sold to the customer; another card empties the list.</summary>
    <Fact>
    Public Sub Satilan_stok_miktari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(20, 100)
                            Dim S As New GALBEREX.FATURA_SAT
                            S.Show()
                            ' Type 11 is chosen before Button3, then the document number from
                            ' Oturum.Kod and the customer's code are typed, and
                            ' TextBox19_LostFocus is called by hand after the code.
                            S.ComboBox2.SelectedValue = 11
                            S.Button3.PerformClick()
                            S.TextBox8.Text = Oturum.Kod("B")
                            S.TextBox19.Text = Cari
                            S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 100)
                            ' A second line holding only another stock's code, with no quantity or
                            ' price, is added, so the list must show two stocks.
                            S.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(S.XGrid1, 1, "skod", Stok_Ac(20, 10))
                            S.Button7.PerformClick()
                            S.BFis_Kaydet.PerformClick()
                            S.Close()
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = Cari
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage12
                            ' The dates 01.01.2000 to 31.12.2099 cover the invoice whatever day it
                            ' is saved.
                            F.TbTarih9.TextBox1.Text = "01.01.2000" : F.TbTarih8.TextBox1.Text = "31.12.2099"
                            F.SimpleButton7.PerformClick()
                            Dim T As DataTable = F.XGrid5.DataSource
                            Assert.Equal(2, T.Rows.Count)
                            ' The list's order is not fixed, so i is the row holding the first
                            ' stock: 0 when row 0 holds it, else 1. That row must show the 3 sold
                            ' under a_satis and 0 under a_alis.
                            Dim i As Integer = If(NULA(T, 0, "a_kod") = Stok, 0, 1)
                            Assert.Equal(Stok, NULA(T, i, "a_kod"))
                            Assert.Equal(3.0, NULD(T, i, "a_satis"), 2)
                            Assert.Equal(0.0, NULD(T, i, "a_alis"), 2)
                            ' Another card (a new one) starts with an empty list.
                            F.TextBox1.Text = ""
                            ' An empty code searched with B_BUL leaves a new card, whose list must
                            ' then have no rows.
                            F.B_BUL.PerformClick()
                            Assert.Equal(0, F.XGrid5.GridView1.RowCount)
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Hizli_islem_kasa_tahsilatini_carisiyle_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Kaydet(F, KOD, "Hızlı " & KOD)
                            ' The Hızlı İşlem action is picked by its item text (XL_COMBO4_ITEM12)
                            ' and run with Button12; the KASA_ISLEM it opens must be of type 29
                            ' and carry this card's code.
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM12
                            F.Button12.PerformClick()
                            Dim K As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
                            Assert.Equal(29L, CLng(K.ComboBox4.SelectedValue))
                            Assert.Equal(KOD, K.TextBox6.Text)
                            K.TextBox1.Text = "15"
                            K.Button9.PerformClick()
                            ' The 15 saved is found through a join on the card's code, because
                            ' nakitgc holds the card's a_id.
                            Assert.Equal(15.0, NULD(Oturum.Tablo("SELECT N.a_mebla FROM " & KUL.tper & "nakitgc N INNER JOIN " & KUL.tfrm & "cari C ON N.a_cari_id = C.a_id WHERE C.a_kod = @KOD AND N.a_tur = 29", "@KOD", KOD), 0, "a_mebla"), 2)
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Ozel_grup_listeden_secilip_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim GRUP As String = "Grup " & KOD
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Gruplu " & KOD
                            ' CARIGRP is armed before Button52 opens it: the new group name is
                            ' saved, selected in its list and picked with B_SEC, after which G3
                            ' must show it.
                            Arayuz.Acilinca(Of GALBEREX.CARIGRP)(Sub(G)
                                                                     G.TextBox1.Text = GRUP
                                                                     G.B_KAYIT.PerformClick()
                                                                     G.ListBox1.SelectedItem = GRUP
                                                                     G.B_SEC.PerformClick()
                                                                 End Sub)
                            F.TabControl1.SelectedTabPage = F.TabPage4
                            F.Button52.PerformClick()
                            Assert.Equal(GRUP, F.G3.Text)
                            F.B_KAYIT.PerformClick()
                            ' Saving the card must store the group picked on that page in
                            ' a_ogrup3.
                            Assert.Equal(GRUP, NULA(Oturum.Tablo("SELECT a_ogrup3 FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_ogrup3"))
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Muhasebe_hesabi_karttan_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            ' ANA replaces the code's first letter with 7 (for a code C12 it is
                            ' 712). It is inserted as a main account with id TSAY.MAX_HPLAN(1),
                            ' and the card's account is typed as ANA.01 under it.
                            Dim ANA As String = "7" & KOD.Substring(1)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "muhpln (a_id, a_kod, a_adi, a_tur, a_calis) VALUES (@ID, @KOD, N'Ana', N'A', N'E')", "@ID", TSAY.MAX_HPLAN(1), "@KOD", ANA)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Muhasebeli " & KOD
                            F.TabControl1.SelectedTabPage = F.TabPage4
                            F.MUH_TEXT.Text = ANA & ".01"
                            ' SimpleButton9 is clicked with that account code before the card is
                            ' saved; the card's a_hpid must then point at a muhpln row named after
                            ' the card, with a_tur T.
                            F.SimpleButton9.PerformClick()
                            F.B_KAYIT.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT P.a_adi, P.a_tur FROM " & KUL.tfrm & "cari C INNER JOIN " & KUL.tfrm & "muhpln P ON C.a_hpid = P.a_id WHERE C.a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal("Muhasebeli " & KOD, NULA(T, 0, "a_adi"))
                            Assert.Equal("T", NULA(T, 0, "a_tur"))
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Kalan_borc_taksit_yapilandirmasi_carisiyle_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            ' An opening debt of 150 is saved and the card found again before the
                            ' action is picked; the Cari_Borc_Taksit window must open on this card
                            ' with a debt of 150.
                            Dim ID As Long = CLng(NULN(Kaydet(F, KOD, "Borçlu " & KOD, "150"), 0, "a_id"))
                            F.B_BUL.PerformClick()
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM25
                            F.Button12.PerformClick()
                            Dim T As GALBEREX.Cari_Borc_Taksit = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.Cari_Borc_Taksit)().Last()
                            Assert.Equal(ID, T.CariIDD)
                            Assert.Equal(150.0, T.CariBorc, 2)
                            ' Kaydet turns the debt into a debit note of its own and opens its instalment plan; Sil takes both back
                            Acilinca(Of GALBEREX.TAKSIT)(Sub(P)
                                                             ' Inside TAKSIT, 3 instalments are asked for,
                                                             ' Button1 makes the plan and B_KAYIT saves it before
                                                             ' the window closes, so 150 / 3 gives three rows of
                                                             ' 50.
                                                             P.TN_TakSay.TextBox1.Text = "3"
                                                             P.RadioButton1.Checked = True
                                                             P.ComboBox1.SelectedIndex = 14
                                                             P.Button1.PerformClick()
                                                             P.B_KAYIT.PerformClick()
                                                             P.Close()
                                                         End Sub)
                            T.B_KAYDET.PerformClick()
                            ' Application.DoEvents processes the queued messages, including any
                            ' tick of the armed timer, before the plan rows are read.
                            Application.DoEvents()
                            Dim Plan As String = "SELECT a_kalan FROM " & KUL.tper & "takdet WHERE a_cari = @C AND a_tur = 24"
                            ' Three instalments of 50 must remain, one per row, in the order the
                            ' query returns them.
                            Assert.Equal({50.0, 50.0, 50.0}, Oturum.Tablo(Plan, "@C", ID).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("a_kalan"))))
                            Dim Bakiye As String = "SELECT a_bbakiye - a_abakiye AS B FROM " & KUL.tfrm & "cari WHERE a_id = @C"
                            ' Moving the debt into the plan must leave the card's net balance at
                            ' 150.
                            Assert.Equal(150.0, NULD(Oturum.Tablo(Bakiye, "@C", ID), 0, "B"), 2)
                            ' B_KAPAT is clicked, the first row is chosen with X_Secili_Satir and
                            ' B_SIL is clicked; the plan rows and the BORCYAP movements must both
                            ' be gone while the balance stays at 150.
                            T.B_KAPAT.PerformClick()
                            T.XGrid1.X_Secili_Satir = 0
                            T.B_SIL.PerformClick()
                            Assert.Empty(Oturum.Tablo(Plan, "@C", ID).Rows)
                            Assert.Empty(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @C AND a_yer = N'BORCYAP'", "@C", ID).Rows)
                            Assert.Equal(150.0, NULD(Oturum.Tablo(Bakiye, "@C", ID), 0, "B"), 2)
                            T.Close()
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Kefil_cari_listesinden_secilip_karta_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The guarantor is a card of its own, with its identity number,
                            ' father's name and mobile filled in directly in the table.
                            Dim KEFIL As String = Oturum.Kod("K")
                            Oturum.Cari_Ac(KEFIL)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_tckimlik = N'12345678901', a_baba = N'Ali', a_fgsm = N'5551112233' WHERE a_kod = @KOD", "@KOD", KEFIL)
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TextBox2.Text = "Kefilli " & KOD
                            F.TabControl1.SelectedTabPage = F.TabPage11
                            ' CARI_Y is armed before SimpleButton11 opens it and picks the
                            ' guarantor by code; saving the card must copy the guarantor's fields
                            ' into the a_kef1_ columns, with the name being Cari followed by the
                            ' code, as Oturum.Cari_Ac names it.
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y)
                                                                   Y.ComboBox1.SelectedIndex = 0
                                                                   Y.ComboBox4.SelectedIndex = 1
                                                                   Y.TextBox1.Text = KEFIL
                                                                   Y.XBUL.PerformClick()
                                                                   Y.XSEC.PerformClick()
                                                               End Sub)
                            F.SimpleButton11.PerformClick()
                            F.B_KAYIT.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_kef1_tck, a_kef1_adi, a_kef1_gsm, a_kef1_baba FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal("12345678901", NULA(T, 0, "a_kef1_tck"))
                            Assert.Equal("Cari " & KEFIL, NULA(T, 0, "a_kef1_adi"))
                            Assert.Equal("5551112233", NULA(T, 0, "a_kef1_gsm"))
                            Assert.Equal("Ali", NULA(T, 0, "a_kef1_baba"))
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Ara_cari_listesinden_secilen_karti_bulur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Oturum.Cari_Ac(KOD)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            ' A_YARDIM is armed before B_ARA opens it; picking the card there must
                            ' load it, with the name Cari followed by the code.
                            Arayuz.Acilinca(Of GALBEREX.A_YARDIM)(Sub(Y)
                                                                      Y.ComboBox1.SelectedIndex = 0
                                                                      Y.ComboBox4.SelectedIndex = 1
                                                                      Y.TextBox1.Text = KOD
                                                                      Y.XBUL.PerformClick()
                                                                      Y.XSEC.PerformClick()
                                                                  End Sub)
                            F.B_ARA.PerformClick()
                            Assert.Equal("Cari " & KOD, F.TextBox2.Text)
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Hizli_islem_satis_faturasini_carisiyle_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Kaydet(F, KOD, "Faturalı " & KOD)
                            ' a wholesale invoice, and a sales receipt (Satış Fişi), of the same invoice window
                            For Each Is_ As KeyValuePair(Of String, Long) In {New KeyValuePair(Of String, Long)(F.XL_COMBO4_ITEM02, 11), New KeyValuePair(Of String, Long)(F.XL_COMBO4_ITEM23, 70)}
                                ' Each pair is the combo item's text and the type the FATURA_SAT
                                ' window must open with (11 or 70); the window must also carry the
                                ' code and show the card's name in Label27.
                                F.ComboBox4.Text = Is_.Key
                                F.Button12.PerformClick()
                                Dim S As GALBEREX.FATURA_SAT = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FATURA_SAT)().Last()
                                Assert.Equal(Is_.Value, CLng(S.ComboBox2.SelectedValue))
                                Assert.Equal(KOD, S.TextBox19.Text)
                                Assert.Equal("Faturalı " & KOD, S.Label27.Text)
                                S.Close()
                            Next
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Cek_karti_olan_cari_bulunur_ve_cekleri_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim ID As Long = Oturum.Cari_Ac(KOD)
                            ' A cheque card is inserted directly with a_tur N'C' and a_cid set to
                            ' the card's id; B_BUL must then list it in XGrid3 and list nothing in
                            ' XGrid4.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_tur, a_grpid, a_cid, a_portno, a_tutar, a_durum, a_vadetar) VALUES (N'C', 1, @ID, @KOD, 250, 1, GETDATE())", "@ID", ID, "@KOD", KOD)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            Assert.Equal(1, CType(F.XGrid3.DataSource, DataTable).Rows.Count)
                            Assert.Equal(0, CType(F.XGrid4.DataSource, DataTable).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Hesap_turu_tanimlardan_secilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim TUR As String = Oturum.Kod("T")
                            ' The account type is a cariht row named by a fresh code; Listeden_Sec
                            ' arms the look-up before Button1 opens it, and TextBox20 must show
                            ' the name picked.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "cariht (a_adi) VALUES (@AD)", "@AD", TUR)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage4
                            Belge_Yardim.Listeden_Sec(TUR)
                            F.Button1.PerformClick()
                            Assert.Equal(TUR, F.TextBox20.Text)
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Kimlik_sorgulama_sayfasi_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage5
                            ' Button18 on TabPage5 opens TC_KIMLIK as an MDI child, which is found
                            ' as the last of its type and must be visible.
                            F.Button18.PerformClick()
                            Dim T As GALBEREX.TC_KIMLIK = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.TC_KIMLIK)().Last()
                            Assert.True(T.Visible)
                            T.Close()
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Dokuman_veri_tabaninda_saklanir_ve_aynen_okunur()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The document folder is a temp folder named by a fresh code and set
                            ' as parameter 037 for user -1; the old row is deleted first so only
                            ' one value is stored. Its subfolder 1 is made beforehand, and the
                            ' archived copy is looked for there.
                            Dim KLASOR As String = IO.Path.Combine(IO.Path.GetTempPath(), Oturum.Kod("EVRAK")) & "/"
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'037'")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_parametre (a_userid, a_prmid, a_deger) VALUES (-1, N'037', @K)", "@K", KLASOR)
                            IO.Directory.CreateDirectory(KLASOR & "1")
                            Dim ASIL As String = KLASOR & "asil.bin"
                            ' 300 bytes counting 0 to 255 and then 0 to 43 make a file whose every
                            ' byte can be checked.
                            Dim VERI(299) As Byte
                            For i As Integer = 0 To VERI.Length - 1 : VERI(i) = CByte(i Mod 256) : Next
                            IO.File.WriteAllBytes(ASIL, VERI)
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Kaydet(F, KOD, "Dökümanlı " & KOD)
                            F.TabControl1.SelectedTabPage = F.TabPage10
                            ' Button33, the original's path, Button40, Button37 and Button48 save
                            ' the document. The archived copy is then deleted from the folder, and
                            ' the file Button49 writes, named with a leading underscore, is
                            ' compared byte for byte with the original.
                            F.Button33.PerformClick()
                            F.D_ORJINAL.Text = ASIL
                            F.Button40.PerformClick()
                            F.Button37.PerformClick()
                            F.Button48.PerformClick()
                            IO.File.Delete(KLASOR & "1/" & F.D_ARSIV.Text)
                            F.Button49.PerformClick()
                            Assert.Equal(VERI, IO.File.ReadAllBytes(KLASOR & "1/_" & F.D_ARSIV.Text))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>"Tablo" on the customer information list keeps its column layout: the list opened next shows the width set.</summary>
    <Fact>
    Public Sub Bilgi_listesinin_kolon_ayari_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.CARI_BILGI
                            F.Show()
                            ' A width of 333 is set on a_adi and Button38 saves the layout; a new
                            ' window must load that width.
                            F.XGrid1.GridView1.Columns("a_adi").Width = 333
                            F.Button38.PerformClick()
                            F.Close()
                            Dim G As New GALBEREX.CARI_BILGI
                            G.Show()
                            Dim Genislik As Integer = G.XGrid1.GridView1.Columns("a_adi").Width
                            ' The saved layout is removed before the assert, so even a failing
                            ' width leaves no layout behind for the next opening.
                            G.XGrid1.X_Tasarim_Sil()
                            G.Close()
                            Assert.Equal(333, Genislik)
                        End Sub)
    End Sub

    ''' <summary>Hızlı İşlem "Alınan Havale": the bank slip opens with the card's customer, and saving it credits the customer.</summary>
    <Fact>
    Public Sub Hizli_islem_havalesi_cariye_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C"), BANKA As String = Oturum.Kod("BN")
                            ' The bank card is inserted with MAX(a_id) + 1 and zero balances, with
                            ' its code also used as its name.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "banka (a_id, a_kod, a_adi, a_isldov, a_bakiye, a_bbakiye, a_abakiye) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, N'0', 0, 0, 0 FROM " & KUL.tfrm & "banka", "@KOD", BANKA)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Kaydet(F, KOD, "Havaleli " & KOD)
                            ' Action ITEM10 opens BANKA_ISLEM on this customer; only the bank, the
                            ' amount 70 and Button9 are given, and the card must end at 70 with
                            ' a_bakiyetur A.
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM10
                            F.Button12.PerformClick()
                            Dim B As GALBEREX.BANKA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.BANKA_ISLEM)().Last()
                            B.Txt_BnkKod.Text = BANKA
                            Birak(B.Txt_BnkKod)
                            B.TNsayi1.TextBox1.Text = "70"
                            B.Button9.PerformClick()
                            B.Close()
                            F.Close()
                            Dim C = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD)
                            Assert.Equal(70.0, NULD(C, 0, "a_bakiye"), 2)
                            Assert.Equal("A", NULA(C, 0, "a_bakiyetur"))
                        End Sub)
    End Sub

    ''' <summary>Hızlı İşlem "Alınan / Verilen Sipariş": the order form opens on its kind with the card's customer.</summary>
    <Fact>
    Public Sub Hizli_islem_siparisi_carisiyle_acar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Kaydet(F, KOD, "Siparişli " & KOD)
                            ' Each entry is the action's text and the expected order type, 33 or
                            ' 34; the type is a Long so it has the same type as the CLng value it
                            ' is compared with.
                            For Each Is_ In {New Object() {F.XL_COMBO4_ITEM26, 33L}, New Object() {F.XL_COMBO4_ITEM27, 34L}}
                                F.ComboBox4.Text = Is_(0)
                                F.Button12.PerformClick()
                                Dim S As GALBEREX.SIPARIS = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.SIPARIS)().Last()
                                Assert.Equal(Is_(1), CLng(S.ComboBox2.SelectedValue))
                                Assert.Equal(KOD, S.TextBox19.Text)
                                Assert.Equal("Siparişli " & KOD, S.Label27.Text)
                                S.Close()
                            Next
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>A new card of KOD saved, with a cash collection of 500 entered through its Kasa Tahsilat action; the card stays open.</summary>
    Private Shared Function Tahsilatli_Kart(ByVal KOD As String, ByVal AD As String) As GALBEREX.CARI
        ' Saves the card, then runs action ITEM12 and saves 500 in the KASA_ISLEM it opens; the
        ' card window is returned still open, and the caller closes it.
        Dim F As New GALBEREX.CARI
        F.Show()
        Kaydet(F, KOD, AD)
        F.ComboBox4.Text = F.XL_COMBO4_ITEM12
        F.Button12.PerformClick()
        Dim K As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
        K.TextBox1.Text = "500"
        K.Button9.PerformClick()
        K.Close()
        Return F
    End Function

    ''' <summary>After a cash collection and an invoice, the card's statement, its Ekstre and the report's balanced statement net to the customer's balance.</summary>
    <Fact>
    Public Sub Ekstre_tahsilat_ve_faturadan_sonra_bakiyeye_esittir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim F As GALBEREX.CARI = Tahsilatli_Kart(KOD, "Ekstreli " & KOD)
                            ' Action ITEM02 opens FATURA_SAT on this customer; one line of 2 × 100
                            ' on a stock with VAT 20 makes 240, so after the 500 collection the
                            ' card shows 500 - 240 = 260 on side A.
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM02
                            F.Button12.PerformClick()
                            Dim S As GALBEREX.FATURA_SAT = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FATURA_SAT)().Last()
                            S.TextBox8.Text = Oturum.Kod("B")
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok_Ac(20, 100))
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 100)
                            S.Button7.PerformClick()
                            S.BFis_Kaydet.PerformClick()
                            S.Close()
                            ' B_BUL reloads the card so that H_BAKIYE shows the balance after the
                            ' invoice.
                            F.B_BUL.PerformClick()
                            Assert.Equal("260.00", F.H_BAKIYE.Text)
                            Assert.Equal("A", F.H_BTUR.Text)
                            ' rapor_ekstre opens modally from action ITEM05, so it is armed first
                            ' to click Button1; the last row of the report's data must carry an
                            ' a_mebla_yekun of -260, the same 260 with the opposite sign.
                            Arayuz.Acilinca(Of GALBEREX.rapor_ekstre)(Sub(E) E.Button1.PerformClick())
                            F.ComboBox4.Text = F.XL_COMBO4_ITEM05
                            F.Button12.PerformClick()
                            Dim EV As DataTable = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
                            Assert.Equal(-260.0, CDbl(EV.Rows(EV.Rows.Count - 1)("a_mebla_yekun")), 2)
                            F.Close()
                            Assert.Equal(260.0, NULD(Oturum.Tablo("SELECT a_bakiye FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_bakiye"), 2)

                            ' The customer report is limited to this code and to the years 2000 to
                            ' 2099, and the balanced statement is chosen through its dictionary
                            ' text in L_LISAN; a_ybakiye on its third and last row must reach
                            ' -260, matching the statement and the card.
                            Dim R As New GALBEREX.rapor_cari
                            R.MdiParent = GALBEREX.genel.F_ANA
                            R.Show()
                            R.TextBox2.Text = KOD : R.TextBox3.Text = KOD
                            R.TextBox5.Text = "01.01.2000" : R.TextBox6.Text = "31.12.2099"
                            R.ComboBox4.Text = Sozlukde_Bul("Cari Hesap Ekstresi Bakiyeli", L_LISAN)
                            R.Button1.PerformClick()
                            Dim V As DataTable = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last().R_VERI
                            Assert.Equal(3, V.Rows.Count)
                            Assert.Equal(-260.0, CDbl(V.Rows(2)("a_ybakiye")), 2)
                            R.Close()
                        End Sub)
    End Sub
    ''' <summary>A lawyer defined (Avukat Tanımları) is given a customer in İcraya Verilen Cariler, listed, and taken off again (Sil).</summary>
    <Fact>
    Public Sub Icraya_verilen_cari_avukatiyla_listelenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("V")
                            ' The lawyer is made in AVUKAT, opened from the main menu: the code is
                            ' typed, B_BUL is called as a method, and the name is typed and saved.
                            Dim A As GALBEREX.AVUKAT = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.AVUKAT)("MenuItem187")
                            A.TextBox1.Text = KOD : A.B_BUL()
                            A.TextBox2.Text = "Avukat " & KOD
                            A.B_KAYIT.PerformClick()
                            A.Close()
                            Dim CARI As String = Belge_Yardim.Cari_Ac()
                            Dim F As GALBEREX.AVUKAT_ICRA = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.AVUKAT_ICRA)("MenuItem190")
                            F.T_CARI.Text = CARI
                            ' The lawyer is chosen by its code as the combo's value; after B_KAYIT
                            ' the list must hold one row for the customer whose avukat_adi is the
                            ' lawyer's name, and Single() fails unless exactly one such row is
                            ' found.
                            F.ComboBox1.SelectedValue = KOD
                            F.B_KAYIT.PerformClick()
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            Dim S As DataRow = L.Select("a_kod = '" & CARI & "'").Single()
                            Assert.Equal("Avukat " & KOD, S("avukat_adi").ToString)
                            ' X_Secili_Satir is set to that row's index in the DataSource before
                            ' B_SIL; the reloaded DataSource must then have no row for the
                            ' customer.
                            F.DGV1.X_Secili_Satir = L.Rows.IndexOf(S)
                            F.B_SIL.PerformClick()
                            Assert.Empty(CType(F.DGV1.DataSource, DataTable).Select("a_kod = '" & CARI & "'"))
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Müşteri Devam Kontrol Sistemi writes the typed customer's arrival and leaving and lists them.</summary>
    <Fact>
    Public Sub Musteri_girisi_ve_cikisi_yazilir_ve_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim CARI As String = Belge_Yardim.Cari_Ac()
                            Dim F As GALBEREX.GC_KONTROL = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.GC_KONTROL)("MenuItem136")
                            F.TextBox1.Text = CARI
                            ' B_GIRIS and B_CIKIS write one arrival and one leaving; the
                            ' customer's a_gc values, sorted and joined, must read C G.
                            F.B_GIRIS.PerformClick()
                            F.B_CIKIS.PerformClick()
                            Dim L As DataTable = CType(F.DGV1.DataSource, DataTable)
                            Assert.Equal("C G", String.Join(" ", L.Select("ckod = '" & CARI & "'").Select(Function(r) r("a_gc").ToString).OrderBy(Function(x) x)))
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>
    ''' A customer whose document has a note to warn about is chosen on a sales invoice: the notes window (CARI_NOTLARI) shows the
    ''' note, and "Bu not için uyarılmayacak" saved there turns the warning off.
    ''' </summary>
    <Fact>
    Public Sub Uyarili_not_cari_secilince_gosterilir_ve_uyarisi_kaldirilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim CARI As String = Belge_Yardim.Cari_Ac()
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @K", "@K", CARI), 0, "a_id"))
                            ' A type-12 document with id -5000 minus the card's id is tied to the
                            ' customer, and a note with a_uyar 1 is tied to that document.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhmas (a_tur, a_id, a_kod, a_tarih, a_cari_id) VALUES (12, -5000 - @C, @K, GETDATE(), @C)", "@C", ID, "@K", CARI)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nots (a_tur, a_id, a_not, a_uyar) VALUES (12, -5000 - @C, N'Dikkat', 1)", "@C", ID)
                            ' PRM_Uyari is switched to XL_Evet for the test and put back before
                            ' the asserts.
                            Dim Eski As String = KUL.PRM_Uyari
                            KUL.PRM_Uyari = XL_Evet
                            Dim Not_ As String = ""
                            ' CARI_NOTLARI opens when the customer is taken on the invoice, so it
                            ' is armed first. It moves to cell (0, 7), keeps the note text shown
                            ' in Not_, checks RadioButton2 and clicks Button3 and then Button1;
                            ' Not_ is asserted only after the window is gone.
                            Acilinca(Of GALBEREX.CARI_NOTLARI)(Sub(N)
                                                                   N.DG1.CurrentCell = New DataGridCell(0, 7)
                                                                   Not_ = N.TextBox1.Text
                                                                   N.RadioButton2.Checked = True
                                                                   N.Button3.PerformClick()
                                                                   N.Button1.PerformClick()
                                                               End Sub)
                            Dim F As New GALBEREX.FATURA_SAT
                            F.Show()
                            F.TextBox19.Text = CARI
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            ' Application.DoEvents processes the queued messages before the
                            ' invoice is closed.
                            Application.DoEvents()
                            F.Close()
                            KUL.PRM_Uyari = Eski
                            Assert.Equal("Dikkat", Not_)
                            ' a_uyar going from 1 to 0 shows that the choice made in the notes
                            ' window was saved.
                            Assert.Equal(0L, NULN(Oturum.Tablo("SELECT a_uyar FROM " & KUL.tper & "nots WHERE a_tur = 12 AND a_id = -5000 - @C", "@C", ID), 0, "a_uyar"))
                        End Sub)
    End Sub
    ''' <summary>Sil deletes a card with only its opening balance, and refuses one that has a customer voucher.</summary>
    <Fact>
    Public Sub Devirli_kart_silinir_dekontlu_kart_silinmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            Dim KOD As String = Oturum.Kod("C"), DEKONTLU As String = Oturum.Kod("C")
                            Kaydet(F, KOD, "Devirli " & KOD, "40")
                            Dim ID As Long = CLng(NULN(Kaydet(F, DEKONTLU, "Dekontlu " & DEKONTLU), 0, "a_id"))
                            ' DEKONTLU gets a type-24 nakitgc row of 60 inserted directly, with an
                            ' id 100000 above the largest type-24 id.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_cari_id, a_mebla, a_gc, a_yer) SELECT 24, COALESCE(MAX(a_id), 0) + 100000, @C, 60, N'G', N'CARI' FROM " & KUL.tper & "nakitgc WHERE a_tur = 24", "@C", ID)
                            Dim Kart As String = "SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @K"
                            ' Both cards are found and deleted in the same window: KOD, with only
                            ' its opening debt of 40, must go, and DEKONTLU must stay.
                            For Each K As String In {KOD, DEKONTLU}
                                F.TextBox1.Text = K
                                F.B_BUL.PerformClick()
                                F.B_SIL.PerformClick()
                            Next
                            F.Close()
                            Assert.Empty(Oturum.Tablo(Kart, "@K", KOD).Rows)
                            Assert.Single(Oturum.Tablo(Kart, "@K", DEKONTLU).Rows)
                        End Sub)
    End Sub
    ''' <summary>Tanımlı Adres: a neighbourhood of the chosen country, city, district and branch picked in CARI_ADRES2 becomes the card's address (a_mahid) and stays with the saved card.</summary>
    <Fact>
    Public Sub Tanimli_adres_secilip_karta_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            Dim ID As Long = Oturum.Cari_Ac(KOD)
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            ' MAH is the next neighbourhood id, worked out before the window opens
                            ' so the card can be checked against it at the end.
                            Dim MAH As Long = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM tbl_mahalle"), 0, "N"))
                            Acilinca(Of GALBEREX.CARI_ADRES2)(Sub(A)
                                                                  ' Inside CARI_ADRES2 the neighbourhood is inserted
                                                                  ' under whatever country, city, district and branch
                                                                  ' the window's combos hold; Val(x & "") turns an
                                                                  ' empty SelectedValue into 0.
                                                                  Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_mahalle (a_id, a_sira, a_adi, a_ulkeid, a_ilid, a_ilceid, a_subeid) VALUES (@ID, 1, @AD, @U, @I, @C, @S)", "@ID", MAH, "@AD", "Mahalle " & KOD,
                                                                      "@U", CLng(Val(A.ComboBox5.SelectedValue & "")), "@I", CLng(Val(A.ComboBox2.SelectedValue & "")), "@C", CLng(Val(A.ComboBox6.SelectedValue & "")), "@S", CLng(Val(A.ComboBox1.SelectedValue & "")))
                                                                  ' the branch chosen again lists the neighbourhoods anew
                                                                  Dim Sube As Integer = A.ComboBox1.SelectedIndex
                                                                  A.ComboBox1.SelectedIndex = -1 : A.ComboBox1.SelectedIndex = Sube
                                                                  ' The new neighbourhood is chosen by its id, as an
                                                                  ' Integer, and saved; the card saved afterwards must
                                                                  ' carry it in a_mahid.
                                                                  A.ComboBox3.SelectedValue = CInt(MAH)
                                                                  A.B_KAYIT.PerformClick()
                                                              End Sub)
                            F.TabControl1.SelectedTabPage = F.TabPage1
                            ' B_Tan_Adres on TabPage1 opens CARI_ADRES2, and DoEvents processes
                            ' queued messages before the card is saved.
                            F.B_Tan_Adres.PerformClick()
                            Application.DoEvents()
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Assert.Equal(MAH, CLng(NULN(Oturum.Tablo("SELECT a_mahid FROM " & KUL.tfrm & "cari WHERE a_id = @C", "@C", ID), 0, "a_mahid")))
                        End Sub)
    End Sub
    ''' <summary>Ülke İl and Mahalle Tanımları, opened from the card's defined-address window: a city is saved under the chosen country (numbered), and a neighbourhood typed is saved under the chosen country, city, district and branch and listed; Sil deletes it.</summary>
    <Fact>
    Public Sub Il_ve_mahalle_tanimi_eklenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ADI As String = "Mahalle " & Oturum.Kod("M")
                            Dim Bulunan As Integer = -1
                            Dim Kalan As Integer = -1
                            ' a country of this test
                            Dim Yeni = Function(Tablo As String) CInt(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS N FROM " & Tablo), 0, "N"))
                            ' Yeni gives MAX(a_id) + 1 of the table it is given; the country takes
                            ' the test's name ADI so this run's rows can be told apart.
                            Dim U As Integer = Yeni("tbl_ulke")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_ulke (a_id, a_adi) VALUES (@ID, @AD)", "@ID", U, "@AD", ADI)
                            Dim I, C As Integer
                            Dim F As New GALBEREX.CARI
                            F.Show()
                            F.S_Ekle.PerformClick()
                            Acilinca(Of GALBEREX.CARI_ADRES2)(Sub(A)
                                                                  ' the city through Ülke İl Tanımları (ulkeil) under the country chosen there
                                                                  Acilinca(Of GALBEREX.ulkeil)(Sub(T)
                                                                                                   ' ulkeil is armed inside CARI_ADRES2's handler
                                                                                                   ' before Button8 opens it: the city ADI is saved
                                                                                                   ' under country U and the window is left.
                                                                                                   T.ComboBox1.SelectedValue = U
                                                                                                   T.TextBox1.Text = ADI
                                                                                                   T.B_KAYIT.PerformClick()
                                                                                                   T.B_CIK.PerformClick()
                                                                                               End Sub)
                                                                  A.Button8.PerformClick()
                                                                  Application.DoEvents()
                                                                  ' The city's id is read back by its name and
                                                                  ' country, and a district of the same name is
                                                                  ' inserted directly under it.
                                                                  I = CInt(NULN(Oturum.Tablo("SELECT a_id FROM tbl_il WHERE a_adi = @AD AND a_ulkeid = @U", "@AD", ADI, "@U", U), 0, "a_id"))
                                                                  C = Yeni("tbl_ilce")
                                                                  Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_ilce (a_id, a_adi, a_bid) VALUES (@ID, @AD, @I)", "@ID", C, "@AD", ADI, "@I", I)
                                                                  Acilinca(Of GALBEREX.mahalle)(Sub(M)
                                                                                                    ' mahalle is given the country, city and district,
                                                                                                    ' and takes the branch its ComboBox1 holds. The
                                                                                                    ' saved neighbourhood is counted before Sil and
                                                                                                    ' again after, and both counts are kept in Bulunan
                                                                                                    ' and Kalan to be asserted once every window is
                                                                                                    ' closed.
                                                                                                    M.ComboBox5.SelectedValue = U : M.ComboBox2.SelectedValue = I : M.ComboBox6.SelectedValue = C
                                                                                                    M.TextBox1.Text = ADI
                                                                                                    M.B_KAYIT.PerformClick()
                                                                                                    Bulunan = Oturum.Tablo("SELECT a_id FROM tbl_mahalle WHERE a_adi = @AD AND a_ulkeid = @U AND a_ilid = @I AND a_ilceid = @C AND a_subeid = @S", "@AD", ADI,
                                                                                                        "@U", U, "@I", I, "@C", C, "@S", CLng(Val(M.ComboBox1.SelectedValue & ""))).Rows.Count
                                                                                                    M.ListBox1.SelectedIndex = M.ListBox1.FindStringExact(ADI)
                                                                                                    M.B_SIL.PerformClick()
                                                                                                    Kalan = Oturum.Tablo("SELECT a_id FROM tbl_mahalle WHERE a_adi = @AD", "@AD", ADI).Rows.Count
                                                                                                    M.B_CIK.PerformClick()
                                                                                                End Sub)
                                                                  A.SimpleButton1.PerformClick()
                                                                  Application.DoEvents()
                                                                  A.B_CIK.PerformClick()
                                                              End Sub)
                            F.TabControl1.SelectedTabPage = F.TabPage1
                            F.B_Tan_Adres.PerformClick()
                            Application.DoEvents()
                            F.Close()
                            Assert.Equal(1, Bulunan)
                            Assert.Equal(0, Kalan)
                        End Sub)
    End Sub
    ''' <summary>The card's currency statement (Dövizli Ekstre) finds a TL cash collection under TL, and a USD statement carries no TL amount forward.</summary>
    <Fact>
    Public Sub Dovizli_ekstre_tl_tahsilatini_bulur_ve_baska_dovizi_devretmez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("C")
                            ' A card with a 500 cash collection; the currency statement is asked
                            ' for in Türk Lirası, with rapor_ekstre armed to click Button1 on its
                            ' defaults.
                            Dim F As GALBEREX.CARI = Tahsilatli_Kart(KOD, "Dövizli " & KOD)
                            F.TabControl1.SelectedTabPage = F.TabPage13
                            F.ComboBox10.SelectedIndex = F.ComboBox10.FindStringExact("Türk Lirası")
                            Arayuz.Acilinca(Of GALBEREX.rapor_ekstre)(Sub(E) E.Button1.PerformClick())
                            F.Button47.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            ' The single row must carry the 500 collected as -500 in
                            ' a_mebla_yekun.
                            Assert.Equal(-500.0, CDbl(R.R_VERI.Rows(0)("a_mebla_yekun")), 2)
                            R.Close()
                            F.ComboBox10.SelectedIndex = F.ComboBox10.FindStringExact("Amerikan Doları")
                            Arayuz.Acilinca(Of GALBEREX.rapor_ekstre)(Sub(E)
                                                                          ' For US dollars the period starts on 1 January of
                                                                          ' next year, so the collection falls before it. The
                                                                          ' report must then have no rows, and the
                                                                          ' carried-forward dev_alacak in R_VERI1 must be 0.
                                                                          E.TextBox5.Text = "01.01." & (Now.Year + 1)
                                                                          E.Button1.PerformClick()
                                                                      End Sub)
                            F.Button47.PerformClick()
                            R = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(0, R.R_VERI.Rows.Count)
                            Assert.Equal(0.0, CDbl(R.R_VERI1.Rows(0)("dev_alacak")), 2)
                            R.Close()
                            F.Close()
                        End Sub)
    End Sub
    ''' <summary>Adres baskısı (AdresBaski): a label template's @a_ack2 prints the second description, not the first one followed by "2".</summary>
    <Fact>
    Public Sub Adres_etiketi_ikinci_aciklamayi_basar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim ID As Long = Oturum.Cari_Ac(Oturum.Kod("C"))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "cari SET a_ack = N'Bir', a_ack2 = N'Iki' WHERE a_id = @ID", "@ID", ID)
                            ' The user's label list, keyed by Val(KUL.KOD), is emptied and then
                            ' given only this card, with quantity 1.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "adres_etiket WHERE a_uid = @U", "@U", Val(KUL.KOD))
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "adres_etiket (a_uid, a_id, a_mik) VALUES (@U, @ID, 1)", "@U", Val(KUL.KOD), "@ID", ID)
                            Dim Eski As String = Environment.CurrentDirectory
                            ' The working directory is moved to the test's base folder, where the
                            ' template cari.ldf is written and out.txt is read, and it is put back
                            ' after the read.
                            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
                            ' With @a_ack2 replaced as a field of its own the line reads Iki/Bir;
                            ' replacing @a_ack inside @a_ack2 would have given Bir2/Bir.
                            IO.File.WriteAllText("cari.ldf", "@a_ack2/@a_ack")
                            Dim F As New GALBEREX.AdresBaski
                            F.Show()
                            F.Button2.PerformClick()
                            F.Close()
                            Dim Cikti As String = IO.File.ReadAllText("out.txt")
                            Environment.CurrentDirectory = Eski
                            Assert.Equal("Iki/Bir", Cikti.Trim())
                        End Sub)
    End Sub

    ''' <summary>The customer search titles (A_CARI_BUL): loading the standard set again with "Yenileri" adds no title twice.</summary>
    <Fact>
    Public Sub Standart_arama_basliklari_bir_kez_eklenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.A_CARI_BUL
                            F.Show()
                            F.RadioButton1.Checked = True
                            ' Button1 loads the standard titles twice in a row; the Kodu title of
                            ' module CARI must still appear only once.
                            F.Button1.PerformClick()
                            F.Button1.PerformClick()
                            F.Close()
                            Assert.Equal(1, Oturum.Tablo("SELECT a_sira FROM tbl_arasira WHERE a_modul = N'CARI' AND a_baslik = N'Kodu'").Rows.Count)
                        End Sub)
    End Sub
End Class
