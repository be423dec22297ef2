' Builds a package stock whose definition in uagacmas and uagacdet holds two component stocks,
' then enters that package as the only line of a new type 33 order through the SIPARIS form and
' expands it with paket_stok. Setup is raw SQL, the order is made through form controls and button
' clicks, and the result is read back from sipdet with SQL. The discount is written straight into
' the saved line after saving and before expansion, so the test can check that the components
' carry it. All steps run inside Arayuz.Calistir, after Oturum.Ac has opened the session.
Imports eyaz.eyazdll4

''' <summary>A package stock on an order (SIPARIS.paket_stok): its component lines come in through the T-SQL batch and KalemDegerGuncelle.</summary>
Public Class Siparis_Paket_Testleri

    <Fact>
    Public Sub Paket_stok_siparise_bilesen_satirlarini_ekler()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Cari As String = Cari_Ac()
                            Dim Paket As String = Stok_Ac(10, 30)
                            Dim A As String = Stok_Ac(10, 10), B As String = Stok_Ac(10, 5)
                            ' Looks up a stock's id from its code and reads a_id from the first
                            ' row of the result; it is used for the package and for both
                            ' components.
                            Dim Stok_Id = Function(Kod As String) CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Kod), 0, "a_id"))
                            ' the package: 2 of A at 10 with a 10% discount, 4 of B at 5
                            Dim PID = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS y FROM " & KUL.tper & "uagacmas"), 0, "y"))
                            ' The package header stores the package stock's id in a_cari_id, as
                            ' the schema names it.
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_cari_id, a_pakettur) VALUES (1, @ID, @S, 0)", "@ID", PID, "@S", Stok_Id(Paket))
                            ' Two component rows: 2 x 10 = 20 and 4 x 5 = 20, each with its own
                            ' a_sira.
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "uagacdet (a_tur, a_id, a_sira, a_stok_id, a_mik, a_brmfiy, a_tutar) VALUES (1, @ID, 1, @A, 2, 10, 20), (1, @ID, 2, @B, 4, 5, 20)",
                                         "@ID", PID, "@A", Stok_Id(A), "@B", Stok_Id(B))
                            ' GelenIDD and ComboBox2 are both set to 33, the order type that every
                            ' later query filters on.
                            Dim F As New GALBEREX.SIPARIS With {.GelenIDD = 33, .MdiParent = GALBEREX.genel.F_ANA}
                            F.Show()
                            F.ComboBox2.SelectedValue = 33
                            F.Button3.PerformClick()
                            F.Button10.PerformClick()
                            F.TextBox8.Text = Oturum.Kod("B")
                            F.TextBox19.Text = Cari
                            ' Calling the LostFocus handler directly runs the customer lookup
                            ' without moving the focus.
                            F.TextBox19_LostFocus(F.TextBox19, EventArgs.Empty)
                            Hucre_Yaz(F.XGrid1, 0, "skod", Paket)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmmik", 2)
                            Hucre_Yaz(F.XGrid1, 0, "sbrmfiy", 30)
                            F.Button7.PerformClick()
                            ' Val gives 0 if K_ID holds no number, and then every later query
                            ' finds no rows.
                            Dim ID As Long = Val(F.K_ID.Text)
                            ' The order has a single line at this point, so its a_sira is the
                            ' package line's position.
                            Dim Sira = CLng(NULN(Oturum.Tablo("SELECT a_sira FROM " & KUL.tper & "sipdet WHERE a_tur = 33 AND a_id = @ID", "@ID", ID), 0, "a_sira"))
                            ' The discount goes straight into the table before expansion, so
                            ' paket_stok reads the line with a_isk = 10.
                            Oturum.Tablo("UPDATE " & KUL.tper & "sipdet SET a_isk = 10 WHERE a_tur = 33 AND a_id = @ID", "@ID", ID)
                            F.paket_stok(Sira, True)
                            F.Close()

                            Dim D = Oturum.Tablo("SELECT d.a_sira, d.a_mik, d.a_brmfiy, d.a_isktut, d.a_kdvtut, d.a_tutar, d.a_refsira, d.a_reftur, s.a_kod FROM " & KUL.tper & "sipdet d JOIN " &
                                                 KUL.tfrm & "stok s ON s.a_id = d.a_stok_id WHERE d.a_tur = 33 AND d.a_id = @ID ORDER BY d.a_sira", "@ID", ID)
                            ' One package line plus one line for each of the two components.
                            Assert.Equal(3, D.Rows.Count)
                            ' A: 2 x 10 = 20, the package line's 10% off = 2, VAT 10% of 18 = 1.80, 19.80; B: 20 - 2 + 1.80 = 19.80
                            For Each S In {1, 2}
                                ' Rows come back ordered by a_sira, so row 0 is the package line
                                ' and rows 1 and 2 are A and B in definition order.
                                Assert.Equal(If(S = 1, A, B), NULA(D, S, "a_kod"))
                                ' Components are numbered right after the package line (Sira + 1,
                                ' Sira + 2) and point back to it through a_refsira.
                                Assert.Equal(Sira + S, NULN(D, S, "a_sira"))
                                Assert.Equal(Sira, NULN(D, S, "a_refsira"))
                                Assert.Equal("SPK", NULA(D, S, "a_reftur"))
                                Assert.Equal(2.0, NULD(D, S, "a_isktut"), 2)
                                Assert.Equal(1.8, NULD(D, S, "a_kdvtut"), 2)
                                Assert.Equal(19.8, NULD(D, S, "a_tutar"), 2)
                            Next
                            ' the package line keeps its own price: 2 x 30 = 60, 10% off = 6, VAT 10% of 54 = 5.40, 59.40
                            Assert.Equal(30.0, NULD(D, 0, "a_brmfiy"), 2)
                            Assert.Equal(59.4, NULD(D, 0, "a_tutar"), 2)
                            ' The package line is marked SPK as well, not only its components.
                            Assert.Equal("SPK", NULA(D, 0, "a_reftur"))
                        End Sub)
    End Sub
End Class
