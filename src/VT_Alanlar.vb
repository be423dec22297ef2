''' <summary>
''' Column lists of a table, as the copy routines (A_DEVIR, transfer) build their SELECT and INSERT
''' from the table that receives the rows.
''' </summary>
Public Module VT_Alanlar

    ''' <summary>
    ''' The column names of table tablo in the database of connection string BAG, in their order,
    ''' separated by ", "; "" when the table is not there.
    ''' </summary>
    Public Function Alan_Adlari(ByVal BAG As String, ByVal tablo As String) As String
        Return String.Join(", ", Alanlar(BAG, tablo))
    End Function

    ''' <summary>The same, each name led by the table's name (tablo.a_id, ...), for a SELECT over a join.</summary>
    Public Function Alan_Adlari_Tablolu(ByVal BAG As String, ByVal tablo As String) As String
        Return String.Join(", ", Alanlar(BAG, tablo).Select(Function(a) tablo & "." & a))
    End Function

    Private Function Alanlar(ByVal BAG As String, ByVal tablo As String) As List(Of String)
        Dim Liste As New List(Of String)
        Try
            ' The name is lowered here, not by the server, whose Turkish rules would lower I to a dotless i.
            Dim T As DataTable = Global.SqlServer.Veritabani.Tablo(BAG,
                "SELECT syscolumns.name FROM syscolumns INNER JOIN sysobjects ON syscolumns.id = sysobjects.id" &
                " WHERE LOWER(sysobjects.name) = @TABLO ORDER BY syscolumns.colid", "@TABLO", tablo.ToLowerInvariant)
            For Each R As DataRow In T.Rows
                Liste.Add(R(0).ToString)
            Next
        Catch ex As Exception
            ' No such database or table: the caller gets an empty list and says so.
        End Try
        Return Liste
    End Function
End Module
