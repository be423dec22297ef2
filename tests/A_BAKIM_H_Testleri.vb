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
                            Oturum.Tablo("DELETE FROM " & KUL.tper & "stkhdet WHERE a_stok_id = @S", "@S", ID)
                        End Sub)
    End Sub
End Class
