Imports eyaz.eyazdll4

''' <summary>The year-end carry-over (A_DEVIR): a firm's cards go into a new firm; a firm is not carried over onto itself.</summary>
Public Class A_Devir_Testleri

    <Fact>
    Public Sub Firma_kendi_uzerine_devredilemez()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Oturum.Mesajlar
                            Dim F As New GALBEREX.A_DEVIR
                            F.Show()
                            F.ComboBox1.SelectedIndex = 0
                            F.ComboBox2.SelectedIndex = 0
                            F.Button1.PerformClick()
                            Assert.Contains("Firma kendi üzerine devir yapılamaz.", Sorular)
                            Assert.Equal(0, F.ListBox1.Items.Count)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>
    ''' A new firm is opened on the firm card (FIRMA), then the carry-over copies firm 001 into it: a
    ''' customer card of 001 stands in the new firm, with what it owed before the carry-over date as
    ''' its opening balance, and so does a bank's (its card sales by their collection), and the customer's points earned before the date
    ''' as its opening points, and a bounced cheque in the portfolio stands in the new period, once the transfer reports that it is done.
    ''' </summary>
    <Fact>
    Public Sub Kartlar_yeni_firmaya_devredilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Sorular = Oturum.Mesajlar
                            Dim Cari As String = Cari_Ac()
                            ' A debit note of 150 for the customer before the carry-over date becomes its opening balance.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_cari_id, a_tarih, a_mebla) SELECT 24, (SELECT COALESCE(MAX(a_id), 0) + 1 FROM " & KUL.tper & "nakitgc), N'G', a_id, @TARIH, 150 FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD",
                                "@TARIH", Date.Today, "@KOD", Cari)
                            ' A bank's money in of 250 (90, as BANKA_ISLEM writes it) before the date becomes its opening balance.
                            Dim Banka As Long = Finans_Testleri.Banka_Ac()
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_banka_id, a_tarih, a_mebla, a_bloke) SELECT 90, (SELECT COALESCE(MAX(a_id), 0) + 1 FROM " & KUL.tper & "nakitgc), N'G', @ID, @TARIH, 250, 0",
                                "@ID", Banka, "@TARIH", Date.Today)
                            ' Card sales (65) reach the bank only as their collection (97): a blocked sale of 100 stays out, a collected one of 40 counts once.
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_banka_id, a_tarih, a_mebla, a_bloke) SELECT 65, (SELECT COALESCE(MAX(a_id), 0) + 1 FROM " & KUL.tper & "nakitgc), N'G', @ID, @TARIH, 100, 1",
                                "@ID", Banka, "@TARIH", Date.Today)
                            Dim Satis As Long = NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS NO FROM " & KUL.tper & "nakitgc"), 0, "NO")
                            For Each Tur As Integer In {65, 97}
                                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "nakitgc (a_tur, a_id, a_gc, a_banka_id, a_tarih, a_mebla, a_bloke) VALUES (@TUR, @NO, N'G', @ID, @TARIH, 40, 0)",
                                    "@TUR", Tur, "@NO", Satis, "@ID", Banka, "@TARIH", Date.Today)
                            Next
                            ' A bounced cheque still in the portfolio (group 1, status 8) is still owed: it is created again in the new period.
                            Dim Cek As String = Oturum.Kod("KS")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "cskart (a_grpid, a_tur, a_portno, a_durum, a_tutar, a_vadetar, a_tanzimtar) VALUES (1, N'C', @NO, 8, 90, @TARIH, @TARIH)",
                                "@NO", Cek, "@TARIH", Date.Today)
                            ' Points of 30 earned before the date become the customer's opening points.
                            Dim CariId As Long = NULN(Oturum.Tablo("SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Cari), 0, "a_id")
                            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "puancari (a_cid, a_tip, a_sira, a_fattar, a_kpuan) VALUES (@ID, 1, 1, @TARIH, 30)",
                                "@ID", CariId, "@TARIH", Date.Today)
                            Dim FKod As String = "D" & Right(Oturum.Kod(""), 9)
                            Dim K As New GALBEREX.FIRMA
                            K.Show()
                            K.TextBox1.Text = FKod
                            K.TextBox2.Text = "Devir Firması " & FKod
                            K.B_KAYIT.PerformClick()
                            K.Close()
                            Dim YeniId As Long = NULN(Oturum.Tablo("SELECT a_id FROM tbl_firma WHERE a_kod = @KOD", "@KOD", FKod), 0, "a_id")
                            Assert.NotEqual(0L, YeniId)

                            ' the carry-over is made on the new firm, as its question asks ("YENİ ŞİRKET ÜZERİNDE OLUNUZ")
                            Dim G As New GALBEREX.FIRMA_DEG
                            G.PRG_GIRIS(FKod, YeniId, 1, "Devir Firması " & FKod)
                            G.Dispose()
                            Dim F As New GALBEREX.A_DEVIR
                            F.Show()
                            F.ComboBox1.SelectedIndex = Firma_Sirasi(F.ComboBox1, 1)
                            F.ComboBox2.SelectedIndex = Firma_Sirasi(F.ComboBox2, YeniId)
                            F.Ttextbox1.TextBox1.Text = Date.Today.AddDays(1).ToString("dd.MM.yyyy")
                            F.Button1.PerformClick()
                            Dim Son As Date = Now.AddSeconds(150)
                            While Not Sorular.Any(Function(S) S.StartsWith("Devir İşlemi Tamamlandı")) AndAlso Now < Son
                                Application.DoEvents()
                                Threading.Thread.Sleep(20)
                            End While
                            Assert.Contains(Sorular, Function(S) S.StartsWith("Devir İşlemi Tamamlandı"))
                            ' every table the carry-over copies is in the new firm's schema
                            Assert.DoesNotContain(F.ListBox1.Items.Cast(Of String), Function(S) S.Contains("bulunamıyor"))
                            F.Close()
                            Dim YF As String = "tbl_" & YeniId.ToString("000") & "_"
                            Dim C = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & YF & "cari WHERE a_kod = @KOD", "@KOD", Cari)
                            Assert.Equal(1, C.Rows.Count)
                            Assert.Equal(150.0, NULD(C, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(C, 0, "a_bakiyetur"))
                            Dim B = Oturum.Tablo("SELECT a_bakiye, a_bakiyetur FROM " & YF & "banka WHERE a_id = @ID", "@ID", Banka)
                            Assert.Equal(290.0, NULD(B, 0, "a_bakiye"), 2)
                            Assert.Equal("B", NULA(B, 0, "a_bakiyetur"))
                            Dim K8 = Oturum.Tablo("SELECT a_durum, a_tutar FROM " & YF & "01_cskart WHERE a_portno = @NO", "@NO", Cek)
                            Assert.Equal(1, K8.Rows.Count)
                            Assert.Equal(8L, NULN(K8, 0, "a_durum"))
                            Dim P = Oturum.Tablo("SELECT a_kpuan FROM " & YF & "puancari WHERE a_cid = @ID AND a_tip = 1 AND a_sira = 0", "@ID", CariId)
                            Assert.Equal(1, P.Rows.Count)
                            Assert.Equal(30.0, NULD(P, 0, "a_kpuan"), 2)
                        End Sub)
    End Sub

    ''' <summary>The item of a firm list (code, name, id padded to 10, 80 and 10 characters) that holds firm Id.</summary>
    Private Function Firma_Sirasi(ByVal Liste As ComboBox, ByVal Id As Long) As Integer
        For i As Integer = 0 To Liste.Items.Count - 1
            If Val(Mid(CStr(Liste.Items(i)), 90, 10)) = Id Then Return i
        Next
        Return -1
    End Function
End Class
