' Creates users on the user card and then signs in as them through GIRIS, checking that each
' setting made on the card still holds afterwards. Ekle saves a user and returns its tbl_user id.
' Gir signs in and reports whether FIRMA_DEG opened; it can also pick the first firm, so that the
' forms opened afterwards run as that user. Firma_001 is passed to Ekle as its Ayar hook when the
' user must be able to open firm 001.
Imports eyaz.eyazdll4

''' <summary>The user card (KULLANICI): a user added there logs in through GIRIS; a passive one is refused.</summary>
Public Class KULLANICI_Testleri
    ''' <summary>
    ''' B_BUL runs first, so a fresh code from Oturum.Kod leaves a new card to fill. Ayar runs after
    ''' the lookup and before the shared fields are typed, so a test can set rights or firms on the
    ''' same unsaved card. PASIF chooses index 1 of ComboBox29, otherwise index 0. The id is read
    ''' back by code from tbl_user, which has no KUL.tfrm prefix.
    ''' </summary>
    Private Shared Function Ekle(ByVal KOD As String, ByVal SIFRE As String, ByVal PASIF As Boolean, Optional ByVal Ayar As Action(Of GALBEREX.KULLANICI) = Nothing) As Long
        Dim F As New GALBEREX.KULLANICI
        F.Show()
        F.TextBox1.Text = KOD
        F.B_BUL.PerformClick()
        If Ayar IsNot Nothing Then Ayar(F)
        F.TextBox2.Text = "Kullanıcı " & KOD
        F.TextBox3.Text = SIFRE
        F.ComboBox29.SelectedIndex = If(PASIF, 1, 0)
        F.B_KAYIT.PerformClick()
        F.Close()
        Return CLng(NULN(Oturum.Tablo("SELECT a_id FROM tbl_user WHERE a_kod = @KOD", "@KOD", KOD), 0, "a_id"))
    End Function

    ''' <summary>Signs in through GIRIS; Firma_Sec opens the user's first firm in FIRMA_DEG as its Seç does, else it leaves.</summary>
    Private Shared Function Gir(ByVal KOD As String, ByVal SIFRE As String, Optional ByVal Firma_Sec As Boolean = False) As Boolean
        ' This is set only inside the FIRMA_DEG handler. It stays False when sign-in stops before
        ' that form, as the tests expect for a passive user or an old password.
        Dim Firma_Acildi As Boolean = False
        ' KUL.KOD is cleared first so that an earlier sign-in cannot satisfy the checks made on it
        ' afterwards.
        KUL.KOD = ""
        If Firma_Sec Then Oturum.Ana_Yeni()
        Dim G As New GALBEREX.GIRIS
        G.Show()
        G.TextBox1.Text = KOD
        G.TextBox2.Text = SIFRE
        ' The handler is registered before Button1 because the sign-in itself is what opens
        ' FIRMA_DEG.
        Arayuz.Acilinca(Of GALBEREX.FIRMA_DEG)(Sub(F)
                                                   Firma_Acildi = True
                                                   ' In a single-line If, both statements after Then
                                                   ' belong to Firma_Sec: the first list entry is
                                                   ' selected and Button4 is pressed. Otherwise Button3
                                                   ' is pressed.
                                                   If Firma_Sec Then F.ListBox1.SelectedIndex = 0 : F.Button4.PerformClick() Else F.Button3.PerformClick()
                                               End Sub)
        G.Button1.PerformClick()
        G.Close()
        Return Firma_Acildi
    End Function

    <Fact>
    Public Sub Eklenen_kullanici_giris_yapar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Dim ID As Long = Ekle(KOD, "s3cr", False)
                            Assert.NotEqual(0L, ID)
                            Assert.True(Gir(KOD, "s3cr"))
                            ' After sign-in, KUL.KOD holds the user's id as text; for example, id
                            ' 57 gives "57".
                            Assert.Equal(CStr(ID), KUL.KOD)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Pasif_kullanici_giremez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Assert.NotEqual(0L, Ekle(KOD, "s3cr", True))
                            ' Gir returns False because FIRMA_DEG never opens, and KUL.KOD keeps
                            ' the empty string that Gir set.
                            Assert.False(Gir(KOD, "s3cr"))
                            Assert.Equal("", KUL.KOD)
                            Assert.Contains("Kullanıcı hesabı pasif durumdadır.", Oturum.Mesajlar)
                        End Sub)
    End Sub
    <Fact>
    Public Sub Kisayol_satiri_bosaltilip_kaydedilince_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Dim ID As Long = Ekle(KOD, "k1", False)
                            Dim F As New GALBEREX.KULLANICI
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage6
                            ' Picking indexes 1 and 2 in the two combos and saving with
                            ' SimpleButton4 gives two tbl_kisayol rows for the user.
                            F.K_ComboBox1.SelectedIndex = 1
                            F.K_ComboBox2.SelectedIndex = 2
                            F.SimpleButton4.PerformClick()
                            Assert.Equal(2, Oturum.Tablo("SELECT a_sira FROM tbl_kisayol WHERE a_user = @ID", "@ID", ID).Rows.Count)
                            ' K_Button4 empties one line. After a second save only the row with
                            ' a_sira 2 is left, so the emptied line is deleted, not stored blank.
                            F.K_Button4.PerformClick()
                            F.SimpleButton4.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_sira FROM tbl_kisayol WHERE a_user = @ID", "@ID", ID)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(2L, CLng(NULN(T, 0, "a_sira")))
                            F.Close()
                        End Sub)
    End Sub
    <Fact>
    Public Sub Butun_menu_yetkileri_kapatilip_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Dim ID As Long = Ekle(KOD, "y1", False)
                            Dim F As New GALBEREX.KULLANICI
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage7
                            ' SimpleButton6 followed by the save SimpleButton7 sets every right
                            ' row of the user to "H".
                            F.SimpleButton6.PerformClick()
                            F.SimpleButton7.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_yetki FROM tbl_yetki WHERE a_userid = @ID", "@ID", ID)
                            ' At least one row is required because Assert.All would pass on an
                            ' empty table.
                            Assert.NotEqual(0, T.Rows.Count)
                            Assert.All(T.Rows.Cast(Of DataRow)(), Sub(R) Assert.Equal("H", R("a_yetki").ToString))
                            ' SimpleButton5 and another save leave no right at "H".
                            F.SimpleButton5.PerformClick()
                            F.SimpleButton7.PerformClick()
                            Assert.Equal(0, Oturum.Tablo("SELECT a_yetki FROM tbl_yetki WHERE a_userid = @ID AND a_yetki = N'H'", "@ID", ID).Rows.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>The user may open firm 001 (the card's firm list).</summary>
    Private Shared Sub Firma_001(ByVal F As GALBEREX.KULLANICI)
        ' Each item's text from character 80 onward holds a number. The item is selected when Val
        ' of that part is 1 and deselected otherwise, so only firm 001 stays chosen. Val reads the
        ' leading digits, so "001  x" gives 1.
        For I As Integer = 0 To F.ListBox1.Items.Count - 1
            F.ListBox1.SetSelected(I, Val(Mid(F.ListBox1.Items(I), 80)) = 1)
        Next
    End Sub

    ''' <summary>A menu closed in the rights tree (the orders menu, by its right-click "Hayır") is shut for the user once signed in; the others stay open.</summary>
    <Fact>
    Public Sub Kapatilan_menu_kullanici_girince_kapali()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            ' Passing Firma_001 as Ayar lets the user open firm 001, which Gir
                            ' needs for Firma_Sec.
                            Ekle(KOD, "m1", False, AddressOf Firma_001)
                            Dim F As New GALBEREX.KULLANICI
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.TabControl1.SelectedTabPage = F.TabPage7
                            ' SimpleButton5 first leaves no right at "H", so the one menu closed
                            ' below is the only one shut.
                            F.SimpleButton5.PerformClick()
                            Dim Agac As TreeView = F.TV1
                            ' The node is matched by the Name value of the TreeListNode kept in
                            ' its Tag, and First throws if no node is named MenuItem2.
                            Agac.SelectedNode = Agac.Nodes.Cast(Of TreeNode)().First(Function(N) CStr(CType(N.Tag, DevExpress.XtraTreeList.Nodes.TreeListNode).GetValue("Name")) = "MenuItem2")
                            F.KMY_2.PerformClick()
                            F.SimpleButton7.PerformClick()
                            F.Close()
                            ' After signing in with the firm, MenuItem12 of the main form must be
                            ' disabled while MenuItem4 stays enabled.
                            Assert.True(Gir(KOD, "m1", True))
                            Assert.False(GALBEREX.genel.F_ANA.MenuItem12.Enabled)
                            Assert.True(GALBEREX.genel.F_ANA.MenuItem4.Enabled)
                        End Sub)
    End Sub

    ''' <summary>A user without "Stok Silme" signs in and is refused the delete of a stock card; the card stays.</summary>
    <Fact>
    Public Sub Stok_silme_yetkisi_olmayan_karti_silemez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim SKOD As String = Oturum.Kod("S")
                            Dim S As New GALBEREX.STOK
                            S.Show()
                            ' The stock card is saved by the session's own user, before the
                            ' restricted user exists.
                            STOK_Testleri.Kart_Kaydet(S, SKOD, "Kalacak " & SKOD)
                            S.Close()
                            Dim KOD As String = Oturum.Kod("U")
                            Ekle(KOD, "s2", False, Sub(F)
                                                       F.ComboBox15.Text = XL_Hayir
                                                       Firma_001(F)
                                                   End Sub)
                            ' The card is found again by code while signed in as the new user, and
                            ' delete is pressed. The refusal must be shown and the stock row must
                            ' still exist.
                            Assert.True(Gir(KOD, "s2", True))
                            S = New GALBEREX.STOK
                            S.Show()
                            S.TextBox1.Text = SKOD
                            S.B_BUL.PerformClick()
                            S.B_SIL.PerformClick()
                            S.Close()
                            Assert.Contains("Stok kartı silme yetkiniz yok.", Oturum.Mesajlar)
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", SKOD).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The document rights set on the card hold for the user once signed in: with "Tarih" changeable the quick return's
    ''' date is open; without "Belge Onaylama" its save is kept and its approval refused.
    ''' </summary>
    <Fact>
    Public Sub Belge_yetkileri_girilen_firmada_gecerli()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The stock is made before the new user signs in.
                            Dim Stok As String = Belge_Yardim.Stok_Ac(10, 50)
                            Dim KOD As String = Oturum.Kod("U")
                            Ekle(KOD, "d1", False, Sub(F)
                                                       F.ComboBox25.Text = XL_Evet
                                                       F.ComboBox26.Text = XL_Hayir
                                                       Firma_001(F)
                                                   End Sub)
                            Assert.True(Gir(KOD, "d1", True))
                            Dim P As New GALBEREX.FATURA_PARI
                            ' DEPO is set before Show.
                            P.DEPO = 1
                            P.Show()
                            ' The date box is writable because ComboBox25 was set to XL_Evet.
                            Assert.False(P.TextBox5.ReadOnly)
                            ' The search field is chosen by its caption looked up through
                            ' Sozlukde_Bul with L_LISAN, so the test does not depend on the
                            ' interface language.
                            P.ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
                            P.TextBox1.Text = Stok
                            P.TextBox2.Text = "2"
                            ' Enter on the code box takes up the stock code and the quantity of 2
                            ' the way a keyboard user would.
                            Olay_Yardim.Enter_Bas(P.TextBox1)
                            P.Button7.PerformClick()
                            P.BFis_Kaydet.PerformClick()
                            Assert.Contains("Kullanıcınızın Belge Onaylama Hakkı yok.", Oturum.Mesajlar)
                            ' The save still wrote the type 12 document, but with a_kesin 0. The
                            ' row is found by the form's K_ID.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_kesin FROM " & KUL.tper & "stkcmas WHERE a_tur = 12 AND a_id = @ID AND a_kesin = 0", "@ID", Val(P.K_ID.Text)).Rows.Count)
                            P.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A branch given on the card's branch tree (its right-click menu's "Seçili Şube Evet" turns it to "(E)", Kaydet writes it) and set as the user's
    ''' branch is offered and chosen on the user's new sales invoice.
    ''' </summary>
    <Fact>
    Public Sub Sube_yetkisi_verilen_kullanici_belgede_subesiyle_calisir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' The id of branch 01 is read first because it is both the key of the
                            ' tree node and the value expected on the invoice.
                            Dim SUBE As Long = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "sube WHERE a_kod = N'01'"), 0, "a_id"))
                            Dim KOD As String = Oturum.Kod("U")
                            Ekle(KOD, "b1", False, Sub(F)
                                                       F.TextBox20.Text = "01"
                                                       ' Birak raises the leave of TextBox20 so the typed
                                                       ' branch code is taken up.
                                                       Olay_Yardim.Birak(F.TextBox20)
                                                       Firma_001(F)
                                                   End Sub)
                            Dim K As New GALBEREX.KULLANICI
                            K.Show()
                            K.TextBox1.Text = KOD
                            K.B_BUL.PerformClick()
                            K.TabControl1.SelectedTabPage = K.TabPage5
                            ' The node is reached by keys "0", then "1", then the branch id as
                            ' text.
                            Dim N As TreeNode = K.TV2.Nodes("0").Nodes("1").Nodes(CStr(SUBE))
                            K.TV2.SelectedNode = N
                            ' SU_MenuItem7 acts on the selected branch node, and SimpleButton3
                            ' saves the tree.
                            K.SU_MenuItem7.PerformClick()
                            K.SimpleButton3.PerformClick()
                            K.Close()
                            Assert.True(Gir(KOD, "b1", True))
                            Dim S As New GALBEREX.FATURA_SAT
                            S.Show()
                            ' Type 11 and Button3 start a new invoice, whose branch combo must
                            ' hold the user's branch id.
                            S.ComboBox2.SelectedValue = 11
                            S.Button3.PerformClick()
                            Assert.Equal(SUBE, CLng(Val(S.CB_IS_SUBE.SelectedValue)))
                            S.Close()
                        End Sub)
    End Sub

    ''' <summary>A user whose cash box may not change ("Kasa Değiştirebilir" Hayır, no box of its own) is refused a bank slip against the firm's cash box.</summary>
    <Fact>
    Public Sub Kasasi_sabit_kullanici_baska_kasaya_fis_kesemez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Islem_Testleri.Banka_Ac()
                            ' The code of cash box 1 is the box the slip is written against.
                            Dim KASA As String = NULA(Oturum.Tablo("SELECT a_kod FROM " & KUL.tfrm & "kasa WHERE a_id = 1"), 0, "a_kod")
                            Dim KOD As String = Oturum.Kod("U")
                            Ekle(KOD, "k2", False, Sub(F)
                                                       F.ComboBox23.Text = XL_Hayir
                                                       Firma_001(F)
                                                   End Sub)
                            Assert.True(Gir(KOD, "k2", True))
                            Dim B As New GALBEREX.BANKA_ISLEM
                            B.Show()
                            ' Type 26 is chosen, the bank is typed and taken up by Birak, and the
                            ' cash box is picked from the list by its code. Then 30 is entered
                            ' before Button9 saves.
                            B.ComboBox4.SelectedValue = 26
                            B.Button3.PerformClick()
                            B.Button10.PerformClick()
                            B.Txt_BnkKod.Text = Banka
                            Olay_Yardim.Birak(B.Txt_BnkKod)
                            Belge_Yardim.Listeden_Sec(KASA)
                            B.Button7.PerformClick()
                            B.TNsayi1.TextBox1.Text = "30"
                            B.Button9.PerformClick()
                            B.Close()
                            Assert.Contains("İşlem Yapmak İstediğiniz Kasaya Yetkiniz Yoktur", Oturum.Mesajlar)
                            ' No nakitgc row joins to a bank with this code, which shows nothing
                            ' was written for the refused slip.
                            Assert.Equal(0, Oturum.Tablo("SELECT n.a_id FROM " & KUL.tper & "nakitgc AS n INNER JOIN " & KUL.tfrm & "banka AS b ON b.a_id = n.a_banka_id WHERE b.a_kod = @KOD", "@KOD", Banka).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>The signed-in user changes the password (A_PAROLA): a wrong old one is refused; then only the new one signs in.</summary>
    <Fact>
    Public Sub Sifre_degistirilince_yenisiyle_girilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Ekle(KOD, "p1", False)
                            ' Signing in first makes this user the one whose password A_PAROLA
                            ' changes.
                            Assert.True(Gir(KOD, "p1"))
                            Dim P As New GALBEREX.A_PAROLA
                            P.Show()
                            P.TextBox1.Text = "yanlis"
                            P.TextBox2.Text = "p2"
                            P.TextBox3.Text = "p2"
                            P.B_KAYIT.PerformClick()
                            Assert.Contains("Eski şifre hatalı.", Oturum.Mesajlar)
                            ' With the right old password the same new pair is saved, and the form
                            ' hiding itself is the sign of success.
                            P.TextBox1.Text = "p1"
                            P.B_KAYIT.PerformClick()
                            Assert.False(P.Visible)
                            ' The new password opens FIRMA_DEG and the old one no longer does.
                            Assert.True(Gir(KOD, "p2"))
                            Assert.False(Gir(KOD, "p1"))
                        End Sub)
    End Sub

    ''' <summary>Sil takes the user with its rights away, so it can no longer log in.</summary>
    <Fact>
    Public Sub Kullanici_silinir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Oturum.Kod("U")
                            Dim ID As Long = Ekle(KOD, "s1", False)
                            Dim F As New GALBEREX.KULLANICI
                            F.Show()
                            F.TextBox1.Text = KOD
                            F.B_BUL.PerformClick()
                            F.B_SIL.PerformClick()
                            F.Close()
                            ' Each string is a table name plus its id column, completed with " =
                            ' @ID", so the three deletes are checked with one query form.
                            For Each Tablo As String In {"tbl_user WHERE a_id", "tbl_userfrm WHERE a_userid", "tbl_userfy WHERE a_userid"}
                                Assert.Equal(0, Oturum.Tablo("SELECT * FROM " & Tablo & " = @ID", "@ID", ID).Rows.Count)
                            Next
                            Assert.False(Gir(KOD, "s1"))
                        End Sub)
    End Sub
End Class
