Imports eyaz.eyazdll4

''' <summary>
''' The stored procedure Maliyet of the schema (src/Veritabani), called as rapor_stok calls it, and RAPOR_YARAT's report view.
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
