' Drives the depot transfer form and two forms reached from it or from the warehouse cards: the
' price update and the warehouse move. Depo_Ac supplies fresh warehouses, Sec picks them in the
' form's lists by name, and Kayitli_Transfer saves a transfer of one of each card between two such
' warehouses and hands back the open form. Transfer_Fiyatlari opens the price update from that
' form and runs the test's checks inside the handler before closing it. Results are read back from
' stokdeg, stok, stkhmas and stkhdet; Depoda gives one column of a card's row in one warehouse.
Imports eyaz.eyazdll4

''' <summary>The depot transfer (DEPO_TRANS): a line moves its quantity out of one warehouse into another.</summary>
Public Class Depo_Trans_Testleri

    ''' <summary>A warehouse of its own (the ambar table's a_id is not an identity, so the next id is taken).</summary>
    Friend Shared Function Depo_Ac() As Long
        Dim Kod As String = Oturum.Kod("A")
        ' The next a_id is the current maximum plus 1, or 1 on an empty table; the name carries
        ' the code so Sec can match it exactly.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "ambar (a_id, a_kod, a_adi) SELECT COALESCE(MAX(a_id), 0) + 1, @KOD, @ADI FROM " & KUL.tfrm & "ambar",
            "@KOD", Kod, "@ADI", "Test Depo " & Kod)
        ' The new id is read back by the code just written.
        Return NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "ambar WHERE a_kod = @KOD", "@KOD", Kod), 0, "a_id")
    End Function

    Private Function Depoda(ByVal Depo As Long, ByVal Stok As String, ByVal Alan As String) As Double
        ' Alan goes into the SQL text as a column name, so it has to be a stokdeg column such as
        ' a_cikan, a_giren or a_kalan; the join matches stokdeg.a_id to the card's a_id.
        Return NULD(Oturum.Tablo("SELECT d." & Alan & " AS mik FROM " & KUL.tfrm & "stokdeg d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_id WHERE d.a_ambid = @DEPO AND s.a_kod = @KOD",
            "@DEPO", Depo, "@KOD", Stok), 0, "mik")
    End Function

    ''' <summary>The warehouse picked in a list by its name, as a user picks it.</summary>
    Friend Shared Sub Sec(ByVal CB As ComboBox, ByVal Depo As Long)
        CB.SelectedIndex = CB.FindStringExact(VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Depo))
        ' A name missing from the list gives -1, and the test stops here rather than going on with
        ' no warehouse chosen.
        Assert.NotEqual(-1, CB.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Transfer_satiri_miktari_depodan_depoya_tasir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cikis As Long = Depo_Ac()
                            Dim Giris As Long = Depo_Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F As New GALBEREX.DEPO_TRANS
                            F.Show()
                            F.Button3.PerformClick()
                            Sec(F.CDEPO, Cikis)
                            Sec(F.GDEPO, Giris)
                            Hucre_Yaz(F.XDG2, 0, "skod", Stok)
                            ' The 4 written to sbrmmik is the quantity the asserts below expect to
                            ' have moved.
                            Hucre_Yaz(F.XDG2, 0, "sbrmmik", 4)
                            F.BFis_Kaydet.PerformClick()
                            F.Close()

                            Assert.Equal(4.0, Depoda(Cikis, Stok, "a_cikan"), 2)
                            Assert.Equal(4.0, Depoda(Giris, Stok, "a_giren"), 2)
                            ' Both warehouses are new, so the out warehouse goes from 0 to 0 − 4 =
                            ' −4, while the in warehouse's a_giren becomes 4.
                            Assert.Equal(-4.0, Depoda(Cikis, Stok, "a_kalan"), 2)
                        End Sub)
    End Sub

    ''' <summary>A transfer of one of each card in Kodlar between two warehouses of its own, saved and left open.</summary>
    Private Shared Function Kayitli_Transfer(ByVal Kodlar() As String) As GALBEREX.DEPO_TRANS
        Dim Cikis As Long = Depo_Ac(), Giris As Long = Depo_Ac()
        Dim F As New GALBEREX.DEPO_TRANS
        F.Show()
        F.Button3.PerformClick()
        Sec(F.CDEPO, Cikis)
        Sec(F.GDEPO, Giris)
        For i As Integer = 0 To Kodlar.Length - 1
            ' Row 0 is written without adding a row, so a new row is added only from the second
            ' card on.
            If i > 0 Then F.XDG2.GridView1.AddNewRow()
            Hucre_Yaz(F.XDG2, i, "skod", Kodlar(i))
            Hucre_Yaz(F.XDG2, i, "sbrmmik", 1)
        Next
        F.BFis_Kaydet.PerformClick()
        ' The form stays open so the caller can use its menus on the saved slip.
        Return F
    End Function

    ''' <summary>The saved transfer of Kodlar (Kayitli_Transfer); its price update (STOK_FIYGUN, the transfer's menu) runs Is_.</summary>
    Friend Shared Sub Transfer_Fiyatlari(ByVal Kodlar() As String, ByVal Is_ As Action(Of GALBEREX.STOK_FIYGUN))
        Dim F As GALBEREX.DEPO_TRANS = Kayitli_Transfer(Kodlar)
        ' Registered before MenuItem5 opens the price update; the price form is closed once Is_
        ' has run.
        Acilinca(Of GALBEREX.STOK_FIYGUN)(Sub(G)
                                              Is_(G)
                                              G.Close()
                                          End Sub)
        F.MenuItem5.PerformClick()
        F.Close()
    End Sub

    ''' <summary>
    ''' The transfer's price update (STOK_FIYGUN): "+" selects every line, the chosen price gets the amount added on each, and
    ''' Güncelle writes the new prices to the stock cards.
    ''' </summary>
    <Fact>
    Public Sub Fiyat_guncellemede_arti_tum_satirlarin_fiyatini_degistirir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Two cards, so the change is seen to reach more than one line.
                            Dim Kodlar As String() = {Stok_Ac(20, 10), Stok_Ac(20, 10)}
                            Transfer_Fiyatlari(Kodlar, Sub(G)
                                                           Assert.Equal(2, G.XGrid1.RowCount)
                                                           ' Button24 is pressed before the change is set, so
                                                           ' it applies to both rows.
                                                           G.Button24.PerformClick()
                                                           G.F_KAYNAK.Text = "Satış Fiyatı"
                                                           G.F_FADI.Text = "Satış Fiyatı"
                                                           G.F_FKOSUL.Text = "+"
                                                           G.F_FDEGER.TextBox1.Text = "5"
                                                           ' SimpleButton1 applies the change in the grid;
                                                           ' F_GUNCELLE then writes it to the stock cards.
                                                           G.SimpleButton1.PerformClick()
                                                           G.F_GUNCELLE.PerformClick()
                                                       End Sub)
                            For Each K In Kodlar
                                ' 15 is the sale price after adding 5, so each card is expected at
                                ' 10 before; compared to 4 decimals.
                                Assert.Equal(15.0, NULD(Oturum.Tablo("SELECT a_sfiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", K), 0, "a_sfiyat"), 4)
                            Next
                        End Sub)
    End Sub

    ''' <summary>"Maliyet, Kar ve Son Hareket Fiyatlarını Hesapla": a card never bought shows its card purchase price as the last purchase prices.</summary>
    <Fact>
    Public Sub Fiyat_guncellemede_son_alis_fiyati_karttan_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Stok_Ac(20, 10)
                            ' Only the card's a_afiyat is set to 8; no purchase movement is
                            ' written.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_afiyat = 8 WHERE a_kod = @K", "@K", KOD)
                            Transfer_Fiyatlari({KOD}, Sub(G)
                                                          G.SimpleButton2.PerformClick()
                                                          ' Last purchase and its net both show the card's 8,
                                                          ' and the cost shows 0.
                                                          Assert.Equal({8.0, 8.0, 0.0}, {G.XGrid1.X_NULD(0, "a_sonalis"), G.XGrid1.X_NULD(0, "a_sonalisnet"), G.XGrid1.X_NULD(0, "a_maliyet")})
                                                      End Sub)
                        End Sub)
    End Sub

    ''' <summary>
    ''' The last purchase a VAT-included purchase invoice (54) of 1 × 120 with 20 VAT: its price includes VAT, its net (amount less
    ''' VAT) does not, so the VAT-excluded view shows 100 for both and the VAT-included view 120 for both.
    ''' </summary>
    <Fact>
    Public Sub Fiyat_guncellemede_kdv_dahil_alisin_net_fiyati_kdvsiz_kalir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim KOD As String = Stok_Ac(20, 10)
                            ' One inbound (G) line of type 54 is written directly, with the card's
                            ' a_id as both slip id and stock id: 1 × 120, VAT rate 20, VAT amount
                            ' 20, total 120.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhdet (a_gc, a_tur, a_id, a_sira, a_tarih, a_stok_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_tutar) SELECT N'G', 54, a_id, 1, @T, a_id, 1, 120, 20, 20, 120 FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@T", Date.Today, "@K", KOD)
                            Transfer_Fiyatlari({KOD}, Sub(G)
                                                          G.SimpleButton2.PerformClick()
                                                          ' With VAT excluded, both show 120 − 20 = 100;
                                                          ' values are rounded to 2 places before the arrays
                                                          ' are compared element by element.
                                                          Assert.Equal({100.0, 100.0}, {Math.Round(G.XGrid1.X_NULD(0, "a_sonalis"), 2), Math.Round(G.XGrid1.X_NULD(0, "a_sonalisnet"), 2)})
                                                          ' VAT included is ticked and the calculation runs
                                                          ' again, so both show the full 120.
                                                          G.CB_KDV_DAHIL.Checked = True
                                                          G.SimpleButton2.PerformClick()
                                                          Assert.Equal({120.0, 120.0}, {Math.Round(G.XGrid1.X_NULD(0, "a_sonalis"), 2), Math.Round(G.XGrid1.X_NULD(0, "a_sonalisnet"), 2)})
                                                      End Sub)
                        End Sub)
    End Sub

    <Fact>
    Public Sub Ayni_depoya_transfer_yapilmaz()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Sorular is taken before the form opens and checked after it closes,
                            ' so it holds the messages shown in between.
                            Dim Sorular = Oturum.Mesajlar
                            Dim Depo As Long = Depo_Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F As New GALBEREX.DEPO_TRANS
                            F.Show()
                            F.Button3.PerformClick()
                            Sec(F.CDEPO, Depo)
                            Sec(F.GDEPO, Depo)
                            Hucre_Yaz(F.XDG2, 0, "skod", Stok)
                            ' The form is closed without BFis_Kaydet being pressed, so the message
                            ' has to come from choosing the same warehouse or entering the line.
                            F.Close()

                            Assert.Contains("Giriş Deposu ve Çıkış Deposu aynı depo olamaz.", Sorular)
                            ' Neither a transfer slip (type 49) nor an outflow exists on the
                            ' warehouse.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhmas WHERE a_tur = 49 AND a_ambar_id = @DEPO", "@DEPO", Depo).Rows.Count)
                            Assert.Equal(0.0, Depoda(Depo, Stok, "a_cikan"), 2)
                        End Sub)
    End Sub
    ''' <summary>Depo Nakil of the warehouse cards (AMBAR): a warehouse's transfer slip and stock moved onto another warehouse, its totals row gone.</summary>
    <Fact>
    Public Sub Depo_nakli_hareketleri_yeni_depoya_tasir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Eski is the warehouse moved from and Yeni the one moved to. Diger is
                            ' the other side of the transfer that gives Eski its movements.
                            Dim Eski As Long = Depo_Ac(), Yeni As Long = Depo_Ac(), Diger As Long = Depo_Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            Dim F As New GALBEREX.DEPO_TRANS
                            F.Show()
                            F.Button3.PerformClick()
                            Sec(F.CDEPO, Eski)
                            Sec(F.GDEPO, Diger)
                            Hucre_Yaz(F.XDG2, 0, "skod", Stok)
                            Hucre_Yaz(F.XDG2, 0, "sbrmmik", 4)
                            ' Saving gives Eski a transfer slip and a stokdeg row to move.
                            F.BFis_Kaydet.PerformClick()
                            F.Close()
                            Dim Sorular = Oturum.Mesajlar
                            Acilinca(Of GALBEREX.Ambar_Nakil)(Sub(N)
                                                                  ' FindString takes the first item that begins with
                                                                  ' the name, unlike the exact match in Sec.
                                                                  N.ComboBox1.SelectedIndex = N.ComboBox1.FindString(VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Eski))
                                                                  N.CheckBox1.Checked = True
                                                                  ' with no target warehouse chosen nothing is moved
                                                                  N.B_YENI.PerformClick()
                                                                  ' The first press, with no target chosen, leaves the
                                                                  ' refusal in Sorular.
                                                                  Assert.Contains("Aynı depo üzerinde transfer gerçekleştirilemez.", Sorular)
                                                                  N.ComboBox2.SelectedIndex = N.ComboBox2.FindString(VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Yeni))
                                                                  N.B_YENI.PerformClick()
                                                                  ' The second press, now with Yeni chosen, does the
                                                                  ' move; B_CIK then closes the form.
                                                                  N.B_CIK.PerformClick()
                                                              End Sub)
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            ' MenuItem29 of the main menu opens the warehouse cards, and the
                            ' newest AMBAR child is taken. Its Button2 is the click expected to
                            ' open Ambar_Nakil, where the handler above runs.
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem29").PerformClick()
                            Dim D As GALBEREX.AMBAR = A.MdiChildren.OfType(Of GALBEREX.AMBAR)().Last()
                            D.Button2.PerformClick()
                            D.Close()
                            ' No message starting with SQL Hatası was shown during the move.
                            Assert.DoesNotContain(Sorular, Function(x) x.StartsWith("SQL Hatası"))
                            ' The transfer slip now sits on Yeni, still with Diger as a_oplan_id.
                            Assert.Equal(1, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhmas WHERE a_tur = 49 AND a_ambar_id = @DEPO AND a_oplan_id = @DIGER", "@DEPO", Yeni, "@DIGER", Diger).Rows.Count)
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tper & "stkhdet WHERE a_ambar_id = @DEPO", "@DEPO", Eski).Rows.Count)
                            ' Eski keeps no movement lines and no stokdeg row.
                            Assert.Equal(0, Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stokdeg WHERE a_ambid = @DEPO", "@DEPO", Eski).Rows.Count)
                        End Sub)
    End Sub

    ''' <summary>"Sorulan Ürünler" on a line shows what customers asked for of the line's stock.</summary>
    <Fact>
    Public Sub Satirin_sorulan_urunleri_gosterilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(20, 10)
                            ' A request row for the card's code, with a_id -1 and a count of 2.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stoksoru (a_id, a_kod, a_adi, a_tarih, a_adet) VALUES (-1, @K, @K, @T, 2)", "@K", Stok, "@T", Date.Today)
                            Dim F As New GALBEREX.DEPO_TRANS
                            F.Show()
                            F.Button3.PerformClick()
                            Hucre_Yaz(F.XDG2, 0, "skod", Stok)
                            ' Button18 shows the shared F_STOKSORULAN form for the current line's
                            ' stock.
                            F.Button18.PerformClick()
                            Dim S As GALBEREX.Sorulan_Urun = GALBEREX.genel.F_STOKSORULAN
                            Assert.True(S.Visible)
                            Assert.Equal(Stok, NULA(S.XGrid2, 0, "a_kod"))
                            ' The shared form is hidden, not closed.
                            S.Visible = False
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Grup 5 on the transfer's lines writes the chosen group to the selected line's stock only.</summary>
    <Fact>
    Public Sub Grup5_yalniz_secilen_satirin_stoguna_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Kodlar As String() = {Stok_Ac(20, 10), Stok_Ac(20, 10)}, Grup As String = Oturum.Kod("G5")
                            ' The group is written to stokgrup5 first, so C_grup5 can be set to
                            ' its name.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokgrup5 (a_adi) VALUES (@ADI)", "@ADI", Grup)
                            Dim F As GALBEREX.DEPO_TRANS = Kayitli_Transfer(Kodlar)
                            F.XDG2.GridView1.ClearSelection()
                            ' Only row 0 is selected, so only the first card should get the group.
                            F.XDG2.GridView1.SelectRow(0)
                            F.MenuItem12.PerformClick()
                            F.C_grup5.Text = Grup
                            F.B_grup5.PerformClick()
                            F.Close()
                            For i As Integer = 0 To 1
                                ' The first card holds the group; the second is expected to read
                                ' as an empty string.
                                Assert.Equal(If(i = 0, Grup, ""), NULA(Oturum.Tablo("SELECT a_grup5 FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Kodlar(i)), 0, "a_grup5"))
                            Next
                        End Sub)
    End Sub
End Class
