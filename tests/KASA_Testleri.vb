' Drives the cash voucher form and the forms around it through their controls, then checks the
' rows and balances they leave in the database. Each test runs its body inside Arayuz.Calistir and
' opens a session with Oturum.Ac. Most tests also make a fresh code with Oturum.Kod and a new
' customer with Oturum.Cari_Ac, so queries filtered on that customer's id see only the test's own
' rows. Tahsilat_Gir is the shared step that fills and saves a type 29 voucher, and Bakiye reads
' one balance column back by id so amounts can be compared before and after.
Imports eyaz.eyazdll4

''' <summary>The cash voucher (KASA_ISLEM): a collection raises the cash box and the customer's credit; corrected and deleted vouchers take their amounts back.</summary>
Public Class KASA_Testleri
    ''' <summary>
    ''' The table and column names are joined into the SQL text, so both must be fixed names written
    ''' in the test; only the id goes in as a parameter. KUL.tfrm is put in front of the table name,
    ''' as in the other firm-table queries here. The value is read from row 0 of the result, and the
    ''' ids used are cash box 1 or a customer the test has just opened.
    ''' </summary>
    Private Shared Function Bakiye(ByVal TABLO As String, ByVal KOLON As String, ByVal ID As Long) As Double
        Return NULD(Oturum.Tablo("SELECT " & KOLON & " FROM " & KUL.tfrm & TABLO & " WHERE a_id = @ID", "@ID", ID), 0, KOLON)
    End Function

    ''' <summary>
    ''' Fields are filled in the form's order: type first, then the customer code and Button10, then
    ''' the amount, then Button9 to save. TUTAR is text as typed into the box, so "125.50" is later
    ''' read back as 125.5. The form must already be shown. Callers that need a particular cash box
    ''' set ComboBox1 before calling, as the statement test does.
    ''' </summary>
    Friend Shared Sub Tahsilat_Gir(ByVal F As GALBEREX.KASA_ISLEM, ByVal CARI_KOD As String, ByVal TUTAR As String)
        ' Type 29 is also the a_tur the tests later search nakitgc for, for this customer.
        F.ComboBox4.SelectedValue = 29L
        F.TextBox6.Text = CARI_KOD
        F.Button10.PerformClick()
        F.TextBox1.Text = TUTAR
        F.Button9.PerformClick()
    End Sub

    <Fact>
    Public Sub Tahsilat_kasayi_ve_cari_alacagini_artirir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            ' The balance of cash box 1 is taken first because other tests post to
                            ' the same box, so only the difference is checked.
                            Dim KASA_ONCE As Double = Bakiye("kasa", "a_bbakiye", 1)
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            Tahsilat_Gir(F, KOD, "125.50")
                            ' The customer is new, so its credit balance equals this one
                            ' collection exactly and needs no starting value.
                            Assert.Equal(125.5, Bakiye("cari", "a_abakiye", CARI))
                            Assert.Equal("A", NULA(Oturum.Tablo("SELECT a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", CARI), 0, "a_bakiyetur"))
                            ' The third argument, 2, is the precision of the Double comparison.
                            ' This lets a starting balance that is not round, plus 125.5, still
                            ' match.
                            Assert.Equal(KASA_ONCE + 125.5, Bakiye("kasa", "a_bbakiye", 1), 2)
                            ' Exactly one type 29 row for the customer shows that the save wrote
                            ' one voucher, not two.
                            Dim H As DataTable = Oturum.Tablo("SELECT a_mebla FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 29", "@ID", CARI)
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(125.5, NULD(H, 0, "a_mebla"))
                            F.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Duzeltilen_ve_silinen_fis_tutarini_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            ' Only the change to cash box 1 is checked, for the same reason as in
                            ' the first test.
                            Dim KASA_ONCE As Double = Bakiye("kasa", "a_bbakiye", 1)
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            Tahsilat_Gir(F, KOD, "100")
                            ' Row 0 of H is the voucher just saved. Its a_id is used both to
                            ' reopen the voucher and to find its customer movement.
                            Dim H As DataTable = Oturum.Tablo("SELECT a_id, a_islemno FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 29", "@ID", CARI)

                            ' HIZLI_BUL reloads the saved voucher by type and id. The KKON check
                            ' confirms the form holds an existing record before the amount is
                            ' changed.
                            F.HIZLI_BUL(29, CLng(NULN(H, 0, "a_id")))
                            Assert.Equal(X_ESKI_KAYIT, F.KKON.Text)
                            F.TextBox1.Text = "40"
                            ' Saving 40 over 100 must replace the amount, not add to it: the
                            ' customer ends at 40, and a box that started at 1000 ends at 1040,
                            ' not 1140.
                            F.Button9.PerformClick()
                            Assert.Equal(40.0, Bakiye("cari", "a_abakiye", CARI))
                            Assert.Equal(KASA_ONCE + 40, Bakiye("kasa", "a_bbakiye", 1), 2)
                            ' The customer movement is its own nakitgc row of type 23, pointing
                            ' back at the voucher through a_yertur 29 and a_yerid. It is a lambda
                            ' so the same query can run again after the delete.
                            Dim Cari_Hareketi = Function() Oturum.Tablo("SELECT a_mebla FROM " & KUL.tper & "nakitgc WHERE a_tur = 23 AND a_yertur = 29 AND a_yerid = @ID", "@ID", CLng(NULN(H, 0, "a_id")))
                            Assert.Equal(40.0, NULD(Cari_Hareketi(), 0, "a_mebla"), 2)

                            ' The voucher is loaded again so that Button11 acts on it.
                            F.HIZLI_BUL(29, CLng(NULN(H, 0, "a_id")))
                            F.Button11.PerformClick()
                            ' After the delete every effect is gone: the customer is back at 0,
                            ' the box is back at KASA_ONCE, and neither the voucher row nor its
                            ' type 23 movement remains.
                            Assert.Equal(0.0, Bakiye("cari", "a_abakiye", CARI))
                            Assert.Equal(KASA_ONCE, Bakiye("kasa", "a_bbakiye", 1), 2)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 29", "@ID", CARI).Rows.Count)
                            Assert.Equal(0, Cari_Hareketi().Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>A collection's customer movement is a credit note (23) of the voucher: the statement lists it and the maintenance's balance rebuild keeps it.</summary>
    <Fact>
    Public Sub Tahsilat_cari_ekstresinde_ve_bakim_bakiyesinde_kalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            Tahsilat_Gir(F, KOD, "80")
                            F.Close()
                            ' Only one voucher exists for this new customer, so row 0 is that
                            ' voucher.
                            Dim ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 29", "@ID", CARI), 0, "a_id"))

                            Dim E As New GALBEREX.Cari_Info
                            E.Show()
                            E.Bul_Cari_Id(CARI, KOD, KOD)
                            ' The grid's DataSource is taken before the form closes, so the rows
                            ' are still there for the checks.
                            Dim L As DataTable = CType(E.DGV1.DataSource, DataTable)
                            E.Close()
                            ' The single statement row is the collection's movement: it links to
                            ' the voucher by a_yertur 29 and a_yerid and carries the 80 on the
                            ' Alacak side.
                            Assert.Equal(1, L.Rows.Count)
                            Assert.Equal(29L, CLng(L.Rows(0)("a_yertur")))
                            Assert.Equal(ID, CLng(L.Rows(0)("a_yerid")))
                            Assert.Equal(80.0, CDbl(L.Rows(0)("Alacak")), 2)

                            Dim B As New GALBEREX.A_BAKIM_H
                            B.Show()
                            B.CheckBox1.Checked = True
                            ' Bakim_Basla runs with CheckBox1 ticked. The a_bakiye read afterwards
                            ' must still be 80, which shows that the rebuild counts the type 23
                            ' movement.
                            B.Bakim_Basla()
                            B.Close()
                            Assert.Equal(80.0, Bakiye("cari", "a_bakiye", CARI), 2)
                            Assert.Equal("A", NULA(Oturum.Tablo("SELECT a_bakiyetur FROM " & KUL.tfrm & "cari WHERE a_id = @ID", "@ID", CARI), 0, "a_bakiyetur"))
                        End Sub)
    End Sub
    <Fact>
    Public Sub Kasa_kartinin_hareketi_yazdirilir_ve_fisi_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            Tahsilat_Gir(F, KOD, "77")
                            F.Close()
                            ' The voucher's id is kept to pick its row out of the cash box
                            ' movement list later.
                            Dim FIS_ID As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID AND a_tur = 29", "@ID", CARI), 0, "a_id"))
                            Dim K As New GALBEREX.KASA
                            K.Show()
                            ' The cash box card is searched by the code of box 1, the box the
                            ' collection went to.
                            K.TextBox1.Text = NULA(Oturum.Tablo("SELECT a_kod FROM " & KUL.tfrm & "kasa WHERE a_id = 1"), 0, "a_kod")
                            K.B_BUL.PerformClick()
                            K.TabControl1.SelectedTab = K.TabPage2
                            ' CheckBox11 is cleared before Button14 lists the movements. The list
                            ' holds every movement of box 1, so ADET is only known to be above
                            ' zero.
                            K.CheckBox11.Checked = False
                            K.Button14.PerformClick()
                            Dim ADET As Integer = K.XGrid1.Rows.Count
                            Assert.True(ADET > 0)
                            ' The newest FR_Goster MDI child is the report that Button17 opened,
                            ' and its data must have as many rows as the grid.
                            K.Button17.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_kasaek.frx", R.R_DOSYA)
                            Assert.Equal(ADET, R.R_VERI.Rows.Count)
                            ' the row of the voucher just written (other tests' movements of the cash box are listed too)
                            Dim SATIR As Integer = Enumerable.Range(0, ADET).First(Function(i) NULN(K.XGrid1, i, "a_tur") = 29 AndAlso NULN(K.XGrid1, i, "a_id") = FIS_ID)
                            ' The grid's own selected row and its view's focused row are both set
                            ' to the same index before Button15 is pressed.
                            K.XGrid1.X_Secili_Satir = SATIR
                            K.XGrid1.GridView1.FocusedRowHandle = SATIR
                            K.Button15.PerformClick()
                            ' The voucher opened by Button15 is the last KASA_ISLEM MDI child. It
                            ' must hold an existing record and show this customer's code.
                            Dim A As GALBEREX.KASA_ISLEM = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.KASA_ISLEM)().Last()
                            Assert.Equal(X_ESKI_KAYIT, A.KKON.Text)
                            Assert.Equal(KOD, A.TextBox6.Text)
                            K.Close()
                        End Sub)
    End Sub
    ''' <summary>"Fatura Kapat" of a purchase receipt (Alış Fişi, 71) pays it out of the cash box (30), as for a purchase invoice.</summary>
    <Fact>
    Public Sub Alis_fisi_kasadan_odenerek_kapatilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.FATURA_AL
                            F.Show()
                            ' Type 71 is chosen and Button3 pressed before the header fields are
                            ' filled.
                            F.ComboBox2.SelectedValue = 71
                            F.Button3.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Belge_Yardim.Cari_Ac()
                            ' LostFocus is called directly because no real focus change happens in
                            ' the test, so the customer code is taken up as if the user had left
                            ' the box.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            ' Row 0 gets the stock code and a unit price of 40.
                            Belge_Yardim.Hucre_Yaz(F.XGrid1, 0, "skod", Belge_Yardim.Stok_Ac(10, 50))
                            Belge_Yardim.Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 40)
                            F.Button7.PerformClick()
                            ' The handler is registered before SimpleButton2 is pressed, so it is
                            ' already in place when FATURA_KAPAT appears. There it presses
                            ' B_TAHSIL and closes the dialog.
                            Acilinca(Of GALBEREX.FATURA_KAPAT)(Sub(K)
                                                                   K.B_TAHSIL.PerformClick()
                                                                   K.Close()
                                                               End Sub)
                            F.SimpleButton2.PerformClick()
                            ' K_ID holds the saved receipt's id, and Val gives 0 for empty text.
                            Dim ID As Long = CLng(Val(F.K_ID.Text))
                            F.Close()
                            ' The payment row is found through a_yertur 71 and a_yerid, with a
                            ' cash box set on it. There must be exactly one such row, of a_tur 30.
                            Dim H As DataTable = Oturum.Tablo("SELECT a_tur, a_gc FROM " & KUL.tper & "nakitgc WHERE a_kasa_id IS NOT NULL AND a_yertur = 71 AND a_yerid = @ID", "@ID", ID)
                            Assert.Equal(1, H.Rows.Count)
                            Assert.Equal(30L, CLng(NULN(H, 0, "a_tur")))
                        End Sub)
    End Sub
    ''' <summary>A customer ticked "İşlem Yapılamaz" in Cari İşlem Kontrol (from the firm card) takes no cash voucher.</summary>
    <Fact>
    Public Sub Islem_yapilamaz_isaretli_cariye_kasa_fisi_yazilmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim Firma As New GALBEREX.FIRMA
                            Firma.Show()
                            ' The Cari_Islem_Kontrol form opened from the firm card is found as
                            ' the last MDI child of its type.
                            Firma.SimpleButton2.PerformClick()
                            Dim K As GALBEREX.Cari_Islem_Kontrol = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.Cari_Islem_Kontrol)().Last()
                            K.TextBox1.Text = KOD
                            K.B_LISTE.PerformClick()
                            ' The flag is written into the grid's DataTable directly, and B_KAYIT
                            ' saves it.
                            CType(K.DGV1.DataSource, DataTable).Rows(0)("İşlem Yapılamaz") = True
                            K.B_KAYIT.PerformClick()
                            K.Close()
                            Firma.Close()
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            ' The input is the same as a collection that works, so the flag is the
                            ' only difference.
                            Tahsilat_Gir(F, KOD, "50")
                            F.Close()
                            ' The refusal names the code twice, and no nakitgc row of any type may
                            ' exist for the customer.
                            Assert.Contains(KOD & " Cari " & KOD & " carisi ile işlem yapılamaz.", Oturum.Mesajlar)
                            Assert.Empty(Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_cari_id = @ID", "@ID", CARI).Rows)
                        End Sub)
    End Sub
    ''' <summary>A new cash box's Ekstre (KASA's Button2, rapor_ekstre "kasanakli") lists its collection with the running balance and no carried-forward amount.</summary>
    <Fact>
    Public Sub Kasa_ekstresi_tahsilati_yuruyen_bakiyeyle_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("K")
                            Dim CARI As Long = Oturum.Cari_Ac(KOD)
                            Dim K As New GALBEREX.KASA
                            K.Show()
                            ' A new cash box is made with the fresh code, so its statement holds
                            ' only this test's voucher.
                            K.TextBox1.Text = KOD
                            K.B_BUL.PerformClick()
                            K.TextBox2.Text = "Kasa " & KOD
                            K.B_KAYIT.PerformClick()
                            Dim F As New GALBEREX.KASA_ISLEM
                            F.Show()
                            ' The new box's id, read from K_ID, selects that box on the voucher
                            ' form before the collection is entered.
                            F.ComboBox1.SelectedValue = CInt(Val(K.K_ID.Text))
                            Tahsilat_Gir(F, KOD, "77")
                            F.Close()
                            ' The handler is registered before Button2, so the rapor_ekstre dialog
                            ' that opens is confirmed with its Button1.
                            Arayuz.Acilinca(Of GALBEREX.rapor_ekstre)(Sub(E) E.Button1.PerformClick())
                            K.Button2.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal("r_kasaek_yek.frx", R.R_DOSYA)
                            ' There is one row totalling 77, and dev_bakiye in R_VERI1 is 0
                            ' because the box had nothing before.
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            Assert.Equal(77.0, CDbl(R.R_VERI.Rows(0)("a_mebla_yekun")), 2)
                            Assert.Equal(0.0, CDbl(R.R_VERI1.Rows(0)("dev_bakiye")), 2)
                            R.Close()
                            K.Close()
                        End Sub)
    End Sub
End Class
