Imports eyaz.eyazdll4

''' <summary>The backup (A_YEDEK): BACKUP DATABASE .. TO DISK writes the database into the file and the backup is recorded.</summary>
Public Class A_YEDEK_Testleri

    <Fact>
    Public Sub Yedek_dosyaya_yazilir_ve_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Dosya = IO.Path.Combine(IO.Path.GetTempPath(), Oturum.Kod("Y"), "yedek.bak")
                            Dim Once = NULN(Oturum.Tablo("SELECT COUNT(*) AS n FROM tbl_yedekinfo"), 0, "n")
                            Dim F As New GALBEREX.A_YEDEK
                            F.Show()
                            F.TextBox1.Text = Dosya
                            F.B_KAYIT.PerformClick()
                            F.Close()
                            Assert.Contains("Yedek Alındı", Oturum.Mesajlar)
                            ' a PostgreSQL archive of the database, with the firm's tables in it
                            Dim Bas = IO.File.ReadAllBytes(Dosya)
                            Assert.Equal("PGDMP", Text.Encoding.ASCII.GetString(Bas, 0, 5))
                            Assert.Contains(KUL.tfrm & "stok", Text.Encoding.UTF8.GetString(Bas))
                            Assert.Equal(Once + 1, NULN(Oturum.Tablo("SELECT COUNT(*) AS n FROM tbl_yedekinfo"), 0, "n"))
                            IO.Directory.Delete(IO.Path.GetDirectoryName(Dosya), True)
                        End Sub)
    End Sub
End Class
