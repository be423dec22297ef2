' Opens the server information screen in a session, fills its grid with SimpleButton1, then reads
' counter values back from the grid's DataTable by command name and checks them.
Imports eyaz.eyazdll4

''' <summary>The server information screen (A_SQL_INFO): SQL Server's counters are listed with their values.</summary>
Public Class A_SQL_INFO_Testleri

    <Fact>
    Public Sub Sunucu_sayaclari_listelenir()
        Arayuz.Calistir(Sub()
                            Oturum.Ac()
                            Dim F As New GALBEREX.A_SQL_INFO
                            F.Show()
                            F.SimpleButton1.PerformClick()
                            Dim T As DataTable = F.XGrid1.GridView1.DataSource.Table
                            ' Deger takes the first row whose a_komut equals the name; when no row
                            ' matches, the index throws and the test fails.
                            Dim Deger = Function(Komut As String) CStr(T.Select("a_komut = '" & Komut & "'")(0)("a_deger"))
                            Assert.True(Val(Deger("@@MAX_CONNECTIONS")) > 0)
                            Assert.True(Val(Deger("@@CONNECTIONS")) > 0)
                            Assert.True(Val(Deger("@@TOTAL_READ")) > 0)
                            Assert.Equal("0", Deger("@@TRANCOUNT"))
                            F.Close()
                        End Sub)
    End Sub
End Class
