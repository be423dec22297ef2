Imports eyaz.eyazdll4

''' <summary>
''' The database version update of SQL_DB_GUNCELLE: DB_VER is the version of the database that this
''' program's schema files (Veritabani\genel.sql, firma.sql, donem.sql) describe; tbl_dbver (a_modul
''' 'T-SET') holds the version of the database. DB_UPDATE runs on the DB1 thread: it creates the tables
''' that each firm and each of its periods lack from the schema files (sinifdb), counting its steps in
''' G_SAYI for Timer2, and last writes DB_VER into tbl_dbver, which ends Timer2's wait.
''' </summary>
Partial Public Class SQL_DB_GUNCELLE

    Public Const DB_VER As Integer = 1
    Public G_SAYI As Integer = 0

    Public Sub DB_UPDATE()
        Dim DB As New sinifdb
        G_SAYI = 0
        Try
            Dim Firmalar As DataTable = SQL_TABLO("SELECT a_id FROM tbl_firma ORDER BY a_id", "T", False, False, False)
            For I As Integer = 0 To Firmalar.Rows.Count - 1
                Dim F As String = Format(NULN(Firmalar, I, "a_id"), "000")
                DB.db_FIRMA(F)
                G_SAYI += 1
                ' A firm's periods are the ones that hold their number table tbl_FFF_PP_maxid.
                Dim Donemler As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT table_name AS name FROM information_schema.tables WHERE LOWER(table_name) LIKE LOWER(@AD) ORDER BY table_name",
                                                                               "@AD", "tbl_" & F & "%maxid")
                For J As Integer = 0 To Donemler.Rows.Count - 1
                    Dim M = System.Text.RegularExpressions.Regex.Match(NULA(Donemler, J, "name"), "^tbl_" & F & "_(\d\d)_maxid$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    If Not M.Success Then Continue For
                    Dim D As String = M.Groups(1).Value
                    DB.db_DONEM(F, D)
                    DB.tur_olustur(F, D)
                    G_SAYI += 1
                Next
            Next

            If Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE tbl_dbver SET a_nosu = @NO WHERE a_modul = N'T-SET'", "@NO", DB_VER) = 0 Then
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_dbver (a_modul, a_nosu) VALUES (N'T-SET', @NO)", "@NO", DB_VER)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Guncelleme_Hakki reads the update key file through duzelt character by character. The file's
    ''' encoding belongs to the maker's licence service and is not decoded here: the call fails, the
    ''' Try around it leaves the key empty (and the licence stand-in refuses the check before it).
    ''' </summary>
    Private Function duzelt(ByVal Kod As Integer) As Integer
        Throw New NotSupportedException("Güncelleme anahtarı çözülmez.")
    End Function
End Class
