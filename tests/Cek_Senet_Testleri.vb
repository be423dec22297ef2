' Drives the cheque and note forms as a user would: each test opens a session, clicks buttons and
' then checks form labels, grid rows or balances read back from the database. Cek_Girisi enters
' one received cheque for a new customer. Bankaya_Tahsile_Ver builds on it by also putting that
' cheque on a bank slip, and both end in Liste, which opens the cheque list on the cheque's row.
' Handlers for forms that a click opens are registered through Arayuz.Acilinca before that click.
' Bakiye reads one balance column of a customer, cash or bank row by its code.
Imports eyaz.eyazdll4

''' <summary>
''' The cheque and note slips of the firm (CSBORDRO with its lines CSBORDRODET), the list (CSLISTE: Listele,
''' Durum Değiştir), the bank slip (CSBNKBORDRO) and the cheque / note report (rapor_ceksenet).
''' </summary>
Public Class Cek_Senet_Testleri

    ''' <summary>A received-cheque slip (ÇG) of a new customer with one cheque of Tutar; gives the customer's code.</summary>
    Private Function Cek_Girisi(ByVal PNO As String, ByVal Tutar As Double) As String
        ' The customer code is opened through Oturum.Cari_Ac before the slip names it in TextBox3.
        Dim Cari As String = Oturum.Kod("C")
        Oturum.Cari_Ac(Cari)
        Dim F As New GALBEREX.CSBORDRO
        F.Show()
        F.TextBox2.Text = Oturum.Kod("B")
        F.TextBox3.Text = Cari
        ' The slip header is saved with B_KAYIT before any line exists, and lines are added
        ' afterwards through B_EKLE.
        F.B_KAYIT.PerformClick()
        ' The handler is registered before B_EKLE is clicked. Inside it the portfolio number, a
        ' debtor text built from that number and the amount are filled, then the line is saved and
        ' its form left.
        Arayuz.Acilinca(Of GALBEREX.CSBORDRODET)(Sub(S)
                                                     S.TextBox1.Text = PNO
                                                     S.TextBox3.Text = "Borçlu " & PNO
                                                     S.TextBox8.Text = Tutar.ToString
                                                     S.B_KAYIT.PerformClick()
                                                     S.B_CIK.PerformClick()
                                                 End Sub)
        F.B_EKLE.PerformClick()
        ' Label9 must show Tutar with two decimals and group separators of the current culture,
        ' for example 850 as 850.00.
        Assert.Equal(Format(Tutar, "##,##0.00"), F.Label9.Text)
        F.Close()
        Return Cari
    End Function

    ''' <summary>The list of the customer's received cheques, its row of portfolio number PNO chosen.</summary>
    ''' <summary>A cheque entered and given to the bank for collection on a bank slip (CSBNKBORDRO); the list on it.</summary>
    Private Function Bankaya_Tahsile_Ver(ByVal Tutar As Double, ByVal Banka As String) As GALBEREX.CSLISTE
        ' A fresh portfolio number lets both the bank slip's grid and Liste pick out this one
        ' cheque.
        Dim PNO As String = Oturum.Kod("P")
        Dim Cari As String = Cek_Girisi(PNO, Tutar)
        Dim B As New GALBEREX.CSBNKBORDRO
        B.Show()
        ' The bank is chosen by the id that VT_BILGI looks up in the firm's bank table for code
        ' Banka.
        B.ComboBox1.SelectedValue = CInt(VT_BILGI(KUL.tfrm & "banka", "a_kod", "a_id", Banka))
        ' The cheque is picked by setting Seç on the row of the grid's DataTable whose a_portno is
        ' PNO. If no row matches, Select returns an empty array and the (0) index throws, so the
        ' test fails here.
        CType(B.DGV1.DataSource, DataTable).Select("a_portno = '" & PNO & "'")(0)("Seç") = True
        B.B_KAYIT.PerformClick()
        B.Close()
        ' Returns the cheque list opened on this cheque, and the caller closes it.
        Return Liste(Cari, PNO)
    End Function

    ''' <summary>
    ''' Opens the cheque list filtered by customer code Cari and leaves it open for the caller.
    ''' After Button1 lists, every row is checked and the current cell moves to a row whose a_portno
    ''' equals PNO. With several matches the last one stays current; with none the current cell is
    ''' left as it was.
    ''' </summary>
    Private Function Liste(ByVal Cari As String, ByVal PNO As String) As GALBEREX.CSLISTE
        Dim L As New GALBEREX.CSLISTE
        L.Show()
        L.HL_LISTE3.T_Kod.Text = Cari
        L.Button1.PerformClick()
        For i As Integer = 0 To L.DGV1.Rows.Count - 1
            If NULA(L.DGV1, i, "a_portno") = PNO Then L.DGV1.CurrentCell = L.DGV1.Rows(i).Cells("a_portno")
        Next
        Return L
    End Function

    ''' <summary>The debit (a_bbakiye) or credit (a_abakiye) side of the account of code KOD.</summary>
    Private Function Bakiye(ByVal Tablo As String, ByVal Taraf As String, ByVal KOD As String) As Double
        ' Tablo and Taraf are joined into the SQL text as a table suffix and a column name, while
        ' only KOD goes in as a parameter. The value is read from row 0. For example,
        ' Bakiye("kasa", "a_bbakiye", Kasa) reads the debit side of that cash account.
        Return NULD(Oturum.Tablo("SELECT " & Taraf & " FROM " & KUL.tfrm & Tablo & " WHERE a_kod = @KOD", "@KOD", KOD), 0, Taraf)
    End Function

    <Fact>
    Public Sub Cek_girisi_listelenir_ve_kasadan_tahsil_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim PNO As String = Oturum.Kod("P")
                            Dim Cari As String = Cek_Girisi(PNO, 850)
                            ' Entering the 850 cheque must put 850 on the customer's credit side,
                            ' compared to two decimal places.
                            Assert.Equal(850.0, Bakiye("cari", "a_abakiye", Cari), 2)
                            Dim Kasa As String = Oturum.Kod("K")
                            ' A cash account with zero balances is inserted directly. Its id is
                            ' one above the highest existing id, or 1 in an empty table, so the
                            ' later balance check starts from 0.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "kasa (a_id, a_kod, a_adi, a_bakiye, a_bbakiye, a_abakiye) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @KOD, 0, 0, 0 FROM " & KUL.tfrm & "kasa", "@KOD", Kasa)
                            Dim L As GALBEREX.CSLISTE = Liste(Cari, PNO)
                            ' Label25 must read 1, and row 0 must still be in portfolio
                            ' (Portföyde) before any status change.
                            Assert.Equal("1", L.Label25.Text)
                            Assert.Equal("Portföyde", NULA(L.DGV1, 0, "a_durum"))
                            ' Button3 starts the status change. The new status, ComboBox5's first
                            ' entry and the cash account are set, and then Button5 applies it.
                            L.Button3.PerformClick()
                            L.ComboBox4.Text = "Tahsil Edildi"
                            L.ComboBox5.SelectedIndex = 0
                            ' The cash account is given both as its id in Tag and as its code in
                            ' Text.
                            L.HL_LISTE1.T_Kod.Tag = VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", Kasa)
                            L.HL_LISTE1.T_Kod.Text = Kasa
                            L.Button5.PerformClick()
                            Assert.Equal("Tahsil Edildi", NULA(L.DGV1, 0, "a_durum"))
                            L.Close()
                            ' Collecting into cash must put the whole 850 on the cash account's
                            ' debit side.
                            Assert.Equal(850.0, Bakiye("kasa", "a_bbakiye", Kasa), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Bankaya_tahsile_verilen_cek_bankada_tahsil_edilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Banka_Ac of the bank tests gives the code of a bank account, used
                            ' both on the bank slip and in the balance check.
                            Dim Banka As String = Banka_Islem_Testleri.Banka_Ac()
                            Dim L As GALBEREX.CSLISTE = Bankaya_Tahsile_Ver(620, Banka)
                            ' Putting the cheque on the bank slip moves it out of portfolio into
                            ' bank collection (Banka Tahsil).
                            Assert.Equal("Banka Tahsil", NULA(L.DGV1, 0, "a_durum"))
                            L.Button3.PerformClick()
                            ' Unlike the cash collection, no target account is chosen here. The
                            ' 620 is expected on the debit side of the bank the cheque was given
                            ' to.
                            L.ComboBox4.Text = "Bankada Tahsil Edildi"
                            L.Button5.PerformClick()
                            Assert.Equal("Bankada Tahsil Edildi", NULA(L.DGV1, 0, "a_durum"))
                            L.Close()
                            Assert.Equal(620.0, Bakiye("banka", "a_bbakiye", Banka), 2)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Rapor_bordroyla_girilen_ceki_listeler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Oturum.Kod("C")
                            Oturum.Cari_Ac(Cari)
                            Dim PNO As String = Oturum.Kod("PR")
                            Dim F As New GALBEREX.CEKSENBOMAS
                            F.Show()
                            ' Slip type 100 with operation 1 is the same received-cheque entry the
                            ' slip tests use. Kutudan_Cik raises the customer box's Leave before
                            ' the operation is chosen.
                            F.CMB_ETUR.SelectedValue = 100
                            F.B_EKLE.PerformClick()
                            F.TB_CID.Metin.Text = Cari
                            Ceksenbomas_Testleri.Kutudan_Cik(F.TB_CID.Metin)
                            F.Cmb_Islem.SelectedValue = 1
                            ' Registered before Button2 is clicked, this handler types the
                            ' portfolio number and amount 430, then saves and closes the card.
                            Arayuz.Acilinca(Of GALBEREX.CEKSENKART)(Sub(Kart)
                                                                       Kart.TM_PNOSU.Metin.Text = PNO
                                                                       Kart.TN_TUTAR.TextBox1.Text = "430"
                                                                       Kart.B_KAYDET.PerformClick()
                                                                       Kart.B_KAPAT.PerformClick()
                                                                   End Sub)
                            F.Button2.PerformClick()
                            ' Application.DoEvents lets pending window messages run after the card
                            ' step and again after the slip closes, before the report reads the
                            ' data.
                            Application.DoEvents()
                            F.B_KAYDET.PerformClick()
                            F.Close()
                            Application.DoEvents()
                            Dim R As New GALBEREX.rapor_ceksenet
                            ' The report is shown as an MDI child of the main form. Each result
                            ' window is then taken as the last FR_Goster among that form's MDI
                            ' children.
                            R.MdiParent = GALBEREX.genel.F_ANA
                            R.Show()
                            For Each Secim As String In {"Çek/Senet Kartlarını Yazdır", "Pörtföyde Duran Çekler"}
                                R.ComboBox4.Text = Secim
                                R.Button1.PerformClick()
                                Dim G As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                                ' Secim is prefixed to both sides, so a failing assert names the
                                ' report choice. For example, "Pörtföyde Duran Çekler 1" is
                                ' expected against the actual row count for PNO.
                                Assert.Equal(Secim & " 1", Secim & " " & G.R_VERI.Select("Kart_PortfoyNo = '" & PNO & "'").Length)
                                G.Close()
                            Next
                            ' the operations report lists the cheque under its entry bordro's type (100) only
                            R.ComboBox4.Text = "Çek/Senet İşlemlerini Yazdır"
                            For Each Tur As Integer In {100, 101}
                                ' The type filter is cleared before each selection, so each run
                                ' has exactly one slip type chosen.
                                R.CbMs_BrdTur.X_Temizle() : R.CbMs_BrdTur.X_Sec(Tur)
                                R.Button1.PerformClick()
                                Dim G As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                                ' The expected value is 1 row for type 100 and 0 for 101, for
                                ' example "101 0". The type prefix again names the failing pass.
                                Assert.Equal(Tur & " " & If(Tur = 100, 1, 0), Tur & " " & G.R_VERI.Select("Kart_PortfoyNo = '" & PNO & "'").Length)
                                G.Close()
                            Next
                            R.Close()
                        End Sub)
    End Sub

    <Fact>
    Public Sub Portfoydeki_cek_cariye_ciro_edilir_ve_incelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim PNO As String = Oturum.Kod("P")
                            Dim Veren As String = Cek_Girisi(PNO, 310)
                            Dim Alan As String = Oturum.Kod("C")
                            Oturum.Cari_Ac(Alan)
                            Dim F As New GALBEREX.CSBORDRO
                            F.Show()
                            ' Slip kind index 2 takes its lines from portfolio through
                            ' CSBORDROPOR. The asserts below then see the cheque as Ciro to Alan.
                            F.ComboBox1.SelectedIndex = 2
                            F.TextBox2.Text = Oturum.Kod("B")
                            F.TextBox3.Text = Alan
                            F.B_KAYIT.PerformClick()
                            ' Registered before B_EKLE, this handler searches the portfolio by
                            ' number, ticks secim on the first found row and saves.
                            Arayuz.Acilinca(Of GALBEREX.CSBORDROPOR)(Sub(P)
                                                                         P.ComboBox1.Text = "Portföy No"
                                                                         P.TextBox1.Text = PNO
                                                                         P.Button3.PerformClick()
                                                                         P.DGV1.Item("secim", 0).Value = 1
                                                                         P.B_KAYIT.PerformClick()
                                                                     End Sub)
                            F.B_EKLE.PerformClick()
                            Assert.Equal("310.00", F.Label9.Text)
                            F.Close()
                            ' Endorsing 310 to Alan puts it on Alan's debit side, whereas
                            ' Cek_Girisi had put it on the giver's credit side.
                            Assert.Equal(310.0, Bakiye("cari", "a_bbakiye", Alan), 2)
                            Dim L As GALBEREX.CSLISTE = Liste(Veren, PNO)
                            ' In the giver's list the cheque shows as Ciro, and a_kckod holds the
                            ' receiving customer.
                            Assert.Equal("Ciro", NULA(L.DGV1, 0, "a_durum"))
                            Assert.Equal(Alan, NULA(L.DGV1, 0, "a_kckod"))
                            ' ComboBox2 index 1 lists by the receiving customer. In that view
                            ' a_kckod holds the giver instead.
                            L.ComboBox2.SelectedIndex = 1
                            L.HL_LISTE3.T_Kod.Text = Alan
                            L.Button1.PerformClick()
                            ' Row 0 is made current before Button2 is clicked. The inspect handler
                            ' expects the giver in the first grid and exactly two rows in the
                            ' second.
                            L.DGV1.CurrentCell = L.DGV1.Rows(0).Cells("a_portno")
                            Assert.Equal(Veren, NULA(L.DGV1, 0, "a_kckod"))
                            Arayuz.Acilinca(Of GALBEREX.CSINCELE)(Sub(I)
                                                                      Assert.Equal(Veren, I.DGV1.X_NULA(0, "Cari_Kodu"))
                                                                      Assert.Equal(2, I.DGV2.RowCount)
                                                                      I.B_CIK.PerformClick()
                                                                  End Sub)
                            L.Button2.PerformClick()
                            L.Close()
                        End Sub)
    End Sub

    ''' <summary>A bounce at the bank writes no money in, so taking it back takes none out of the bank.</summary>
    <Fact>
    Public Sub Bankada_karsiliksiz_geri_alininca_banka_bakiyesi_degismez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As String = Banka_Islem_Testleri.Banka_Ac()
                            Dim L As GALBEREX.CSLISTE = Bankaya_Tahsile_Ver(270, Banka)
                            ' The bounce and the return to the previous status are applied in
                            ' turn, re-selecting row 0 before each Button3.
                            For Each Yeni As String In {"Bankada Karşılıksız", "Önceki Duruma Dön"}
                                L.DGV1.CurrentCell = L.DGV1.Rows(0).Cells("a_portno")
                                L.Button3.PerformClick()
                                L.ComboBox4.Text = Yeni
                                L.Button5.PerformClick()
                            Next
                            ' Going back from the bounce returns the cheque to portfolio
                            ' (Portföyde), not to bank collection.
                            Assert.Equal("Portföyde", NULA(L.DGV1, 0, "a_durum"))
                            L.Close()
                            ' After both changes the bank's debit side must still be 0.
                            Assert.Equal(0.0, Bakiye("banka", "a_bbakiye", Banka), 2)
                        End Sub)
    End Sub
End Class
