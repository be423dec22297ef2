Imports eyaz.eyazdll4

''' <summary>
''' What the SQL Server stand-in runs of the T-SQL that the program sends, where no form job shows it alone: each statement has
''' the shape of its call site (named in the test).
''' </summary>
Public Class SqlServer_Testleri

    Private Shared Function Tablo(ByVal SQL As String, ByVal ParamArray PRM() As Object) As DataTable
        Return Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, PRM)
    End Function

    ''' <summary>rapor_stok's call of Maliyet, as the TDS front sends it: DECLARE, EXEC with OUTPUT, a final SELECT of the variable.</summary>
    <Fact>
    Public Sub Maliyet_yontemlere_gore_birim_maliyet_verir()
        Dim S = -9000 - Now.Second
        Tablo("DELETE FROM tbl_001_01_stkhdet WHERE a_stok_id = @S", "@S", S)
        ' in 10 at 10 and 10 at 20 (net of VAT), out 12, in 8 at 30
        Tablo("INSERT INTO tbl_001_01_stkhdet (a_tur, a_id, a_sira, a_stok_id, a_gc, a_mik, a_tutar, a_kdvtut, a_tarih) VALUES " &
              "(1, -1, 1, @S, 'G', 10, 118, 18, '2026-12-01'), (1, -2, 1, @S, 'G', 10, 236, 36, '2026-12-05'), " &
              "(2, -3, 1, @S, 'C', 12, 0, 0, '2026-12-07'), (1, -4, 1, @S, 'G', 8, 240, 0, '2026-12-10')", "@S", S)
        Dim Maliyet = Function(Tur As Integer) CDbl(Tablo("DECLARE @MaliyetTutar float; EXEC Maliyet @StokID = @S, @Tarih = '2026-12-15', @MTur = @M" &
                                                         ", @Guncelle = 0, @MaliyetTutar = @MaliyetTutar OUTPUT; SELECT @MaliyetTutar AS MaliyetTutar", "@S", S, "@M", Tur).Rows(0)("MaliyetTutar"))
        Assert.Equal(20.0, Maliyet(1), 4)
        Assert.Equal(540.0 / 28, Maliyet(3), 4)
        Assert.Equal(22.5, Maliyet(4), 4)
        Assert.Equal(0.0, Maliyet(0), 4)
        Tablo("DELETE FROM tbl_001_01_stkhdet WHERE a_stok_id = @S", "@S", S)
    End Sub

    ''' <summary>FATURA_SAT.Yazdir's list of an invoice's waybills: STUFF((SELECT .. FOR XML PATH('')), 1, 1, ' ').</summary>
    <Fact>
    Public Sub Stuff_for_xml_satirlari_birlestirir()
        Dim F = -9100 - Now.Second
        Tablo("DELETE FROM tbl_001_01_stkhmas WHERE a_tur = 41 AND a_id IN (-1, -2); DELETE FROM tbl_001_01_stkhdet WHERE a_fatid = @F", "@F", F)
        Tablo("INSERT INTO tbl_001_01_stkhmas (a_tur, a_id, a_bno, a_tarih) VALUES (41, -1, 'I1', '2026-12-01'), (41, -2, 'A&B', '2026-12-02')")
        Tablo("INSERT INTO tbl_001_01_stkhdet (a_tur, a_id, a_sira, a_fattur, a_fatid) VALUES (41, -1, 1, 11, @F), (41, -1, 2, 11, @F), (41, -2, 1, 11, @F)", "@F", F)
        Dim T = Tablo("SELECT STUFF( (SELECT ', ' + Stkhmass.a_bno + '-' + LEFT(CONVERT(VARCHAR,Stkhmass.a_tarih, 104), 10) " &
                      " FROM tbl_001_01_stkhdet as StkhDett INNER JOIN tbl_001_01_stkhmas as Stkhmass ON StkhDett.a_tur = Stkhmass.a_tur AND StkhDett.a_id = Stkhmass.a_id" &
                      " WHERE (StkhDett.a_fattur = 11) AND (StkhDett.a_fatid = " & F & ")" &
                      " GROUP BY StkhDett.a_tur, StkhDett.a_id, Stkhmass.a_bno, Stkhmass.a_tarih FOR XML PATH('')) ,1,1,' ') as IRSALIYELER")
        Dim L = CStr(T.Rows(0)("IRSALIYELER"))
        Assert.StartsWith("  ", L)
        Assert.Equal({"A&amp;B-02.12.2026", "I1-01.12.2026"}, L.Split(","c).Select(Function(x) x.Trim()).OrderBy(Function(x) x).ToArray())
        ' no row: NULL, as SQL Server gives it
        Assert.True(IsDBNull(Tablo("SELECT STUFF((SELECT ', ' + a_bno FROM tbl_001_01_stkhmas WHERE a_id = 1 AND a_tur = -5 FOR XML PATH('')), 1, 1, ' ') AS L").Rows(0)("L")))
        Tablo("DELETE FROM tbl_001_01_stkhmas WHERE a_tur = 41 AND a_id IN (-1, -2); DELETE FROM tbl_001_01_stkhdet WHERE a_fatid = @F", "@F", F)
    End Sub

    ''' <summary>UPDATE and DELETE that name their target by the alias of the FROM clause: only the joined rows change.</summary>
    <Fact>
    Public Sub Takma_adla_guncelleme_ve_silme_yalniz_eslesen_satirlara()
        Tablo("DELETE FROM tbl_001_01_sipdet WHERE a_tur = -7; DELETE FROM tbl_001_01_sipmas WHERE a_tur = -7")
        Tablo("INSERT INTO tbl_001_01_sipmas (a_tur, a_id, a_kapat) VALUES (-7, 1, 1), (-7, 2, 0)")
        Tablo("INSERT INTO tbl_001_01_sipdet (a_tur, a_id, a_sira, a_kapamik) VALUES (-7, 1, 1, 0), (-7, 1, 2, 0), (-7, 2, 1, 0)")
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE d SET d.a_kapamik = 5 FROM tbl_001_01_sipdet d INNER JOIN tbl_001_01_sipmas m ON m.a_tur = d.a_tur AND m.a_id = d.a_id WHERE m.a_kapat = 1 AND d.a_tur = -7")
        Assert.Equal({5.0, 5.0, 0.0}, Tablo("SELECT a_kapamik FROM tbl_001_01_sipdet WHERE a_tur = -7 ORDER BY a_id, a_sira").Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r(0))).ToArray())
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE d FROM tbl_001_01_sipdet AS d JOIN tbl_001_01_sipmas m ON m.a_tur = d.a_tur AND m.a_id = d.a_id WHERE m.a_kapat = 0 AND d.a_tur = -7")
        Assert.Equal(2, Tablo("SELECT a_id FROM tbl_001_01_sipdet WHERE a_tur = -7").Rows.Count)
        Tablo("DELETE FROM tbl_001_01_sipdet WHERE a_tur = -7; DELETE FROM tbl_001_01_sipmas WHERE a_tur = -7")
    End Sub

    ''' <summary>TOP in one branch of a UNION, TOP n PERCENT and TOP n WITH TIES.</summary>
    <Fact>
    Public Sub Top_birlesim_dalinda_yuzde_ve_esitlerle()
        Tablo("DELETE FROM tbl_001_01_sipdet WHERE a_tur = -8")
        Tablo("INSERT INTO tbl_001_01_sipdet (a_tur, a_id, a_sira, a_mik) VALUES (-8, 1, 1, 1), (-8, 1, 2, 2), (-8, 1, 3, 2), (-8, 1, 4, 3)")
        Dim U = Tablo("SELECT TOP 1 a_sira FROM tbl_001_01_sipdet WHERE a_tur = -8 ORDER BY a_sira DESC UNION ALL SELECT a_sira FROM tbl_001_01_sipdet WHERE a_tur = -8 AND a_sira = 1")
        Assert.Equal({4, 1}, U.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).OrderByDescending(Function(x) x).ToArray())
        Assert.Equal(2, Tablo("SELECT TOP 50 PERCENT a_sira FROM tbl_001_01_sipdet WHERE a_tur = -8 ORDER BY a_sira").Rows.Count)
        Assert.Equal(3, Tablo("SELECT TOP 2 WITH TIES a_sira FROM tbl_001_01_sipdet WHERE a_tur = -8 ORDER BY a_mik").Rows.Count)
        Tablo("DELETE FROM tbl_001_01_sipdet WHERE a_tur = -8")
    End Sub

    ''' <summary>PDKS_IO's first entry of a day: { fn HOUR/MINUTE/SECOND(MIN(a_saat)) }.</summary>
    <Fact>
    Public Sub Odbc_saat_dakika_saniye()
        Tablo("DELETE FROM tbl_001_eyaz_gircik WHERE a_user = 'T9'")
        Tablo("INSERT INTO tbl_001_eyaz_gircik (a_user, a_tarih, a_saat) VALUES ('T9', '2026-12-01', '1900-01-01 08:15:30'), ('T9', '2026-12-01', '1900-01-01 17:45:10')")
        Dim T = Tablo("SELECT eyaz_gircik.a_tarih, { fn HOUR(MIN(eyaz_gircik.a_saat)) } AS a_xsaat, { fn MINUTE(MIN(eyaz_gircik.a_saat))} AS a_xdakika, " &
                      "{ fn SECOND(MIN(eyaz_gircik.a_saat))} AS a_xsaniye FROM tbl_001_eyaz_gircik as eyaz_gircik WHERE a_user = N'T9' GROUP BY eyaz_gircik.a_tarih")
        Assert.Equal({8, 15, 30}, {CInt(T.Rows(0)("a_xsaat")), CInt(T.Rows(0)("a_xdakika")), CInt(T.Rows(0)("a_xsaniye"))})
        Tablo("DELETE FROM tbl_001_eyaz_gircik WHERE a_user = 'T9'")
    End Sub

    ''' <summary>SQL Server's implicit conversions: '' against a number and a date, a time alone against a date and time, a number into a date column.</summary>
    <Fact>
    Public Sub Ortuk_donusumler()
        Tablo("DELETE FROM tbl_001_eyaz_gircik WHERE a_user = 'T8'")
        Tablo("INSERT INTO tbl_001_eyaz_gircik (a_user, a_sira, a_tarih, a_saat) VALUES ('T8', 0, 2, '10:20:30')")
        Assert.Equal(1, Tablo("SELECT a_user FROM tbl_001_eyaz_gircik WHERE a_user = 'T8' AND a_sira = N'' AND a_tarih > '' AND a_saat = '10:20:30'").Rows.Count)
        Assert.Equal(New Date(1900, 1, 3), CDate(Tablo("SELECT a_tarih FROM tbl_001_eyaz_gircik WHERE a_user = 'T8'").Rows(0)(0)))
        Tablo("DELETE FROM tbl_001_eyaz_gircik WHERE a_user = 'T8'")
    End Sub

    ''' <summary>FIS_DIZ lists the print designs without ORDER BY and finds one again by its place: an updated design keeps its place.</summary>
    <Fact>
    Public Sub Sirasiz_okuma_kume_anahtari_sirasinda()
        Tablo("DELETE FROM tbl_001_fisdizmas WHERE a_tur = -3")
        Tablo("INSERT INTO tbl_001_fisdizmas (a_kid, a_tur, a_aciklama) VALUES (-30, -3, 'A'), (-20, -3, 'B'), (-10, -3, 'C')")
        Tablo("UPDATE tbl_001_fisdizmas SET a_aciklama = 'A2' WHERE a_kid = -30")
        Dim T = Tablo("SELECT a_kid, a_tur, a_aciklama, a_ondeger, a_yazdosya, a_sql FROM tbl_001_fisdizmas WHERE(a_tur = -3)")
        Assert.Equal({"A2", "B", "C"}, T.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("a_aciklama"))).ToArray())
        Tablo("DELETE FROM tbl_001_fisdizmas WHERE a_tur = -3")
    End Sub

    ''' <summary>RAPOR_YARAT drops the report view with IF EXISTS (..sysobjects..) BEGIN DROP VIEW END before it makes it again.</summary>
    <Fact>
    Public Sub Rapor_gorunumu_yeniden_yaratilir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim R As New GALBEREX.RAPOR_YARAT
                            R.OLUSTUR("CREATE VIEW VIEW1 AS SELECT 1 AS a")
                            R.OLUSTUR("CREATE VIEW VIEW1 AS SELECT 2 AS a")
                            Assert.Equal(2, CInt(Tablo("SELECT a FROM VIEW1").Rows(0)("a")))
                        End Sub)
    End Sub
End Class
