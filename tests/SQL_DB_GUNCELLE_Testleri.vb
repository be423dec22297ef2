Imports eyaz.eyazdll4

''' <summary>The database update (SQL_DB_GUNCELLE, opened from the main menu): a database older than the program gets the tables it lacks and the program's version.</summary>
Public Class SQL_DB_GUNCELLE_Testleri

    <Fact>
    Public Sub Eski_veritabani_eksik_tablosunu_ve_surumunu_alir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DROP TABLE " & KUL.tfrm & "yazar")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_dbver WHERE a_modul = N'T-SET'")
                            Dim F = Ana_Menu_Testleri.Menuden_Ac(Of GALBEREX.SQL_DB_GUNCELLE)("MenuItem333")
                            Assert.Equal("Veri Tabanı Güncellemesi", F.YAP_DB.Text)
                            F.Button1.PerformClick()
                            ' the update runs on its own thread; the form's timer reports the end and closes the form
                            Dim Son As Date = Now.AddSeconds(150)
                            While Not Oturum.Mesajlar.Contains("Veri Tabanı Güncellemesi Yapıldı.") AndAlso Now < Son
                                Application.DoEvents()
                                Threading.Thread.Sleep(20)
                            End While
                            Assert.Contains("Veri Tabanı Güncellemesi Yapıldı.", Oturum.Mesajlar)
                            Assert.True(F.IsDisposed)
                            Assert.Equal(CLng(GALBEREX.SQL_DB_GUNCELLE.DB_VER), NULN(Oturum.Tablo("SELECT a_nosu FROM tbl_dbver WHERE a_modul = N'T-SET'"), 0, "a_nosu"))
                            Assert.Equal(1, Oturum.Tablo("SELECT table_name FROM information_schema.tables WHERE LOWER(table_name) = LOWER(@T)", "@T", KUL.tfrm & "yazar").Rows.Count)
                        End Sub)
    End Sub
End Class
