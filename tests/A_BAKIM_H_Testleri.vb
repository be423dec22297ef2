Imports eyaz.eyazdll4

''' <summary>Maintenance (A_BAKIM_H): the stock totals procedure it creates (CREATE PROCEDURE with a table variable, WHILE and SELECT @x =).</summary>
Public Class A_BAKIM_H_Testleri

    <Fact>
    Public Sub Stok_toplam_yordami_kartlara_giris_cikis_toplamlarini_yazar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Stok As String = Stok_Ac(18, 10)
                            Dim ID = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Stok), 0, "a_id"))
                            ' in 12 and 3, out 5; a depot move (50) counts in neither
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "stkhdet (a_tur, a_id, a_sira, a_stok_id, a_gc, a_mik) VALUES " &
                                         "(1, -1, 1, @S, N'G', 12), (1, -2, 1, @S, N'G', 3), (2, -3, 1, @S, N'C', 5), (50, -4, 1, @S, N'C', 7)", "@S", ID)
                            ' a card with entries only: its exits are 0, not NULL
                            Dim ID2 = CLng(NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_kod = @K", "@K", Stok_Ac(18, 10)), 0, "a_id"))
                            Oturum.Tablo("INSERT INTO " & KUL.tper & "stkhdet (a_tur, a_id, a_sira, a_stok_id, a_gc, a_mik) VALUES (1, -5, 1, @S, N'G', 12)", "@S", ID2)
                            ' the button ends with MsgBox("ok"): it is closed as a user closes it
                            Dim Zaman As New System.Windows.Forms.Timer With {.Interval = 100}
                            AddHandler Zaman.Tick, Sub()
                                                       For Each Acik As Form In Application.OpenForms
                                                           If Acik.GetType().Name = "MessageBoxForm" Then Acik.Close() : Exit For
                                                       Next
                                                   End Sub
                            Zaman.Start()
                            Dim F As New GALBEREX.A_BAKIM_H
                            F.Show()
                            ' the designer hides this button; shown, it is pressed as a user would press it
                            F.Button4.Visible = True
                            F.Button4.PerformClick()
                            Zaman.Stop()
                            F.Close()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "EXEC SP_Stok_Toplam_Hesapla")

                            Dim K = Oturum.Tablo("SELECT a_giren, a_cikan, a_kalan FROM " & KUL.tfrm & "stok WHERE a_id = @S", "@S", ID)
                            Assert.Equal(15.0, NULD(K, 0, "a_giren"), 2)
                            Assert.Equal(5.0, NULD(K, 0, "a_cikan"), 2)
                            Assert.Equal(10.0, NULD(K, 0, "a_kalan"), 2)
                            Dim K2 = Oturum.Tablo("SELECT a_cikan, a_kalan FROM " & KUL.tfrm & "stok WHERE a_id = @S AND a_cikan = 0 AND a_kalan = 12", "@S", ID2)
                            Assert.Equal(1, K2.Rows.Count)
                            Oturum.Tablo("DELETE FROM " & KUL.tper & "stkhdet WHERE a_stok_id IN (@S, @S2)", "@S", ID, "@S2", ID2)
                        End Sub)
    End Sub

    ''' <summary>
    ''' "03- Banka" recalculates a bank card's totals from its movements, as the carry-over asks
    ''' ("Yeni Firmada Toplamları Hesaplatınız"): in 300 (90), out 100 (91); a card sale (65) is left out.
    ''' </summary>
    <Fact>
    Public Sub Banka_toplamlari_hareketlerden_yeniden_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Banka As Long = Finans_Testleri.Banka_Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_banka_id, a_tarih, a_mebla, a_bloke) SELECT T.TUR, (SELECT COALESCE(MAX(a_id), 0) FROM " & KUL.tper & "nakitgc) + T.SIRA, T.GC, @ID, @TARIH, T.MEBLA, 0" &
                                " FROM (VALUES (90, 1, N'G', 300), (91, 2, N'C', 100), (65, 3, N'G', 50)) AS T (TUR, SIRA, GC, MEBLA)", "@ID", Banka, "@TARIH", Date.Today)
                            Dim F As New GALBEREX.A_BAKIM_H
                            F.Show()
                            F.CheckBox3.Checked = True
                            F.B_KAYIT.PerformClick()
                            ' the recalculation runs on its own thread and reports on the form's: messages are let through until it ends
                            While F.IS_PARCASI1.IsAlive
                                Application.DoEvents()
                            End While
                            F.Close()
                            Dim B = Oturum.Tablo("SELECT a_bbakiye, a_abakiye, a_bakiye, a_bakiyetur FROM " & KUL.tfrm & "banka WHERE a_id = @ID", "@ID", Banka)
                            Assert.Equal(300.0, NULD(B, 0, "a_bbakiye"), 2)
                            Assert.Equal(100.0, NULD(B, 0, "a_abakiye"), 2)
                            Assert.Equal(200.0, NULD(B, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(B, 0, "a_bakiyetur"))
                        End Sub)
    End Sub
End Class
