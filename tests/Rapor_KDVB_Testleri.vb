' Checks the VAT return form rapor_KDVB and the monthly XML writer muh_xml against data they store
' or read. The first test saves a return for year 1999, opens a second form to find it and print
' it, so the saved fields must survive a round trip through kdvbeyan. The second test puts the
' firm's XML folder and the preparer row straight into the database. It then calls KDV1_AY twice,
' first with the folder absent and then present.
Imports eyaz.eyazdll4

''' <summary>The VAT return (rapor_KDVB): a saved return of a period is found again by its year, type and period.</summary>
Public Class Rapor_KDVB_Testleri
    <Fact>
    Public Sub Kaydedilen_beyanname_Bul_ile_geri_gelir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' Clearing year 1999 first means a rerun saves a fresh return, and Bul
                            ' cannot land on one left from before.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "kdvbeyan WHERE a_yil = 1999")
                            Dim F As New GALBEREX.rapor_KDVB
                            F.Show()
                            F.TextBox3.Text = "1999"
                            F.ComboBox2.SelectedValue = 3
                            F.T1.Text = "Test Mükellef"
                            F.T6.Text = "1000"
                            F.T6_1.Text = "18"
                            F.T7.Text = "180"
                            F.B_KAYIT.PerformClick()
                            F.Close()

                            Dim G As New GALBEREX.rapor_KDVB
                            G.Show()
                            G.TextBox3.Text = "1999"
                            G.ComboBox2.SelectedValue = 3
                            G.B_BUL.PerformClick()
                            ' X_ESKI_KAYIT in KKON marks that Bul loaded a saved record rather
                            ' than starting a new one.
                            Assert.Equal(X_ESKI_KAYIT, G.KKON.Text)
                            Assert.Equal("Test Mükellef", G.T1.Text)
                            ' The amounts are compared as numbers through V_SIL and Val, while the
                            ' rate in T6_1 is compared as text.
                            Assert.Equal(1000.0, Val(V_SIL(G.T6.Text)))
                            Assert.Equal(180.0, Val(V_SIL(G.T7.Text)))
                            Assert.Equal("18", G.T6_1.Text)
                            ' Button1 opens an FR_Goster whose data must hold this single return.
                            G.Button1.PerformClick()
                            Dim R As GALBEREX.FR_Goster = GALBEREX.genel.F_ANA.MdiChildren.OfType(Of GALBEREX.FR_Goster)().Last()
                            Assert.Equal(1, R.R_VERI.Rows.Count)
                            G.Close()
                        End Sub)
    End Sub

    ''' <summary>The monthly return's XML file (muh_xml): a preparer name holding "&" is written escaped and the file is saved.</summary>
    <Fact>
    Public Sub Aylik_beyanname_xml_dosyasi_yazilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            ' A folder unique to this run under the temp path, ending in the
                            ' separator character.
                            Dim Klasor As String = IO.Path.Combine(IO.Path.GetTempPath(), Oturum.Kod("X")) & IO.Path.DirectorySeparatorChar
                            IO.Directory.CreateDirectory(Klasor)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "kdvbeyan WHERE a_yil = 1998")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "kdvbeyan (a_yil, a_tur, a_donem, a_beyanyok) VALUES (1998, N'Aylık', 1, N'E')")
                            ' The folder goes into firm 1's a_xmlfile and preparer row 1 is
                            ' replaced, so KDV1_AY reads this run's values.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE tbl_firma SET a_xmlfile = @K WHERE a_id = 1", "@K", Klasor)
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_muhbilgi WHERE a_id = 1")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_muhbilgi (a_id, a_adi) VALUES (1, N'Ali & Veli')")
                            Dim X As New GALBEREX.muh_xml
                            ' The folder is removed after muh_xml is built, so the first call
                            ' finds no target and must report the message collected in
                            ' Oturum.Mesajlar.
                            IO.Directory.Delete(Klasor)
                            X.KDV1_AY("1", 1998, 1, "KDV1_3")
                            Assert.Contains("EBYN xml dosya yolu bulunamadı!!Lütfen Önce dosyaları Oluşturunuz!!!", Oturum.Mesajlar)
                            IO.Directory.CreateDirectory(Klasor)
                            X.KDV1_AY("1", 1998, 1, "KDV1_3")
                            Dim D As New System.Xml.XmlDocument
                            ' Single() requires exactly one written file. XmlDocument.Load fails
                            ' on a bare &, so a load that succeeds and reads back "Ali & Veli"
                            ' shows that the name was escaped.
                            D.Load(IO.Directory.GetFiles(Klasor).Single())
                            Assert.Equal("Ali & Veli", D.SelectSingleNode("//duzenleyen/adi").InnerText)
                        End Sub)
    End Sub
End Class
