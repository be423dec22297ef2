' Drives IRSALIYE_ALISB, where the supplier code and each stock code are confirmed with the Enter
' key, raised through Tus by reflection. The first test enters one line, saves and approves it,
' then checks the stored header, the line and the stock's incoming total. The second test removes
' a line, checks the remaining total on screen and in the database, and opens the next document.
Imports eyaz.eyazdll4

''' <summary>The quick purchase waybill (IRSALIYE_ALISB): a barcode line, the save and the approval.</summary>
Public Class Irsaliye_Alisb_Testleri

    ''' <summary>
    ''' OnKeyPress is protected on Control, so it is invoked by reflection with the given character;
    ''' Enter is passed as ChrW(13).
    ''' </summary>
    Private Sub Tus(ByVal K As Control, ByVal C As Char)
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(K, New Object() {New KeyPressEventArgs(C)})
    End Sub

    <Fact>
    Public Sub Barkodla_girilen_satir_kaydedilir_ve_onayla_stoga_girer()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 20)
                            ' DEPO is given in the initializer, before the form is shown.
                            Dim F As New GALBEREX.IRSALIYE_ALISB With {.DEPO = 1}
                            F.Show()
                            F.TextBox14.Text = Cari
                            Tus(F.TextBox14, ChrW(13))
                            ' OnLostFocus is raised by reflection too, since no real focus change
                            ' happens.
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox14, New Object() {EventArgs.Empty})
                            ' The quantity is typed before the code, so the line entered with
                            ' Enter takes 4.
                            F.TextBox2.Text = "4"
                            F.TextBox1.Text = Stok
                            Tus(F.TextBox1, ChrW(13))
                            F.Button7.PerformClick()
                            F.BFis_Kaydet.PerformClick()
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.Close()

                            Dim M = Oturum.Tablo("SELECT m.a_kesin, c.a_kod FROM " & KUL.tper & "stkgmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 43 AND m.a_id = @ID", "@ID", ID)
                            Assert.Equal(Cari, NULA(M, 0, "a_kod"))
                            ' a_kesin 1 marks the waybill as approved.
                            Assert.Equal(1, NULN(M, 0, "a_kesin"))
                            ' The line is matched as an incoming movement (a_gc 'G') of this stock
                            ' on this waybill.
                            Dim H = Oturum.Tablo("SELECT d.a_mik FROM " & KUL.tper & "stkhdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_gc = 'G' AND d.a_tur = 43 AND d.a_id = @ID AND s.a_kod = @KOD", "@ID", ID, "@KOD", Stok)
                            Assert.Equal(4.0, NULD(H, 0, "a_mik"), 2)
                            ' The stock is new, so its a_giren equals the 4 from this one waybill.
                            Assert.Equal(4.0, NULD(Oturum.Tablo("SELECT a_giren FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Stok), 0, "a_giren"), 2)
                        End Sub)
    End Sub

    ''' <summary>"Kalem Sil" takes the selected line out of the waybill and its total; "Yeni Belge" starts the next number with no lines.</summary>
    <Fact>
    Public Sub Secilen_kalem_silinir_ve_yeni_belge_acilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.IRSALIYE_ALISB With {.DEPO = 1}
                            F.Show()
                            F.TextBox14.Text = Cari_Ac()
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox14, New Object() {EventArgs.Empty})
                            ' Two stocks, at 20 and 30, are entered one after the other with Enter
                            ' and no quantity typed.
                            For Each KOD As String In {Stok_Ac(10, 20), Stok_Ac(10, 30)}
                                F.TextBox1.Text = KOD
                                Tus(F.TextBox1, ChrW(13))
                            Next
                            ' No save button is pressed here, yet the query below expects the
                            ' lines already stored under this ID.
                            Dim ID As Long = Val(F.K_ID.Text)
                            F.TGrid1.DGV.ClearSelection()
                            ' The first row, the stock at 20, is the only one selected for
                            ' Button13.
                            F.TGrid1.DGV.Rows(0).Selected = True
                            F.Button13.PerformClick()
                            ' 30 with 10% VAT left.
                            Assert.Equal(33.0, Val(V_SIL(F.Label5.Text)), 2)
                            ' The deletion must reach the stored lines as well, leaving only the
                            ' 30.
                            Assert.Equal(30.0, NULD(Oturum.Tablo("SELECT SUM(a_brmfiy) AS f FROM " & KUL.tper & "stkgdet WHERE a_tur = 43 AND a_id = @ID", "@ID", ID), 0, "f"), 2)
                            F.Button11.PerformClick()
                            ' Button11 moves on to the next number, one above this document's.
                            Assert.Equal(ID + 1, CLng(Val(F.K_ID.Text)))
                            ' sid 0 in the first grid row shows the new document starts with no
                            ' line.
                            Assert.Equal(0, Val(F.TGrid1.DGV.Item("sid", 0).Value & ""))
                            F.Close()
                        End Sub)
    End Sub
End Class
