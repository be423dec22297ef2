' Checks how orders given to a supplier (type 34) are built: from a customer's received order
' lines listed on SIPARIS_AV, and from a stock left under its warehouse minimum on SIPARIS_MS.
' Each test sets up its input through the ordinary SIPARIS form or direct SQL, then runs the
' form's action button. It then reads the written sipmas or sipdet rows of type 34, joined to the
' supplier's cari code, and compares their totals with worked sums.
Imports eyaz.eyazdll4

''' <summary>Given orders from received ones (SIPARIS_AV): the automatic order takes every listed line (the list selects several), with their VAT.</summary>
Public Class Siparis_Av_Testleri

    <Fact>
    Public Sub Otomatik_siparis_alinan_satirlari_kdv_ile_verir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Musteri As String = Cari_Ac()
                            ' The received order is opened with GelenIDD and ComboBox2 both set to
                            ' 33, as a child of F_ANA. Its two lines use different VAT rates, so
                            ' the totals show that each line kept its own rate.
                            Dim S As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
                            S.Show()
                            S.ComboBox2.SelectedValue = 33
                            S.Button3.PerformClick()
                            S.Button10.PerformClick()
                            S.TextBox8.Text = Oturum.Kod("B")
                            S.TextBox19.Text = Musteri
                            ' TextBox19_LostFocus is called directly to run what leaving the
                            ' customer box would run.
                            S.TextBox19_LostFocus(S.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(S.XGrid1, 0, "skod", Stok_Ac(20, 100))
                            Hucre_Yaz(S.XGrid1, 0, "sbrmmik", 3)
                            Hucre_Yaz(S.XGrid1, 0, "sbrmfiy", 100)
                            ' AddNewRow opens row 1 before Hucre_Yaz fills it, and Button7 then
                            ' saves both lines.
                            S.XGrid1.GridView1.AddNewRow()
                            Hucre_Yaz(S.XGrid1, 1, "skod", Stok_Ac(10, 50))
                            Hucre_Yaz(S.XGrid1, 1, "sbrmmik", 2)
                            Hucre_Yaz(S.XGrid1, 1, "sbrmfiy", 50)
                            S.Button7.PerformClick()
                            S.Close()

                            Dim Tedarikci As String = Cari_Ac()
                            Dim F As New GALBEREX.SIPARIS_AV
                            F.Show()
                            F.TextBox3.Text = Musteri
                            ' Button2 lists the customer's received lines, and TextBox14 then
                            ' takes the supplier that the new order goes to.
                            F.Button2.PerformClick()
                            F.TextBox14.Text = Tedarikci
                            ' Control.OnLostFocus is protected, so it is invoked through
                            ' reflection with the NonPublic and Instance flags. This raises the
                            ' box's LostFocus handlers just as if focus had left it.
                            GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TextBox14, New Object() {EventArgs.Empty})
                            F.SimpleButton1.PerformClick()
                            F.Close()

                            ' both lines: 3 x 100 + 20% VAT and 2 x 50 + 10% VAT, VAT 70, total 470 on the order given to the supplier.
                            Dim M = Oturum.Tablo("SELECT m.a_kdvtop, m.a_tuttop FROM " & KUL.tper & "sipmas m JOIN " & KUL.tfrm & "cari c ON c.a_id = m.a_cari_id WHERE m.a_tur = 34 AND c.a_kod = @KOD", "@KOD", Tedarikci)
                            ' A single row means all the listed lines went onto one order rather
                            ' than one order per line.
                            Assert.Equal(1, M.Rows.Count)
                            Assert.Equal(70.0, NULD(M, 0, "a_kdvtop"), 2)
                            Assert.Equal(470.0, NULD(M, 0, "a_tuttop"), 2)
                        End Sub)
    End Sub

    ''' <summary>Min Stok Sipariş Oluştur: a stock left under its warehouse minimum gets a given order (34) to the chosen supplier up to its maximum.</summary>
    <Fact>
    Public Sub Min_stok_siparisi_eksigi_maksimuma_tamamlar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Stok As String = Stok_Ac(10, 4)
                            ' The stock's a_kalan is set to 2, and a stokdeg row for warehouse 1
                            ' holds 2 left, a minimum of 5 and a maximum of 20, which puts it
                            ' under its minimum.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_kalan = 2 WHERE a_kod = @K", "@K", Stok)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "stokdeg (a_id, a_ambid, a_kalan, a_minstok, a_maxstok) SELECT a_id, 1, 2, 5, 20 FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Stok)
                            ' The form is opened through main menu item MenuItem162 by
                            ' Ana_Menu_Testleri.Menuden_Ac.
                            Dim F As GALBEREX.SIPARIS_MS = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.SIPARIS_MS)("MenuItem162")
                            ' The CARI_Y handling is passed before B_SIPARIS is clicked. In it the
                            ' search takes the supplier's code, and XSEC picks the found row.
                            Arayuz.Acilinca(Of GALBEREX.CARI_Y)(Sub(Y)
                                                                   Y.ComboBox1.SelectedIndex = 0
                                                                   Y.ComboBox4.SelectedIndex = 1
                                                                   Y.TextBox1.Text = Cari
                                                                   Y.XBUL.PerformClick()
                                                                   Y.XSEC.PerformClick()
                                                               End Sub)
                            F.B_SIPARIS.PerformClick()
                            ' DoEvents lets window messages queued by the click run before the
                            ' form is closed.
                            Application.DoEvents()
                            F.Close()
                            Dim D = Oturum.Tablo("SELECT d.a_mik, d.a_tutar FROM " & KUL.tper & "sipdet d JOIN " & KUL.tfrm & "stok s ON s.a_id = d.a_stok_id JOIN " & KUL.tfrm & "cari c ON c.a_id = d.a_cari_id WHERE d.a_tur = 34 AND s.a_kod = @S AND c.a_kod = @C", "@S", Stok, "@C", Cari)
                            Assert.Equal(1, D.Rows.Count)
                            ' The quantity is the maximum minus what is left, 20 − 2 = 18. At
                            ' price 4 with 10% VAT, 18 × 4 = 72 plus 7.20 gives 79.20, so a_tutar
                            ' includes VAT.
                            Assert.Equal(18.0, NULD(D, 0, "a_mik"), 2)
                            Assert.Equal(79.2, NULD(D, 0, "a_tutar"), 2)
                        End Sub)
    End Sub
End Class
