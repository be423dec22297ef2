' Drives the production forms the way a user would and checks the rows they write. STOK_PAKET
' saves a tree; URETIM_ISLEM makes, approves, withdraws, finds and deletes slips built on it;
' URETIM_PLANLAMA makes plans whose realized lines create production orders. Agac_Kaydet is the
' first step of every test after the first, saving one tree with 2 of a material per product and
' the name "Ağaç " plus its code, which one test reads back. Stok_Id turns a stock code into the
' id that uagacdet and stkhdet store. Planli_Emir builds a plan inside an already open planning
' form and returns its production order's id.
Imports eyaz.eyazdll4

''' <summary>The production tree (STOK_PAKET) and the production slip (URETIM_ISLEM) made from it.</summary>
Public Class Uretim_Testleri
    Private Shared Function Stok_Id(ByVal KOD As String) As Long
        ' The first stock row with the given code supplies the id.
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", KOD), 0, "a_id"))
    End Function

    ''' <summary>A tree: 2 of material HAM for one product URUN, typed into STOK_PAKET and saved.</summary>
    Friend Shared Sub Agac_Kaydet(ByVal AGAC As String, ByVal URUN As String, ByVal HAM As String)
        Dim P As New GALBEREX.STOK_PAKET
        P.Show()
        P.Button3.PerformClick()
        P.TextBox7.Text = AGAC
        P.TextBox3.Text = "Ağaç " & AGAC
        ' The product code goes into TextBox19, and Birak is applied only after the text is set.
        P.TextBox19.Text = URUN
        Olay_Yardim.Birak(P.TextBox19)
        P.DGV3.GridView1.AddNewRow()
        Belge_Yardim.Hucre_Yaz(P.DGV3, 0, "a_skod", HAM)
        Belge_Yardim.Hucre_Yaz(P.DGV3, 0, "a_mik", 2.0)
        P.Button7.PerformClick()
        ' The form is closed once saved, so callers see the tree only through the database or
        ' through other forms.
        P.Close()
    End Sub

    <Fact>
    Public Sub Urun_agaci_malzemesiyle_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10), URUN As String = Belge_Yardim.Stok_Ac(18, 0)
                            Dim AGAC As String = Oturum.Kod("A")
                            Agac_Kaydet(AGAC, URUN, HAM)
                            ' Unlike Malzemeler in the U_AGAC tests, this join does not filter by
                            ' a_tur.
                            Dim D As DataTable = Oturum.Tablo("SELECT D.a_stok_id, D.a_mik FROM " & KUL.tper & "uagacdet D INNER JOIN " & KUL.tper & "uagacmas M ON D.a_tur = M.a_tur AND D.a_id = M.a_id WHERE M.a_kod = @K", "@K", AGAC)
                            Assert.Equal(1, D.Rows.Count)
                            Assert.Equal(Stok_Id(HAM), CLng(NULN(D, 0, "a_stok_id")))
                            ' This comparison is exact, with no precision given.
                            Assert.Equal(2.0, NULD(D, 0, "a_mik"))
                        End Sub)
    End Sub

    <Fact>
    Public Sub Uretim_onayi_malzemeyi_cikarir_urunu_girer_iptali_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim HAM As String = Belge_Yardim.Stok_Ac(18, 10), URUN As String = Belge_Yardim.Stok_Ac(18, 0)
                            Dim AGAC As String = Oturum.Kod("A")
                            Agac_Kaydet(AGAC, URUN, HAM)
                            Dim U As New GALBEREX.URETIM_ISLEM
                            U.Show()
                            U.TextBox6.Text = AGAC
                            Olay_Yardim.Birak(U.TextBox6)
                            U.TextBox7.Text = Oturum.Kod("U")
                            ' The slip is for 5 of the product; with 2 of HAM per product, the
                            ' material movement must be 5 × 2 = 10.
                            U.TNsayi10.TextBox1.Text = "5"
                            ' SimpleButton1, SimpleButton3 and Button9 are clicked in that order
                            ' before anything is checked.
                            U.SimpleButton1.PerformClick()
                            U.SimpleButton3.PerformClick()
                            U.Button9.PerformClick()
                            ' The same query serves both stocks; only the stock id bound to @S
                            ' changes.
                            Dim SQL As String = "SELECT a_tur, a_mik FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S"
                            Dim C As DataTable = Oturum.Tablo(SQL, "@S", Stok_Id(HAM))
                            Assert.Equal(1, C.Rows.Count)
                            ' The material's single movement carries a_tur 52 and the product's
                            ' carries 51.
                            Assert.Equal(52.0, NULD(C, 0, "a_tur"))
                            Assert.Equal(10.0, NULD(C, 0, "a_mik"))
                            Dim G As DataTable = Oturum.Tablo(SQL, "@S", Stok_Id(URUN))
                            Assert.Equal(1, G.Rows.Count)
                            Assert.Equal(51.0, NULD(G, 0, "a_tur"))
                            Assert.Equal(5.0, NULD(G, 0, "a_mik"))
                            ' A second Button9 click on the same slip removes both movements,
                            ' leaving no stkhdet row for either stock.
                            U.Button9.PerformClick()
                            Assert.Equal(0, Oturum.Tablo(SQL, "@S", Stok_Id(HAM)).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo(SQL, "@S", Stok_Id(URUN)).Rows.Count)
                            U.Close()
                        End Sub)
    End Sub

    ''' <summary>A saved slip, its number typed in a new slip and looked up (F5), comes back with its tree's name.</summary>
    <Fact>
    Public Sub Kayitli_fis_numarasindan_agaciyla_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AGAC As String = Oturum.Kod("A"), NO As String = Oturum.Kod("U")
                            Agac_Kaydet(AGAC, Belge_Yardim.Stok_Ac(18, 0), Belge_Yardim.Stok_Ac(18, 10))
                            Dim U As New GALBEREX.URETIM_ISLEM
                            U.Show()
                            U.TextBox6.Text = AGAC
                            Olay_Yardim.Birak(U.TextBox6)
                            U.TextBox7.Text = NO
                            U.TNsayi10.TextBox1.Text = "5"
                            ' Only SimpleButton3 is clicked here, and the slip can still be found
                            ' by its number afterwards.
                            U.SimpleButton3.PerformClick()
                            U.Close()
                            Dim Y As New GALBEREX.URETIM_ISLEM
                            Y.Show()
                            ' A new form gets only the number. F5 in TextBox7 must then fill the
                            ' tree code into TextBox6 and the tree's name into Label13.
                            Y.TextBox7.Text = NO
                            Olay_Yardim.Tus(Y.TextBox7, Keys.F5)
                            Assert.Equal(AGAC, Y.TextBox6.Text)
                            Assert.Equal("Ağaç " & AGAC, Y.Label13.Text)
                            Y.Close()
                        End Sub)
    End Sub

    ''' <summary>A slip found in the list (Bul) by its tree, opened (İncele) and deleted (Sil).</summary>
    <Fact>
    Public Sub Listede_bulunan_fis_incelenir_ve_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AGAC As String = Oturum.Kod("A"), NO As String = Oturum.Kod("U")
                            Agac_Kaydet(AGAC, Belge_Yardim.Stok_Ac(18, 0), Belge_Yardim.Stok_Ac(18, 10))
                            ' The form is opened through its main menu item rather than with New.
                            Dim U As GALBEREX.URETIM_ISLEM = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.URETIM_ISLEM)("MenuItem323")
                            U.TextBox6.Text = AGAC
                            Olay_Yardim.Birak(U.TextBox6)
                            U.TextBox7.Text = NO
                            U.TNsayi10.TextBox1.Text = "5"
                            U.SimpleButton3.PerformClick()
                            ' The list tab is selected, filtered by tree code and searched with
                            ' Button2.
                            U.TabControl1.SelectedIndex = 0
                            U.TextBox3.Text = AGAC
                            U.Button2.PerformClick()
                            ' The tree code is new to this test, so row 0 holds its only slip.
                            ' Setting CurrentCell there chooses the row that Button4 opens.
                            U.DGV1.CurrentCell = U.DGV1.Rows(0).Cells("a_islemno")
                            U.Button4.PerformClick()
                            Assert.Equal(NO, U.TextBox7.Text)
                            ' Button13 deletes the open slip, after which no uretimgc row may keep
                            ' its number.
                            U.Button13.PerformClick()
                            U.Close()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "uretimgc WHERE a_islemno = @NO", "@NO", NO).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>A plan (URETIM_PLANLAMA, from the main menu) of 10 on tree AGAC between the warehouses GD and CD, with a realized line of 4; its production order's id.</summary>
    Private Shared Function Planli_Emir(ByVal P As GALBEREX.URETIM_PLANLAMA, ByVal AGAC As String, ByVal GD As Long, ByVal CD As Long) As Long
        P.B_EKLE.PerformClick()
        P.TM_KOD.Metin.Text = Oturum.Kod("P")
        P.TB_UAID.Metin.Text = AGAC
        ' OnLeave is protected on Control, so it is reached through reflection. It is called on
        ' the inner text box to run the Leave handling that a real focus change would cause.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(P.TB_UAID.Metin, New Object() {EventArgs.Empty})
        ' The plan is for 10; the realized line below records 4 of them.
        P.TN_MIKTAR.TextBox1.Text = "10"
        Depo_Trans_Testleri.Sec(P.G_depo, GD)
        Depo_Trans_Testleri.Sec(P.C_depo, CD)
        ' The plan is saved once before the realized line is added and once after it.
        P.B_KAYDET.PerformClick()
        P.XGrid2.GridView1.AddNewRow()
        ' The realized line is dated today, with a GERCEK of 4.
        Belge_Yardim.Hucre_Yaz(P.XGrid2, 0, "TAR", Date.Today)
        Belge_Yardim.Hucre_Yaz(P.XGrid2, 0, "GERCEK", 4.0)
        P.B_KAYDET.PerformClick()
        ' EMIRID is read from the grid's first row after the second save.
        Return P.XGrid2.X_NULN(0, "EMIRID")
    End Function

    ''' <summary>The production order of a plan's realized line, opened from the production slip's list (İncele), shows the plan's warehouses.</summary>
    <Fact>
    Public Sub Planin_uretim_emri_planin_depolariyla_incelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AGAC As String = Oturum.Kod("A")
                            Agac_Kaydet(AGAC, Belge_Yardim.Stok_Ac(18, 0), Belge_Yardim.Stok_Ac(18, 10))
                            ' Two separate warehouses are made, so the check can tell which one
                            ' went where.
                            Dim GD As Long = Depo_Trans_Testleri.Depo_Ac(), CD As Long = Depo_Trans_Testleri.Depo_Ac()
                            Dim P As GALBEREX.URETIM_PLANLAMA = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.URETIM_PLANLAMA)("MenuItem324")
                            Dim EMIR As Long = Planli_Emir(P, AGAC, GD, CD)
                            P.Close()
                            Dim U As GALBEREX.URETIM_ISLEM = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.URETIM_ISLEM)("MenuItem323")
                            U.TabControl1.SelectedIndex = 0
                            ' The list is narrowed to a_tur 64 and to "UP-" followed by the order
                            ' id, so an id of 17 is searched as UP-17.
                            U.ComboBox3.SelectedValue = 64
                            U.TextBox4.Text = "UP-" & EMIR
                            U.Button2.PerformClick()
                            U.DGV1.CurrentCell = U.DGV1.Rows(0).Cells("a_islemno")
                            U.Button4.PerformClick()
                            ' The opened slip's two warehouses must match the plan's, in the same
                            ' positions.
                            Assert.Equal({GD, CD}, {CLng(U.G_depo.SelectedValue), CLng(U.C_depo.SelectedValue)})
                            U.Close()
                        End Sub)
    End Sub

    ''' <summary>A plan deleted from its list (Sil) takes its production order and the order's stock slips with it.</summary>
    <Fact>
    Public Sub Silinen_plan_uretim_emrini_ve_stogu_geri_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim AGAC As String = Oturum.Kod("A"), URUN As String = Belge_Yardim.Stok_Ac(18, 0)
                            Agac_Kaydet(AGAC, URUN, Belge_Yardim.Stok_Ac(18, 10))
                            Dim GD As Long = Depo_Trans_Testleri.Depo_Ac(), CD As Long = Depo_Trans_Testleri.Depo_Ac()
                            Dim P As GALBEREX.URETIM_PLANLAMA = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.URETIM_PLANLAMA)("MenuItem324")
                            Dim EMIR As Long = Planli_Emir(P, AGAC, GD, CD)
                            Dim KOD As String = P.TM_KOD.Metin.Text, KALAN As String = "SELECT a_kalan FROM " & KUL.tfrm & "stok WHERE a_kod = @K"
                            ' The realized 4 already shows in the product's a_kalan before the
                            ' plan is deleted.
                            Assert.Equal(4.0, NULD(Oturum.Tablo(KALAN, "@K", URUN), 0, "a_kalan"))
                            ' B_KAPAT and then B_BUL bring the plan list up.
                            P.B_KAPAT.PerformClick()
                            P.B_BUL.PerformClick()
                            ' Every row is scanned and the one with the plan's code is selected.
                            ' If none matched, the selection would stay as it was.
                            For i As Integer = 0 To P.XGrid1.RowCount - 1
                                If P.XGrid1.X_NULA(i, "KOD") = KOD Then P.XGrid1.X_Secili_Satir = i
                            Next
                            P.B_SIL.PerformClick()
                            P.Close()
                            ' After B_SIL, the production order, the product's stock movements and
                            ' its a_kalan must all be back to nothing.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "uretimgc WHERE a_tur = 64 AND a_id = @ID", "@ID", EMIR).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", Stok_Id(URUN)).Rows.Count)
                            Assert.Equal(0.0, NULD(Oturum.Tablo(KALAN, "@K", URUN), 0, "a_kalan"))
                        End Sub)
    End Sub
End Class
