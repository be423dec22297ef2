Imports eyaz.eyazdll4

''' <summary>Pay from attendance (p_hakedis): the DECLARE/IF batch calls the monthly or the hourly pay procedure for each person.</summary>
Public Class p_hakedis_Testleri

    ''' <summary>A person of the firm with the pay method and rates; gives the id.</summary>
    Private Function Personel_Ac(ByVal Yontem As String, ByVal Maas As String) As Long
        Dim Kod As String = Oturum.Kod("P")
        Dim ID = CLng(NULN(Oturum.Tablo("SELECT COALESCE(MAX(a_id), 0) + 1 AS y FROM " & KUL.tfrm & "personel"), 0, "y"))
        Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personel (a_id, a_kod, a_adi, a_statu, a_igtar, a_saathesapyontem, a_maas, a_saatucret, a_fazlamesaiucret, a_gunlukmesaisaat, a_ekucret) " &
                     "VALUES (@ID, @KOD, @KOD, @STATU, '2020-01-01', @Y, @M, 20, 30, 8, 100)", "@ID", ID, "@KOD", Kod, "@STATU", XL_Aktif, "@Y", Yontem, "@M", Maas)
        Return ID
    End Function

    <Fact>
    Public Sub Aylik_ve_saatlik_hakedis_giris_cikis_kayitlarindan_hesaplanir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Saatlik = Personel_Ac("2", ""), Aylik = Personel_Ac("1", "3000")
                            ' November 2026: Monday the 2nd 08:00-18:00, Tuesday the 3rd 08:00-12:00, Sunday the 8th 08:00-10:00
                            For Each P In {Saatlik, Aylik}
                                Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personelgiriscikis (a_userid, a_tarih, a_girsaat, a_ciksaat) VALUES " &
                                             "(@P, '2026-11-02', '1900-01-01 08:00', '1900-01-01 18:00'), (@P, '2026-11-03', '1900-01-01 08:00', '1900-01-01 12:00'), " &
                                             "(@P, '2026-11-08', '1900-01-01 08:00', '1900-01-01 10:00')", "@P", P)
                            Next
                            Dim F As New GALBEREX.p_hakedis
                            F.Show()
                            F.TextBox1.Text = "2026"
                            F.ComboBox1.SelectedIndex = 10
                            F.SimpleButton1.PerformClick()
                            Dim Det = F.Controls.OfType(Of GALBEREX.p_hakedispdksdet)().Single()
                            Det.Button1.PerformClick()
                            Dim T As DataTable = F.XGrid1.GridView1.DataSource.Table
                            Dim Tutar = Function(P As Long) CDbl(T.Select("a_id = " & P)(0)("a_tutar"))
                            ' hourly: 12 normal hours x 20 + 2 overtime x 30 + 2 Sunday hours x 20 = 340, extra pay 100
                            Assert.Equal(440.0, Tutar(Saatlik), 2)
                            ' monthly: 3000 + 60 + 40, less the 4 hours missing on the 3rd at 20 = 3020, extra pay 100
                            Assert.Equal(3120.0, Tutar(Aylik), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>February of a leap year runs to the 29th: the hours worked that day are paid.</summary>
    <Fact>
    Public Sub Artik_yilin_subat_hakedisi_29unu_de_sayar()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim Saatlik = Personel_Ac("2", "")
                            ' Tuesday 29 February 2028, 08:00-12:00
                            Oturum.Tablo("INSERT INTO " & KUL.tfrm & "personelgiriscikis (a_userid, a_tarih, a_girsaat, a_ciksaat) VALUES " &
                                         "(@P, '2028-02-29', '1900-01-01 08:00', '1900-01-01 12:00')", "@P", Saatlik)
                            Dim F As New GALBEREX.p_hakedis
                            F.Show()
                            F.TextBox1.Text = "2028"
                            F.ComboBox1.SelectedIndex = 1
                            F.SimpleButton1.PerformClick()
                            Dim Det = F.Controls.OfType(Of GALBEREX.p_hakedispdksdet)().Single()
                            Det.Button1.PerformClick()
                            Dim T As DataTable = F.XGrid1.GridView1.DataSource.Table
                            ' 4 normal hours x 20, extra pay 100
                            Assert.Equal(180.0, CDbl(T.Select("a_id = " & Saatlik)(0)("a_tutar")), 2)
                            F.Close()
                        End Sub)
    End Sub

    ''' <summary>Maaşları Aktar puts each person's wage as the month's accrual, and Kaydet writes it to perhak on the first of the month.</summary>
    <Fact>
    Public Sub Maas_tahakkuku_kaydedilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim P = Personel_Ac("1", "4250")
                            Dim A As GALBEREX.Ana = GALBEREX.genel.F_ANA
                            A.Menu_Ogeleri(A.Ana_Menu.Items).First(Function(x) x.Name = "MenuItem241").PerformClick()
                            Dim F As GALBEREX.p_hakedis = A.MdiChildren.OfType(Of GALBEREX.p_hakedis)().Last()
                            F.TextBox1.Text = "2026"
                            F.ComboBox1.SelectedIndex = 1
                            F.Button3.PerformClick()
                            F.Button1.PerformClick()
                            Dim T As DataTable = Oturum.Tablo("SELECT a_tarih, a_tutar FROM " & KUL.tfrm & "perhak WHERE a_tur = 1 AND a_pid = @P", "@P", P)
                            Assert.Equal(1, T.Rows.Count)
                            Assert.Equal(New Date(2026, 2, 1), CDate(T.Rows(0)("a_tarih")))
                            Assert.Equal(4250.0, NULD(T, 0, "a_tutar"))
                            F.Close()
                        End Sub)
    End Sub
End Class
