Imports eyaz.eyazdll4

''' <summary>The server information screen (A_SQL_INFO): SQL Server's counters, answered from PostgreSQL's statistics.</summary>
Public Class A_SQL_INFO_Testleri

    <Fact>
    Public Sub Sunucu_sayaclari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.A_SQL_INFO
                            F.Show()
                            F.SimpleButton1.PerformClick()
                            Dim T As DataTable = F.XGrid1.GridView1.DataSource.Table
                            Dim Deger = Function(Komut As String) CStr(T.Select("a_komut = '" & Komut & "'")(0)("a_deger"))
                            Dim Azami = Oturum.Tablo("SELECT setting FROM pg_settings WHERE name = 'max_connections'")
                            Assert.Equal(NULA(Azami, 0, "setting"), Deger("@@MAX_CONNECTIONS"))
                            Assert.True(Val(Deger("@@CONNECTIONS")) > 0)
                            Assert.True(Val(Deger("@@TOTAL_READ")) > 0)
                            Assert.Equal("31250", Deger("@@TIMETICKS"))
                            Assert.Equal("0", Deger("@@TRANCOUNT"))
                            F.Close()
                        End Sub)
    End Sub
End Class
